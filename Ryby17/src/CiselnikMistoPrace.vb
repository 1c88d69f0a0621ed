''' <summary>
''' This form edits a single database table through a binding source tied to a typed data set, which
''' is filled over a Jet OLE DB connection when the form loads. The navigator's save button and
''' closing with pending changes both save through UpdateDatabase. If a save hits a concurrency
''' conflict, the table is reloaded into a temporary table and the current, original and requested
''' values are shown. The user's choice then merges the reloaded rows either over or under the local
''' edits. A shared flag records a general save failure, and the closing handler reads it to keep
''' the form open.
''' </summary>
Public Class CiselnikMistoPrace

    ''' <summary>
    ''' This table is refilled on every concurrency conflict and holds the database's present rows,
    ''' both for the comparison message and for the merge that follows.
    ''' </summary>
    Dim TempMistoPraceDataTable As New MistoPraceDataSet.CiselnikMistoPraceDataTable
    ''' <summary>
    ''' Only a general save error sets this flag, and FormClosing clears it before each close
    ''' attempt.
    ''' </summary>
    Dim UlozeniSelhalo As Boolean = False
    Private Sub UpdateDatabase()
        ' This and EndEdit push a pending text box edit into the row, otherwise Update would
        ' miss it.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.CiselnikMistoPraceBindingSource.EndEdit()
        Try
            Me.CiselnikMistoPraceTableAdapter.Update(Me.MistoPraceDataSet.CiselnikMistoPrace)
            LabelUlozeno.Visible = True
            ' Refresh paints the label right away, because Sleep then blocks the UI thread for a
            ' second and no normal repaint could show it.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            Dim response = MessageBox.Show(CreateMessage(CType(ex.Row, MistoPraceDataSet.CiselnikMistoPraceRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ' This branch leaves the failure flag unset, so a close that hits a conflict still
            ' proceeds once the dialog is handled.
            Call ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCr & ex.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As MistoPraceDataSet.CiselnikMistoPraceRow) As String
        Dim dbRow = GetCurrentRowInDB(cr)
        Return "Aktuální stav databáze: " &
        If(dbRow Is Nothing, "(záznam byl smazán) ", GetRowData(dbRow, DataRowVersion.Default)) & vbCrLf &
        "Původní stav databáze: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf &
        "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "(smazání záznamu) ", GetRowData(cr, DataRowVersion.Current)) & vbCrLf &
            "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function
    Private Function GetCurrentRowInDB(ByVal RowWithError As MistoPraceDataSet.CiselnikMistoPraceRow) As MistoPraceDataSet.CiselnikMistoPraceRow
        Me.CiselnikMistoPraceTableAdapter.Fill(TempMistoPraceDataTable)
        ' Find searches by the table's primary key, using the row's original ID so that a deleted
        ' or re-keyed local row still matches. Nothing means the record no longer exists in the
        ' database.
        Return CType(TempMistoPraceDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)), MistoPraceDataSet.CiselnikMistoPraceRow)
    End Function

    Private Function GetRowData(ByVal custRow As MistoPraceDataSet.CiselnikMistoPraceRow, ByVal RowVersion As DataRowVersion) As String

        Dim strTemp As String = ""
        ' Each column value of the requested version is joined with a trailing space, so the
        ' values 3 and "Dílna" give "3 Dílna ".
        For idx As Integer = 0 To custRow.Table.Columns.Count - 1
            strTemp = strTemp & custRow(idx, RowVersion).ToString & " "
        Next

        Return strTemp

    End Function
    Private Sub ProcessDialogResult(ByVal response As DialogResult)

        Select Case response
            Case DialogResult.Yes
                ' Merging with preserveChanges True keeps the local edits but takes the database
                ' values as the originals, so the repeated Update checks against fresh data.
                ' Another conflict would repeat this dialog.
                Me.MistoPraceDataSet.CiselnikMistoPrace.Merge(TempMistoPraceDataTable, True)
                Call UpdateDatabase()
            Case DialogResult.No
                ' Without preserveChanges, the reloaded values overwrite the local ones, so the
                ' user's conflicting edits are dropped.
                Me.MistoPraceDataSet.CiselnikMistoPrace.Merge(TempMistoPraceDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub
    Private Sub ZavriTo()

        ' Validate and EndEdit commit any edit still in progress, so HasChanges can see it.
        Me.Validate()
        Me.CiselnikMistoPraceBindingSource.EndEdit()

        If Me.MistoPraceDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call UpdateDatabase()
            End If
        End If

    End Sub

    Private Sub CiselnikMistoPrace_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        Call ZavriTo()
        ' Only a general save failure stops the close; declining to save, or a conflict, lets the
        ' form close.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikMistoPrace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CiselnikMistoPraceBindingSource.DataMember = "CiselnikMistoPrace"
            ' The connection string has to be set before Fill, because the adapter connects with
            ' it.
            Me.CiselnikMistoPraceTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.CiselnikMistoPraceTableAdapter.Fill(Me.MistoPraceDataSet.CiselnikMistoPrace)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub CiselnikMistoPraceBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikMistoPraceBindingNavigatorSaveItem.Click
        Call UpdateDatabase()
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikMistoPraceBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikMistoPraceBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikMistoPraceBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
