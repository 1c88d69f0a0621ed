' Edits one code table through a binding source bound to a typed dataset, which a table adapter
' loads from and saves to an Access file. Saves go through UpdateDatabase, started by the save
' button or by closing the form. On a concurrency conflict it re-reads the table into a temporary
' table and shows the database, original and edited values. Yes merges them keeping the edits and
' saves again; No merges them over the edits. A general save failure sets UlozeniSelhalo, which
' cancels closing.
Imports System.Threading

Public Class CiselnikPovolenkuVydal
    ''' <summary>
    ''' Filled by GetCurrentRowInDB during a conflict and merged back into the dataset by
    ''' ProcessDialogResult.
    ''' </summary>
    Dim TempPovolenkuVydalDataTable As New PovolenkuVydalDataSet.CiselnikPovolenkuVydalDataTable
    ''' <summary>
    ''' Only the general catch in UpdateDatabase sets it; the closing handler clears it before
    ''' ZavriTo and reads it after.
    ''' </summary>
    Dim UlozeniSelhalo As Boolean = False
    Private Sub UpdateDatabase()
        ' Commits a pending text box edit into the row, or Update would miss the last typed value.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.CiselnikPovolenkuVydalBindingSource.EndEdit()
        Try
            Me.CiselnikPovolenkuVydalTableAdapter.Update(Me.PovolenkuVydalDataSet.CiselnikPovolenkuVydal)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' The UI thread blocks for one second, so the Refresh above is what makes the label
            ' paint before it is hidden again.
            Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            ' ex.Row is the row whose update found the database values changed; the user chooses
            ' whether to save over them.
            Dim response As DialogResult = MessageBox.Show(CreateMessage(ex.Row), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." + Chr(13) + "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As PovolenkuVydalDataSet.CiselnikPovolenkuVydalRow) As String
        Return "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf & _
        "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf & _
        "Požadovaná změna: " & GetRowData(cr, DataRowVersion.Current) & vbCrLf & _
        "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As PovolenkuVydalDataSet.CiselnikPovolenkuVydalRow) As PovolenkuVydalDataSet.CiselnikPovolenkuVydalRow
        Me.CiselnikPovolenkuVydalTableAdapter.Fill(TempPovolenkuVydalDataTable)
        ' Searching by the original ID still finds a row whose key was edited or which was deleted
        ' locally. It returns Nothing when the record is gone from the database, which GetRowData
        ' reports as missing.
        Return DirectCast(TempPovolenkuVydalDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)), PovolenkuVydalDataSet.CiselnikPovolenkuVydalRow)
    End Function

    Private Function GetRowData(ByVal custRow As PovolenkuVydalDataSet.CiselnikPovolenkuVydalRow, ByVal RowVersion As DataRowVersion) As String
        Dim stringData As String = ""
        If custRow Is Nothing Then Return "(záznam v databázi neexistuje)"
        ' A deleted row has only an Original version, so any other version is reported as a
        ' deletion instead of read.
        If custRow.RowState = DataRowState.Deleted AndAlso RowVersion <> DataRowVersion.Original Then Return "(smazání záznamu)"
        For columnCounter As Integer = 0 To custRow.Table.Columns.Count - 1 Step 1
            ' Values are joined with trailing spaces, e.g. columns ID 3 and name "Obec" give "3
            ' Obec ".
            stringData = stringData & custRow(columnCounter, RowVersion).ToString & " "
        Next
        Return stringData
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' Preserving changes keeps the user's current values while the original versions
                ' take the database values, so the repeated Update can pass. If the data changed
                ' again, the dialog comes back through the recursive call.
                Me.PovolenkuVydalDataSet.CiselnikPovolenkuVydal.Merge(TempPovolenkuVydalDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Without preserving changes, the database values replace the user's edits in this
                ' table.
                Me.PovolenkuVydalDataSet.CiselnikPovolenkuVydal.Merge(TempPovolenkuVydalDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()

        ' Commits the current row's edit so HasChanges sees it.
        Me.CiselnikPovolenkuVydalBindingSource.EndEdit()

        If Me.PovolenkuVydalDataSet.HasChanges() Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub PovolenkuVydal_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            CiselnikPovolenkuVydalBindingSource.DataMember = "CiselnikPovolenkuVydal"
            ' The connection string is set before Fill, which opens the connection.
            CiselnikPovolenkuVydalTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.CiselnikPovolenkuVydalTableAdapter.Fill(Me.PovolenkuVydalDataSet.CiselnikPovolenkuVydal)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub CiselnikPovolenkuVydal_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        ' Only a general save failure keeps the form open; declining to save or choosing No in a
        ' conflict lets it close.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikPovolenkuVydalBindingNavigatorSaveItem_Click(sender As System.Object, e As System.EventArgs) Handles CiselnikPovolenkuVydalBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As System.Object, e As System.EventArgs)
        If MsgBox("Chystáte se odstranit záznam číselníku! Jednou pro vždy. Opravdu odstranit?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            ' This only marks the row deleted in the dataset; the database loses it on the next
            ' save.
            CiselnikPovolenkuVydalBindingSource.RemoveCurrent()
        End If
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikPovolenkuVydalBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikPovolenkuVydalBindingSource.ListChanged
        ' NewIndex is the index of the added row, so the position moves onto it.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikPovolenkuVydalBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
