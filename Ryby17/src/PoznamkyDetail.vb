Public Class PoznamkyDetail
    ''' <summary>
    ''' Table for temporary storage of poznamky entry
    ''' for concurrency test
    ''' </summary>
    Private TempPoznamkyDataTable As New KartyClenuDataSet.PoznamkyDataTable
    Private UlozeniSelhalo As Boolean

    ''' <summary>
    ''' Updates database with changed data from form
    ''' but only if data hasn´t been changed in meantime  
    ''' </summary>
    Private Sub UpdateDatabase()
        ' Commits the pending text box edit into the row first, or Update would miss the last
        ' typed change.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.PoznamkyBindingSource.EndEdit()
        Try
            'Update Data in database 
            Me.PoznamkyTableAdapter.Update(Me.KartyClenuDataSet.Poznamky)
            KartyClenu.AktualizujData(False)
            LabelUlozeno.Visible = True
            ' The label must paint before Sleep blocks the UI thread for one second.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch concurrencyEx As DBConcurrencyException
            ' condition is met when data has already been changed        
            Dim result As DialogResult = System.Windows.Forms.MessageBox.Show(Me.CreateMessage(CType(concurrencyEx.Row, KartyClenuDataSet.PoznamkyRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            Me.ProcessDialogResult(result)
        Catch ex As Exception
            ' condition is met for other error
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates information about changed rows in databases 
    ''' </summary>
    Private Function CreateMessage(ByVal cr As KartyClenuDataSet.PoznamkyRow) As String

        Return ("Stav databáze: " & Me.GetRowData(Me.GetCurrentRowInDB(cr), DataRowVersion.Default) & Chr(13) & Chr(10) & _
                "Původní data v databázi: " & Me.GetRowData(cr, DataRowVersion.Original) & Chr(13) & Chr(10) & _
                "Požadovaná změna: " & Me.GetRowData(cr, DataRowVersion.Current) & Chr(13) & Chr(10) & _
                "Chcete data uložit, i když byla data během vaší editace změněna?")

    End Function

    ''' <summary>
    ''' Fills TempPoznamkyDataTable with the data currently saved
    ''' in the database and returns the row matching the row with error
    ''' </summary>
    Private Function GetCurrentRowInDB(ByVal RowWithError As KartyClenuDataSet.PoznamkyRow) As KartyClenuDataSet.PoznamkyRow

        ' Only this member's notes, as the form shows them, so the merge brings in no others.
        Me.TempPoznamkyDataTable.Clear()
        Dim PoznamkyAdapter As New OleDb.OleDbDataAdapter("SELECT * FROM Poznamky WHERE IDClena = ? ORDER BY Datum DESC", Me.PoznamkyTableAdapter.Connection)
        PoznamkyAdapter.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
        PoznamkyAdapter.Fill(Me.TempPoznamkyDataTable)
        Return Me.TempPoznamkyDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))

    End Function

    ''' <summary>
    ''' Returns data for a datarow for an individual parameter
    ''' </summary>
    Private Function GetRowData(ByVal custRow As KartyClenuDataSet.PoznamkyRow, _
      ByVal RowVersion As DataRowVersion) As String

        Dim data As String = ""
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return data
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            ' Each column gets a trailing space, so values 5 and "abc" give "5 abc ".
            data = data + custRow(i, RowVersion).ToString() + " "
        Next

        Return data

    End Function

    ''' <summary>
    ''' Handles the action from the exception message window.
    ''' </summary>
    Private Sub ProcessDialogResult(ByVal response As DialogResult)

        Select Case response
            Case Windows.Forms.DialogResult.Yes
                'In the current dataset
                'replace the row(s) with newer row(s) 
                'from the database (using the temp table)
                Me.KartyClenuDataSet.Poznamky.Merge(Me.TempPoznamkyDataTable, True)

                ' If the row changes again in the meantime, the conflict dialog appears again.
                Me.UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Without preserveChanges, the database values overwrite the local edits, so the
                ' user's change is discarded.
                Me.KartyClenuDataSet.Poznamky.Merge(Me.TempPoznamkyDataTable)
                MsgBox("Uložení dat bylo zrušeno!")
                Exit Sub
        End Select

    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        Me.PoznamkyBindingSource.EndEdit()
        If Me.KartyClenuDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", vbYesNo) = vbYes Then
                'Update Data do databaze
                Me.UpdateDatabase()
            End If
        End If
    End Sub


    Private Sub PoznamkyBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PoznamkyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub PoznamkyDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Rows added with Add new get the current member and today's date.
        Me.KartyClenuDataSet.Poznamky.Columns("IDClena").DefaultValue = HledanyClenID
        Me.KartyClenuDataSet.Poznamky.Columns("Datum").DefaultValue = Today.Date


        GroupBox1.Text = "Ke členovi " & PrenosClena

        'definovani spojeni s databazi
        Dim conn As New OleDb.OleDbConnection
        Dim prvniCast As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim druhaCast As String = "Data Source = " & AdresaDatabaze
        conn.ConnectionString = prvniCast & druhaCast

        Try
            'Nacteni databaze s poznamkami
            Me.KartyClenuDataSet.Poznamky.Clear()
            PoznamkyBindingSource.DataMember = "Poznamky"
            Me.PoznamkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Dim PoznamkyAdapter As New OleDb.OleDbDataAdapter("SELECT * FROM Poznamky WHERE IDClena = ? ORDER BY Datum DESC", Me.PoznamkyTableAdapter.Connection)
            ' OLE DB parameters are positional (?), so their order matters, not their name.
            PoznamkyAdapter.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
            PoznamkyAdapter.Fill(Me.KartyClenuDataSet.Poznamky)

        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy poznámek!")
        End Try
    End Sub

    Private Sub PoznamkyDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No drops unsaved edits; a failed save keeps the form open.
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles PoznamkaTextBox.KeyDown, DatumTextBox.KeyDown
        Dim Otag As Integer
        Otag = CType(sender, Control).Tag
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            ' Enter and every arrow key swap between the two boxes, 10 to 11 and 11 to 10.
            If Otag = 11 Then Otag = 10 Else Otag = 11
        End If
        ' Tags "10" and "11" must each stay on exactly one control in GroupBox1. For keys other
        ' than Enter and the arrows, Otag keeps the sender's own tag, so focus stays put.
        GroupBox1.Controls.OfType(Of Control).Where(Function(XX) XX.Tag = Otag).SingleOrDefault.Focus()
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub PoznamkyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles PoznamkyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(PoznamkyBindingSource(e.NewIndex), DataRowView).IsNew Then PoznamkyBindingSource.Position = e.NewIndex
    End Sub
End Class
