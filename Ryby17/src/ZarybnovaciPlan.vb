Imports System.Threading
''' <summary>
''' Form that edits the stocking-plan rows bound through ZarybnovaciPlanBindingSource. It saves them
''' with the table adapter and resolves concurrency conflicts against a fresh read of the database.
''' It can also copy the previous year's plan rows into the year held in Letopocet.
''' </summary>
Public Class ZarybnovaciPlan

    ''' <summary>
    ''' Filled by GetCurrentRowInDB while a conflict message is being built. ProcessDialogResult
    ''' then merges it into the bound table, so it must be filled before that merge runs.
    ''' </summary>
    Private TempZarybnovaciplanDataTable As New ZarybnovaciPlanDataSet.ZarybnovaciPlanDataTable

    ''' <summary>
    ''' Writes all pending changes through the table adapter. On a concurrency conflict the user
    ''' chooses, and choosing Yes calls this method again, so repeated conflicts repeat the prompt.
    ''' Any other error is only shown, and the changes stay pending in the dataset.
    ''' </summary>
    Private Sub UpdateDatabase()

        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        Me.ValidateChildren(ValidationConstraints.None)

        ' Commits the edit in progress on the current row into the DataTable; without it the row's
        ' latest values would not be seen by Update.
        Me.ZarybnovaciPlanBindingSource.EndEdit()

        Try

            Me.ZarybnovaciPlanTableAdapter.Update(Me.ZarybnovaciPlanDataSet.ZarybnovaciPlan) '<-- Zde začíná UPDATE
            LabelUlozeno.Visible = True
            ' Thread.Sleep below blocks the UI thread for a second, so the label is painted now;
            ' otherwise it would be hidden again before it ever appeared.
            LabelUlozeno.Refresh()

            Thread.Sleep(1000)
            LabelUlozeno.Visible = False

        Catch e As DBConcurrencyException

            Dim response As DialogResult

            ' e.Row is the row whose command affected no database row. CreateMessage also refills
            ' the temp table as a side effect, which ProcessDialogResult relies on.
            response = MessageBox.Show(
                CreateMessage(CType(e.Row, ZarybnovaciPlanDataSet.ZarybnovaciPlanRow)),
                "Varování: Původní data byla před uložení změněna!",
                MessageBoxButtons.YesNo)

            ProcessDialogResult(response)

        Catch ex As Exception

            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the conflict text from three versions: the row as now stored in the database, the
    ''' Original values this dataset loaded, and the Current values the user wants to save. If the
    ''' database row is gone, its section is empty.
    ''' </summary>
    Private Function CreateMessage(ByVal cr As ZarybnovaciPlanDataSet.ZarybnovaciPlanRow) As String

        Dim message As String

        message = "Aktuální stav databáze: " &
                GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbNewLine &
                "Původní stav databáze: " &
                GetRowData(cr, DataRowVersion.Original) & vbNewLine &
                "Požadovaná změna: " &
                GetRowData(cr, DataRowVersion.Current) & vbNewLine &
                "Chcete data uložit, i když byla data během vaší editace změněna?"
        Return message

    End Function

    Private Function GetCurrentRowInDB(
        ByVal RowWithError As ZarybnovaciPlanDataSet.ZarybnovaciPlanRow) _
As ZarybnovaciPlanDataSet.ZarybnovaciPlanRow

        ' Re-reads the rows with the form's own query into the temp table, which is reused on the
        ' next conflict, so the merge brings in no rows the filter left out.
        TempZarybnovaciplanDataTable.Clear()
        Dim mydataadapter As New OleDb.OleDbDataAdapter(SQLZarybnovaciPlan, ZarybnovaciPlanTableAdapter.Connection)
        mydataadapter.Fill(TempZarybnovaciplanDataTable)

        Dim rowInDB As ZarybnovaciPlanDataSet.ZarybnovaciPlanRow

        ' The Original version is used because a row deleted locally has no Current version. The
        ' result is Nothing when no row with that ID comes back from the query.
        rowInDB = TempZarybnovaciplanDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))

        Return rowInDB

    End Function

    ''' <summary>
    ''' Joins every column value of the given version, each followed by a space. For example, values
    ''' 5 and "Kapr" give "5 Kapr ". DBNull turns into an empty string, so a null shows as two
    ''' spaces in a row.
    ''' </summary>
    Private Function GetRowData(ByVal custRow As ZarybnovaciPlanDataSet.ZarybnovaciPlanRow, ByVal RowVersion As DataRowVersion) As String

        Dim rowText As String = ""
        ' HasVersion is false for an Original version on a newly added row and for a Current
        ' version on a deleted row; those cases yield an empty string instead of an exception.
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return rowText

        For i As Integer = 0 To (custRow.Table.Columns.Count - 1)
            rowText = rowText & custRow.Item(i, RowVersion).ToString & " "
        Next
        Return rowText

    End Function

    ''' <summary>
    ''' Yes merges with preserveChanges so the user's Current values are kept while the database
    ''' values become Original; the retried update then matches the stored row and overwrites it. No
    ''' merges without preserving, so the database values replace the user's edits in the rows that
    ''' came back.
    ''' </summary>
    Private Sub ProcessDialogResult(ByVal response As DialogResult)

        Select Case (response)

            Case Windows.Forms.DialogResult.Yes
                Me.ZarybnovaciPlanDataSet.ZarybnovaciPlan.Merge(TempZarybnovaciplanDataTable, True)
                UpdateDatabase()

            Case Windows.Forms.DialogResult.No
                Me.ZarybnovaciPlanDataSet.ZarybnovaciPlan.Merge(TempZarybnovaciplanDataTable)
                MsgBox("Uložení dta bylo zrušeno!")

            Case Windows.Forms.DialogResult.Cancel

                Exit Select

        End Select

    End Sub

    ''' <summary>
    ''' Runs when the form closes. It asks only when the dataset has changes, and the form closes
    ''' whatever is answered.
    ''' </summary>
    Private Sub ZavriTo()

        Me.Validate()
        ZarybnovaciPlanBindingSource.EndEdit()

        If Me.ZarybnovaciPlanDataSet.HasChanges Then

            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                UpdateDatabase()

            End If

        End If

    End Sub

    Private Sub ZarybnovaciPlanBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZarybnovaciPlanBindingNavigatorSaveItem.Click

        UpdateDatabase()

    End Sub

    ''' <summary>
    ''' Points the table adapter's connection at AdresaDatabaze before filling, because the fill
    ''' uses that connection. A separate connection then loads the fish names into the combo box.
    ''' </summary>
    Private Sub ZarybnovaciPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On Mono an empty date or number box would otherwise be read as a value or not at all.
        PrazdnaPoleJakoNull(Me)

        Me.Text = "Zarybňovací plán na rok " & Letopocet

        Dim pripojeni As New OleDb.OleDbConnection

        Dim PretahovatProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim PretahovatZdroj As String = "Data Source = " & AdresaDatabaze

        pripojeni.ConnectionString = PretahovatProvider & PretahovatZdroj

        Try
            ZarybnovaciPlanBindingSource.DataMember = "ZarybnovaciPlan"
            TableAdapterManager.ZarybnovaciPlanTableAdapter = ZarybnovaciPlanTableAdapter
            ZarybnovaciPlanTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Dim mydataadapter As New OleDb.OleDbDataAdapter(SQLZarybnovaciPlan, ZarybnovaciPlanTableAdapter.Connection)
            ' Fill opens and closes the connection by itself; the rows are chosen by the query in
            ' SQLZarybnovaciPlan.
            mydataadapter.Fill(Me.ZarybnovaciPlanDataSet.ZarybnovaciPlan)

        Catch ex As Exception

            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)

        End Try

        ' Only fish with KodRyby above zero are offered; the list is rebuilt from scratch on each
        ' load.
        Dim StazeniSeznamu As New OleDb.OleDbDataAdapter("SELECT Ryba FROM CiselnikRybUlovky WHERE KodRyby > 0", pripojeni)

        Dim TabulkaSeznamu As New DataTable

        StazeniSeznamu.Fill(TabulkaSeznamu)
        RybaComboBox.Items.Clear()
        For Radek As Long = 0 To TabulkaSeznamu.Rows.Count - 1

            RybaComboBox.Items.Add(TabulkaSeznamu.Rows(Radek)("Ryba"))

        Next

    End Sub

    Private Sub FiltrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltrToolStripMenuItem.Click
        ' Closing first runs FormClosing, so pending changes are offered for saving before the
        ' filter form opens.
        Me.Close()
        CisloSestavy = 901 ' nastaveni cisla sestavy
        FiltrZarybnovaciPlan.Show()

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit záznam zarybňovacího plánu! Skutečně odstranit (smazat)?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then

            Exit Sub
        End If

        ' The buttons are inverted here: Yes cancels, and only No deletes.
        If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Exit Sub

        Else
            ' Removes the row from the bound list; the database is not touched until
            ' UpdateDatabase runs from Save or from the closing prompt.
            ZarybnovaciPlanBindingSource.RemoveCurrent()

        End If

    End Sub

    Private Sub ZarybnovaciPlan_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ZavriTo()

    End Sub

    Private Sub RybaComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RybaComboBox.KeyPress

        ' Swallowing every key press means the box cannot be typed into, so a value can only be
        ' picked from its list; arrow keys still reach PohybFocusu through KeyDown.
        e.Handled = True

    End Sub

    Private Sub VekComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles VekComboBox.KeyPress

        e.Handled = True

    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click

        ' The column default applies to rows created after this point, so new records get
        ' Letopocet in Rok without the user entering it.
        ZarybnovaciPlanDataSet.Tables(0).Columns("Rok").DefaultValue = Letopocet

    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub ZarybnovaciPlanBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles ZarybnovaciPlanBindingSource.ListChanged
        ' Rows added by Fill are not new, so IsNew keeps loads and reloads from moving the
        ' position; only a record being added becomes current.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(ZarybnovaciPlanBindingSource(e.NewIndex), DataRowView).IsNew Then ZarybnovaciPlanBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Copies every plan row of the previous year into the current one, but only while the bound
    ''' table holds no rows. Each row is saved on its own, and the bound table is then reloaded for
    ''' the current year.
    ''' </summary>
    Private Sub NačístkopieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NačístkopieToolStripMenuItem.Click

        If Me.ZarybnovaciPlanDataSet.Tables(0).Rows.Count > 0 Then
            MsgBox("Kopírovat data zarybňovacích plánů z minulého roku lze pouze v přžípadě, kdy pro aktuální (nastavený) rok neexistuje žádný záznam!")
            Exit Sub

        End If

        If MsgBox("Je připraveno zkopírování dat zarybňovacích plánů z roku " & Letopocet - 1 & " do roku " & Letopocet & ". Pokračovat?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then

            Exit Sub
        End If

        Dim pripojeni As New OleDb.OleDbConnection

        Dim PretahovatProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        Dim PretahovatZdroj As String = "Data Source = " & AdresaDatabaze

        pripojeni.ConnectionString = PretahovatProvider & PretahovatZdroj

        Dim TabulkaZarybnovaciPlan As New DataTable()

        ' OleDb binds ? parameters by position, so the name "@Rok" does not matter, only the order
        ' in which parameters are added.
        Dim StazeniZarybnovaciPlan As New OleDb.OleDbDataAdapter("SELECT * FROM ZarybnovaciPlan WHERE ROK = ?", pripojeni)
        StazeniZarybnovaciPlan.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet - 1)

        StazeniZarybnovaciPlan.Fill(TabulkaZarybnovaciPlan)
        If TabulkaZarybnovaciPlan.Rows.Count = 0 Then
            MsgBox("Pro rok " & Letopocet - 1 & " nebyly nalezeny žádné záznamy zarybňovacích plánů!")
            Exit Sub

        End If

        If MsgBox("Bude přeneseno " & TabulkaZarybnovaciPlan.Rows.Count & " záznamů plánů zarybnění. Pokračovat?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        Dim DataSetUlovky As New DataSet()
        Dim polozka As DataRow

        ' The whole table is loaded to give the adapter a schema for new rows. The command builder
        ' on the next line is kept only for its side effect of supplying the INSERT used by
        ' Update.
        Dim stazeniUlovky As New OleDb.OleDbDataAdapter("SELECT * FROM ZarybnovaciPlan", pripojeni)
        stazeniUlovky.Fill(DataSetUlovky, "ZarybnovaciPlan")
        Dim TabulkaUlovky = New OleDb.OleDbCommandBuilder(stazeniUlovky)

        For i As Long = 0 To TabulkaZarybnovaciPlan.Rows.Count - 1
            Try
                polozka = DataSetUlovky.Tables("ZarybnovaciPlan").NewRow
                polozka("Rok") = Letopocet
                polozka("Revir") = TabulkaZarybnovaciPlan.Rows(i)("Revir")
                polozka("Podrevir") = TabulkaZarybnovaciPlan.Rows(i)("Podrevir")
                polozka("Ryba") = TabulkaZarybnovaciPlan.Rows(i)("Ryba")
                polozka("Vek") = TabulkaZarybnovaciPlan.Rows(i)("Vek")
                polozka("RybaKS") = TabulkaZarybnovaciPlan.Rows(i)("RybaKS")

                DataSetUlovky.Tables("ZarybnovaciPlan").Rows.Add(polozka)
                ' Updating after every row means a failing row does not stop the others. Rows
                ' already saved were accepted by their own Update.
                stazeniUlovky.Update(DataSetUlovky, "ZarybnovaciPlan")

            Catch ex As Exception
                ' RejectChanges removes the added row that failed, so the next Update does not try
                ' to insert it again.
                DataSetUlovky.Tables("ZarybnovaciPlan").RejectChanges()
            End Try
        Next

        Try
            Dim mydataadapter As New OleDb.OleDbDataAdapter("SELECT * FROM ZarybnovaciPlan WHERE Rok = ?", ZarybnovaciPlanTableAdapter.Connection)
            mydataadapter.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet)
            ' Loads the copied rows into the bound table for display; any error while reloading is
            ' ignored.
            mydataadapter.Fill(Me.ZarybnovaciPlanDataSet.ZarybnovaciPlan)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TiskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskToolStripMenuItem.Click

        CisloSestavy = 901
        FiltrTiskZarybnovaciPlan.Show()

    End Sub

    ''' <summary>
    ''' Moves focus between the edit boxes in GroupBox1 by their Tag values 10 to 14, wrapping at
    ''' both ends. For example, Down on Tag 14 goes to 10, Up on Tag 10 goes to 14, and Enter on 12
    ''' goes to 13. Other keys leave the number unchanged, so focus stays put.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles VekComboBox.KeyDown, RevirTextBox.KeyDown, PodrevirTextBox.KeyDown, RybaComboBox.KeyDown, RybaKSTextBox.KeyDown

        'pozice aktivní textbox
        Dim Aktivni As Integer

        Aktivni = CInt(CType(sender, Control).Tag)

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If Aktivni = 14 Then
                Aktivni = 10
            Else
                Aktivni = Aktivni + 1
            End If
        End If


        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If Aktivni = 10 Then
                Aktivni = 14
            Else
                Aktivni = Aktivni - 1
            End If
        End If

        ' Exactly one control in GroupBox1 must carry each tag from 10 to 14: SingleOrDefault
        ' throws on duplicates, and no match leaves XXX as Nothing.
        Dim XXX = GroupBox1.Controls.
                        OfType(Of Control)().Where(Function(xx) xx.Tag = Aktivni).SingleOrDefault()
        XXX.Focus()
        ' Only the navigation keys are marked handled; this stops a combo box from also changing
        ' its item on an arrow key, and every other key is processed normally.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub

    ''' <summary>
    ''' Mono's navigator buttons take no value from the boxes before they move or add, as .NET's do,
    ''' so the values are written into the record here first (this runs before the navigator's own
    ''' handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ValidateChildren(ValidationConstraints.None)
    End Sub
End Class
