''' <summary>
''' Edits a lookup table of checkers, bound through a binding source to a typed dataset that is
''' filled on Load and written back through the table adapter. Saving runs from the navigator's save
''' button and, after a prompt, when the form closes. On a concurrency conflict the database row is
''' fetched again, the user sees three versions of the row and chooses whether to overwrite.
''' UlozeniSelhalo links a failed save to closing: FormClosing clears it, ZavriTo may save, and a
''' failure keeps the form open. Pending edits must reach the row (bindings written, EndEdit) before
''' Update runs.
''' </summary>
Public Class CiselnikBrigadyKontroloval
    ''' <summary>
    ''' Scratch table refilled from the database only on a concurrency conflict; its rows are shown
    ''' in the message and then merged into the bound table.
    ''' </summary>
    Private TempKontrolovalDataTable As New KontrolovalDataSet.CiselnikKontrolovalDataTable()
    ''' <summary>
    ''' Set only by the general exception branch of UpdateDatabase.
    ''' </summary>
    Private UlozeniSelhalo As Boolean
    Private Sub UpdateDatabase()
        ' This and EndEdit push an edit still pending in the text box into the row; otherwise
        ' Update would not see it.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.CiselnikKontrolovalBindingSource.EndEdit()
        Try
            'uložení do databáze
            Me.CiselnikKontrolovalTableAdapter.Update(Me.KontrolovalDataSet.CiselnikKontroloval)
            ' Refresh paints the label at once, because Sleep holds the thread for one second
            ' before it is hidden again.
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch err As DBConcurrencyException
            Dim response As DialogResult
            Dim msg As String
            ' err.Row is the edited row whose update matched no record in the database.
            msg = CreateMessage(CType(err.Row, KontrolovalDataSet.CiselnikKontrolovalRow))
            response = MessageBox.Show(msg, "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ' After Yes, UpdateDatabase runs again, so a further conflict prompts again.
            ProcessDialogResult(response)
        Catch es As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & Chr(13) & es.Message)
        End Try
    End Sub
    Private Function CreateMessage(ByVal cr As KontrolovalDataSet.CiselnikKontrolovalRow) As String
        Dim msg As String
        ' The message shows the row as it is in the database now, as it was when loaded, and as
        ' edited.
        msg = "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf
        msg = msg & "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf
        msg = msg & "Požadovaná změna: " & GetRowData(cr, DataRowVersion.Current) & vbCrLf
        msg = msg & "Chcete data uložit, i když byla data během vaší editace změněna?"
        CreateMessage = msg
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As KontrolovalDataSet.CiselnikKontrolovalRow) As KontrolovalDataSet.CiselnikKontrolovalRow
        Dim CurrRow As KontrolovalDataSet.CiselnikKontrolovalRow
        ' pomocná tabulka, která obsahuje označený záznam
        Me.CiselnikKontrolovalTableAdapter.Fill(TempKontrolovalDataTable)
        ' Searching by the Original ID still finds a row whose key was edited; a row deleted in
        ' the database gives Nothing, shown as an empty string.
        CurrRow = CType(TempKontrolovalDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)), KontrolovalDataSet.CiselnikKontrolovalRow)
        GetCurrentRowInDB = CurrRow
    End Function

    Private Function GetRowData(ByVal custRow As KontrolovalDataSet.CiselnikKontrolovalRow, ByVal RowVersion As DataRowVersion) As String
        Dim n As Integer
        Dim s As String
        s = ""
        ' An added row has no Original version, so it also yields an empty string.
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then
            Return s
        End If
        ' Values are joined in column order, each followed by a space, e.g. ID 3 and name Novák
        ' give "3 Novák ".
        For n = 0 To custRow.Table.Columns.Count - 1
            s = s & custRow(n, RowVersion).ToString() & " "
        Next
        GetRowData = s
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case DialogResult.Yes
                ' With preserveChanges True the fetched values replace only the Original versions
                ' and the user's edits stay current, so the repeated Update's check matches the
                ' database.
                Me.KontrolovalDataSet.CiselnikKontroloval.Merge(TempKontrolovalDataTable, True)
                UpdateDatabase()
            Case DialogResult.No
                ' Without preserveChanges the database values overwrite the user's edits,
                ' discarding them.
                Me.KontrolovalDataSet.CiselnikKontroloval.Merge(TempKontrolovalDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        ' dotaz, jestliže jsou v DataSetu změněna data
        Validate()
        Me.CiselnikKontrolovalBindingSource.EndEdit()
        If Me.KontrolovalDataSet.HasChanges Then
            Dim odpoved As MsgBoxResult
            odpoved = MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo)
            If odpoved = vbYes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub FRMObory_Closing(ByVal Sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ZavriTo()
    End Sub
    Private Sub CiselnikKontrolovalBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikKontrolovalBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikBrigadyKontroloval_FormClosing(ByVal Sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        ' Only a non-conflict save failure cancels closing; a conflict answered either way, or
        ' answering No, lets the form close.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikBrigadyKontroloval_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.CiselnikKontrolovalBindingSource.DataMember = "CiselnikKontroloval"
            ' The connection string must be set before Fill opens the connection.
            CiselnikKontrolovalTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.CiselnikKontrolovalTableAdapter.Fill(Me.KontrolovalDataSet.CiselnikKontroloval)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikKontrolovalBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikKontrolovalBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikKontrolovalBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
