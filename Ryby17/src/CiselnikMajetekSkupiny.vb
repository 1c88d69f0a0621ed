Public Class CiselnikMajetekSkupiny
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' This and EndEdit commit a pending text box edit into the row so that Update sees it.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.CiselnikMajetekSkupinyBindingSource.EndEdit()

        'If data are changed then update database:
        Try

            Me.CiselnikMajetekSkupinyTableAdapter.Update(Me.CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupiny)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh repaints the label before Sleep, because Sleep blocks the UI thread for 1000
            ' ms and nothing is painted in the meantime.
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False

        Catch ex As Data.DBConcurrencyException

            ' The DBConcurrencyException occurred because another process changed the data.
            ' Display an error message and let the user decide how to continue.

            Dim response As DialogResult
            response = MessageBox.Show(CreateMessage(CType(ex.Row, CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyRow)),
                                       "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)

        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) &
                   "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & Chr(13) & ex.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyRow) _
         As String

        '' Create a message containing the current values in the database,
        '' the original values and the values proposed by the user.
        Return "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf &
            "Původní stav databáze: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf &
            "Požadovaná změna: " & GetRowData(cr, DataRowVersion.Current) & vbCrLf &
            "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    Private TempCiselnikMajetekSkupinyDataTable As New CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyDataTable
    Private Function GetCurrentRowInDB(ByVal RowWithError As _
        CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyRow) _
        As CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyRow
        ' ClearBeforeFill is set on this adapter, so the temporary table holds only the fresh
        ' database state on each conflict.
        Me.CiselnikMajetekSkupinyTableAdapter.Fill(TempCiselnikMajetekSkupinyDataTable)
        Dim verze As DataRowVersion = If(RowWithError.HasVersion(DataRowVersion.Original), DataRowVersion.Original, DataRowVersion.Default)
        Return CType(TempCiselnikMajetekSkupinyDataTable.Rows.Find(RowWithError("ID", verze)), CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyRow)
    End Function

    Private Function GetRowData(ByVal custRow As CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyRow, ByVal RowVersion As DataRowVersion) _
        As String
        Dim s As String = ""
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return s
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            s &= custRow(i, RowVersion).ToString & " "
        Next : Return s
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' Merging with preserveChanges keeps the user's edits as current values but takes
                ' the database values as originals, so the repeated Update passes the concurrency
                ' check unless the data changed again.
                Me.CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupiny.Merge(TempCiselnikMajetekSkupinyDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Merging without preserveChanges overwrites the user's edits with the database
                ' values, so they are discarded.
                Me.CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupiny.Merge(TempCiselnikMajetekSkupinyDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        Me.CiselnikMajetekSkupinyBindingSource.EndEdit()
        'Pokud jsou vyplněny nějaké údaje, ale nejsou uloženy, tak se zeptám, jestli se mají uložit:
        If Me.CiselnikMajetekSkupinyDataSet.HasChanges = True Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", vbYesNo) = vbYes Then UpdateDatabase()
        End If

    End Sub

    Private Sub CiselnikMajetkuSkupiny_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikMajetekSkupinyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikMajetekSkupinyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikMajetekSkupiny_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.CiselnikMajetekSkupinyBindingSource.DataMember = "CiselnikMajetekSkupiny"
            ' The connection string must be set before Fill opens the connection.
            Me.CiselnikMajetekSkupinyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.CiselnikMajetekSkupinyTableAdapter.Fill(Me.CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupiny)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikMajetekSkupinyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikMajetekSkupinyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikMajetekSkupinyBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
