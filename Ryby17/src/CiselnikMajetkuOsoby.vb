Imports System.Threading

Public Class CiselnikMajetkuOsoby

    Private TempCiselnikMajetekOsobyDataTable As New CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyDataTable
    Private UlozeniSelhalo As Boolean

#Region "Ukládání databází"
    ' Update the database
    Private Sub UpdateDatabase()

        ' Commits the pending text box edit into the row; without it, the last typed value is not
        ' saved.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        CiselnikMajetekOsobyBindingSource.EndEdit()

        Try
            CiselnikMajetekOsobyTableAdapter.Update(CiselnikmajetekOsobyDataSet.CiselnikMajetekOsoby)
            LabelUlozeno.Visible = True
            ' Sleep blocks the UI thread, so the label must be repainted now or it never shows.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False

        Catch ex As System.Data.DBConcurrencyException

            'Error handling
            Dim response As DialogResult = _
                    MessageBox.Show(CreateMessage(CType(ex.Row, CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyRow)), _
                    "Varování: Původní data byla před uložení změněna!", _
                    MessageBoxButtons.YesNo)
            ProcessDialogResult(response)

        Catch ex As Exception

            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." + Chr(13) + "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" + Chr(13) + ex.Message)

        End Try
    End Sub
#End Region

#Region "Ošetření problémů při současné úpravě dat (DBConcurrencyException)"
    ' Navrhuji hlášku o problému souběžného přístupu při ukládání
    Private Function CreateMessage(ByVal cr As CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyRow) As String
        ' GetCurrentRowInDB fills the temp table here, and ProcessDialogResult later merges that
        ' same table, so this message must be built first.
        Return "Aktuální stav databáze: " + _
                GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) + Chr(13) + Chr(10) + _
                "Původní stav databáze: " + _
                GetRowData(cr, DataRowVersion.Original) + Chr(13) + Chr(10) + _
                "Požadovaná změna: " + _
                GetRowData(cr, DataRowVersion.Current) + Chr(13) + Chr(10) + _
                "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    ' Load the current Database row into the temp dataset
    Private Function GetCurrentRowInDB(ByVal RowWithError As CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyRow) As CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyRow

        ' ClearBeforeFill is True on this adapter, so the temp table is emptied before each refill
        ' and holds only the current database rows.
        CiselnikMajetekOsobyTableAdapter.Fill(TempCiselnikMajetekOsobyDataTable)
        Dim verze As DataRowVersion = If(RowWithError.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Default)
        Return CType(TempCiselnikMajetekOsobyDataTable.Rows.Find(RowWithError("ID", verze)), CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyRow)

    End Function

    ' Load the values in Database row into one variable
    Private Function GetRowData(ByVal custRow As CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyRow, ByVal RowVersion As DataRowVersion) As String

        Dim rowData As String = ""
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return rowData
        For i As Integer = 0 To custRow.Table.Columns.Count - 1

            rowData = rowData + custRow(i, RowVersion).ToString() + " "

        Next

        Return rowData

    End Function

    ' Discover what user decided
    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response

            ' Merging with preserveChanges True keeps the user's values but takes the database
            ' values as original, so the retried Update passes the concurrency check. Another
            ' conflict asks again.
            Case Windows.Forms.DialogResult.Yes

                ' Merge database data into the current dataset
                CiselnikmajetekOsobyDataSet.CiselnikMajetekOsoby.Merge(TempCiselnikMajetekOsobyDataTable, True)

                ' And update the database again
                UpdateDatabase()

            ' Without preserveChanges, rows with matching ID take the database values, which drops
            ' the user's edits.
            Case Windows.Forms.DialogResult.No

                ' Stornuju ale neroztřeďuju data
                CiselnikmajetekOsobyDataSet.CiselnikMajetekOsoby.Merge(TempCiselnikMajetekOsobyDataTable)

                MsgBox("Uložení dta bylo zrušeno!")

        End Select

    End Sub
#End Region

    Private Sub ZavriTo()
        Me.Validate()
        CiselnikMajetekOsobyBindingSource.EndEdit()

        ' If the user answers No, the form still closes and the changes are lost.
        If CiselnikmajetekOsobyDataSet.HasChanges AndAlso MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", vbYesNo) = vbYes Then
            UpdateDatabase()
        End If

    End Sub

    Private Sub CiselnikMajetkuOsoby_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikMajetekOsobyBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CiselnikMajetekOsobyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikMajetkuOsoby_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try 'Načtení dat do tabulky.
            CiselnikMajetekOsobyBindingSource.DataMember = "CiselnikMajetekOsoby"
            ' The connection string must be set before Fill.
            Me.CiselnikMajetekOsobyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.CiselnikMajetekOsobyTableAdapter.Fill(Me.CiselnikmajetekOsobyDataSet.CiselnikMajetekOsoby)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikMajetekOsobyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikMajetekOsobyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikMajetekOsobyBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
