''' <summary>
''' A data-entry form for a table of exceptional catches: its controls are bound through
''' MimoradneUlovkyBindingSource, and on load the table is filled with the SQLMimoradneUlovky query.
''' Saving runs a pending-edit flush, then the table adapter's Update. A concurrency conflict
''' re-reads the database into a temp table, shows the row's current, original and requested values,
''' and merges by the user's answer, retrying the save on Yes. Closing asks whether to save, and
''' UlozeniSelhalo lets a failed save cancel the close. Enter and the arrow keys move focus around a
''' ring of fields numbered by their Tag, from 10 to 14.
''' </summary>
Public Class MimoradneUlovky
    ''' <summary>
    ''' Holds a fresh copy of the database rows. It is refilled on each conflict, then merged into
    ''' the bound table.
    ''' </summary>
    Private TempMimoradneUlovkyDataTable As New MimoradneUlovkyDataSet.MimoradneUlovkyDataTable
    ''' <summary>
    ''' Set only by the general save failure in UpdateDatabase and reset at the start of each close
    ''' attempt.
    ''' </summary>
    Private UlozeniSelhalo As Boolean

    ''' <summary>
    ''' Writing the focused control (Mono's Validate does nothing) and EndEdit push any pending
    ''' edit from the bound controls into the row before Update reads it.
    ''' </summary>
    Private Sub UpdateDatabase()
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        MimoradneUlovkyBindingSource.EndEdit()

        Try
            MimoradneUlovkyTableAdapter.Update(Me.MimoradneUlovkyDataSet.MimoradneUlovky)
            ' Refresh is needed because Sleep blocks the UI thread, and the label would otherwise
            ' never be painted before it is hidden again.
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            ' ex.Row is the row whose update matched no record in the database.
            Dim response As DialogResult = MessageBox.Show(CreateMessage(ex.Row), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            ' Read by the FormClosing handler to keep the form open.
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & Chr(13) & ex.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As MimoradneUlovkyDataSet.MimoradneUlovkyRow) As String

        ' If the row is missing from the refetched table, or the local row is deleted and so has
        ' no Current version, its part reads "(záznam neexistuje)".
        Return "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr),
                            DataRowVersion.Default) & vbCrLf & _
                 "Původní stav databáze: " & GetRowData(cr, _
                            DataRowVersion.Original) & vbCrLf & _
                 "Požadovaná změna: " & GetRowData(cr, DataRowVersion.Current) & vbCrLf & _
                 "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    ''' <summary>
    ''' Refills the temp table with the form's own query to read the row as it is now, so the
    ''' merge brings in no catches the filter left out.
    ''' </summary>
    Private Function GetCurrentRowInDB(ByVal RowWithError As MimoradneUlovkyDataSet.MimoradneUlovkyRow) As MimoradneUlovkyDataSet.MimoradneUlovkyRow

        TempMimoradneUlovkyDataTable.Clear()
        Dim da As New OleDb.OleDbDataAdapter(SQLMimoradneUlovky, MimoradneUlovkyTableAdapter.Connection)
        ' Uses the same query as the load, so both tables hold the same set of rows.
        da.Fill(TempMimoradneUlovkyDataTable)

        ' A row deleted locally has only its original version.
        Dim verze As DataRowVersion = If(RowWithError.HasVersion(DataRowVersion.Original), DataRowVersion.Original, DataRowVersion.Default)
        ' Returns Nothing when no row with that ID exists any more.
        Return TempMimoradneUlovkyDataTable.FindByID(RowWithError("ID", verze))
    End Function

    Private Function GetRowData(ByVal custRow As MimoradneUlovkyDataSet.MimoradneUlovkyRow, _
                    ByVal RowVersion As DataRowVersion) As String
        Dim S As String = ""
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return "(záznam neexistuje)"
        ' Values follow column order and are each followed by a space, so a row with values 5,
        ' Kapr, 60 gives "5 Kapr 60 ".
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            S &= custRow(i, RowVersion).ToString() & " "
        Next
        Return S
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' With preserveChanges True, the local current values stay and only the original
                ' values take the database's, so the retried Update compares against the present
                ' state. A further conflict asks again.
                Me.MimoradneUlovkyDataSet.MimoradneUlovky.Merge(TempMimoradneUlovkyDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Without preserveChanges, the database values replace the local edits of the
                ' matching rows.
                Me.MimoradneUlovkyDataSet.MimoradneUlovky.Merge(TempMimoradneUlovkyDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub

    ''' <summary>
    ''' Answering No closes the form without saving; a failed save keeps it open.
    ''' </summary>
    Private Sub ZavriTo()
        Me.Validate()
        MimoradneUlovkyBindingSource.EndEdit()
        ' Checked after EndEdit so that an edit still open in the current row counts as a change.
        If MimoradneUlovkyDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = vbYes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub CiselnikMajetkuSkupiny_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Reset on every attempt so that an earlier failure does not block a later close.
        UlozeniSelhalo = False
        ZavriTo()
        ' A conflict answered No does not set the flag, so the form still closes.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub MimoradneUlovkyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles MimoradneUlovkyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub
    Private Sub MimoradneUlovky_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim myConnection As New System.Data.OleDb.OleDbConnection
        Dim myConnectionString1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim myConnectionString2 As String = "Data Source = " & AdresaDatabaze
        myConnection.ConnectionString = myConnectionString1 & myConnectionString2
        Try
            MimoradneUlovkyBindingSource.DataMember = "MimoradneUlovky"
            ' The adapter's connection, not myConnection, is what the load, Update and conflict
            ' refetch all use.
            MimoradneUlovkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

            Dim da As New OleDb.OleDbDataAdapter(SQLMimoradneUlovky, _
                                                     MimoradneUlovkyTableAdapter.Connection)
            ' On failure the message is shown and the form opens with an empty table.
            da.Fill(MimoradneUlovkyDataSet.MimoradneUlovky)

        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" + vbNewLine + ex.Message)
        End Try

        ' New rows get IDClena 0 unless it is set. This runs even if loading failed.
        Me.MimoradneUlovkyDataSet.Tables(0).Columns("IDClena").DefaultValue = 0

    End Sub

    Private Sub RybaComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RybaComboBox.KeyPress

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit záznam tohoto mimořádného úlovku. Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Here Yes cancels and No deletes, the reverse of the first question.
        If MsgBox("Je připraveno odstranění tohoto záznamu. Mám odstranění zrušit?" & Chr(13) & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub
        ' This only marks the row deleted in the dataset; the database row goes on the next save
        ' or close.
        MimoradneUlovkyBindingSource.RemoveCurrent()
    End Sub

    Private Sub RybaComboBox_TextChanged_1(sender As Object, e As EventArgs) Handles RybaComboBox.TextChanged
        ' A 27-character name is cut to its first 25. Setting Text raises TextChanged again, but
        ' the length is then 25, so it stops there.
        If Len(RybaComboBox.Text) > 25 Then
            MsgBox("Překročena povolená délka názvu ryby!")
            RybaComboBox.Text = Mid(RybaComboBox.Text, 1, 25)
            RybaComboBox.SelectAll()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        VlozitLovce.Show()
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub MimoradneUlovkyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles MimoradneUlovkyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then MimoradneUlovkyBindingSource.Position = e.NewIndex
    End Sub
    Private Sub PohybFocusu(ByVal sender As System.Object, _
                            ByVal e As KeyEventArgs) Handles RybaComboBox.KeyDown, DelkaTextBox.KeyDown, DatumTextBox.KeyDown, _
                        RevirTextBox.KeyDown, HmotnostTextBox.KeyDown
        ' Each handled field carries a numeric Tag from 10 to 14, giving its place in the focus
        ' order.
        Dim cn As Integer = CType(sender, Control).Tag
        Dim cnOrd As Integer = cn Mod 10
        Dim cnSoucasti As Integer = cn - cnOrd
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down, Keys.Right
                ' The order wraps: forward from 14 goes to 10 and back from 10 goes to 14, while
                ' Up from 12 gives 11.
                If cn = 14 Then
                    cn = 10
                Else
                    cn += 1
                End If
            Case Keys.Up, Keys.Left
                If cn = 10 Then
                    cn = 14
                Else
                    cn -= 1
                End If
            Case Else
                Exit Sub
        End Select
        ''Predávání focusu načtením
        GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = cn).Focus()
        ' Marks the key as handled after focus has moved, so it does not also act in the control,
        ' as Down would in the combo box. The focus call needs exactly one control in GroupBox1
        ' with the target Tag.
        e.Handled = True
    End Sub

End Class
