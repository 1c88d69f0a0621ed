Imports System.Data.OleDb

''' <summary>
''' Lets the user tick lookup lists and removes entries from them that the data tables no longer
''' use, asking before each deletion. Button1_Click runs the whole job: it asks for confirmation,
''' hides both buttons, calls the Hledej method of each ticked list in a fixed order, then shows a
''' final message and closes the form. Each Hledej method opens its own Jet connection from
''' AdresaDatabaze and loads its whole lookup table into a DataSet. It then walks the rows from last
''' to first, runs a parameterized SELECT against the table or tables that use the value, and
''' deletes each unused entry the user confirms. ZmenaViditelnostiLBL pairs each CheckBoxN with a
''' label lblN, and the Hledej methods write their progress into those labels. The only state shared
''' between methods is AdresaDatabaze and the form's controls.
''' </summary>
Public Class CisteniCiselniku


    ''' <summary>
    ''' Checks each office in CiselnikUrady against ListekVydal in both Cleni and Povolenky, and
    ''' offers to delete those used in neither.
    ''' </summary>
    Private Sub HledejUrady()
        ' polozka is both the loop counter and the row index passed to Rows, and pocetZaznamu is
        ' the index the loop starts from.
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        ' The same connection serves the lookup adapter and both usage-check adapters, so every
        ' query in this method reads the same database file.
        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataAdapter3 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        Dim TabulkaCiselnikUrady As String = "CiselnikUrady"

        Dim sqlString As String
        Dim sqlString2 As String

        ' The Jet 4.0 OLE DB provider exists only as a 32-bit component, so the program must run
        ' as a 32-bit process for the connection to open.
        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ' AdresaDatabaze supplies the Jet database file path.
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        ' The finished string is the provider part followed directly by the data-source part,
        ' giving PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source = followed by the path.
        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        ' SELECT * brings every column, so the Urad column read below and any key column the
        ' command builder needs are both loaded.
        sqlString = "SELECT * FROM " & TabulkaCiselnikUrady
        ' Fill opens and closes spojeni by itself, so the connection is never opened explicitly
        ' here.
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        ' A new DataSet on each call means no rows or pending deletions carry over from an earlier
        ' run.
        dataSet = New DataSet
        ' The lookup table is loaded once; deletions are made on this in-memory copy and written
        ' back by Update.
        objDataAdapter.Fill(dataSet, TabulkaCiselnikUrady)
        ' The builder has to exist before Update so the adapter can get a DELETE command from it.
        ' It works from the SELECT * text, so that query must stay a single-table select, and the
        ' lookup table needs a primary key or unique column.
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        ' This is the index of the last row; an empty table gives -1 and the loop runs no times.
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikUrady).Rows.Count - 1

        ' With three rows, pocetZaznamu is 2 and polozka takes the values 2, 1 and 0.
        For polozka = pocetZaznamu To 0 Step -1
            ' polozka + 1 is the 1-based row number, so the progress text counts down, for example
            ' 3, 2, 1 for three rows. lbl1 is the label that ZmenaViditelnostiLBL pairs with
            ' CheckBox1.
            lbl1.Text = "Čistění číselníku Úřady - prověřuji záznam " & polozka + 1
            ' The loop runs on the UI thread, so Refresh is needed to repaint the label before the
            ' next query blocks it.
            lbl1.Refresh()
            ' pricitac counts the tables that use the entry; 0 means none of them does.
            pricitac = 0
            sqlString2 = "SELECT ListekVydal FROM Cleni WHERE ListekVydal = ?"
            ' A new adapter is built for each row, so its Parameters collection holds only the
            ' current row's value; reusing one adapter would need its Parameters cleared each
            ' time.
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The value passed is the Urad column of the current lookup row, compared with
            ' ListekVydal. AddWithValue infers the parameter's OLE DB type from the .NET type of
            ' that cell.
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Urad", dataSet.Tables(TabulkaCiselnikUrady).Rows(polozka).Item("Urad"))
            ' Fill appends to an existing table, so a new DataTable is needed before each check;
            ' otherwise rows from an earlier check would be counted again.
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            ' Only whether any row matches matters, not how many.
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            ' Povolenky is queried even when Cleni already matched. Only zero versus non-zero
            ' matters, so a match here changes nothing when pricitac is already 1.
            sqlString2 = "SELECT ListekVydal FROM Povolenky WHERE ListekVydal = ?"
            objDataAdapter3 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            objDataAdapter3.SelectCommand.Parameters.AddWithValue("@Urad", dataSet.Tables(TabulkaCiselnikUrady).Rows(polozka).Item("Urad"))
            ' Without this new table, rows returned by the Cleni query would still be present and
            ' would count as matches in Povolenky.
            objDataTable = New DataTable
            objDataAdapter3.Fill(objDataTable)
            ' Example: an office found in Povolenky but not in Cleni ends with pricitac = 1 and is
            ' kept; an office found in both ends with 2 and is also kept.
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            ' Only 0 leads to the prompt; 1 or 2 keeps the entry without asking the user anything.
            If pricitac = 0 Then
                ' Only entries found in neither Cleni nor Povolenky get here. A Null entry never
                ' matches "= ?", so it is always offered for deletion.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikUrady).Rows(polozka).Item("Urad") & " z číselníku Úřady nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Úřady?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Delete only marks the row as Deleted in the DataSet; nothing reaches the
                    ' database until the Update call below.
                    dataSet.Tables(TabulkaCiselnikUrady).Rows(polozka).Delete()
                    ' Update sends the DELETE at once, using the command the builder generates.
                    ' Each confirmed deletion is saved on its own, so it stays in the database
                    ' even if a later step fails.
                    objDataAdapter.Update(dataSet, TabulkaCiselnikUrady)
                    ' After a successful Update the deleted row drops out of Rows and later rows
                    ' move down one index, so the loop runs from the last row to the first.
                End If
            End If
        Next
        ' The label keeps this text after the method returns; an empty lookup table shows only
        ' this final message.
        Me.lbl1.Text = "Čistění číselníku Úřady dokončeno!"
        Me.lbl1.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, with a single usage check against Brigady.Kontroloval.
    ''' </summary>
    Private Sub HledejBrigadyKontroloval()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' CiselnikKontroloval is the lookup table, and its Kontroloval column is both the value
        ' searched for and the value shown in the prompt.
        Dim TabulkaCiselnikKontroloval As String = "CiselnikKontroloval"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        ' The table name is joined into the SQL text itself. Table names cannot be passed as OLE
        ' DB parameters, so only the values use "?".
        sqlString = "SELECT * FROM " & TabulkaCiselnikKontroloval
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaCiselnikKontroloval)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        ' The same table name is used for Fill, Tables and Update, and all three must match for
        ' Update to find the rows marked as deleted.
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikKontroloval).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl2, the label paired with CheckBox2.
            lbl2.Text = "Čistění číselníku brigády kontroloval - prověřuji záznam " & polozka + 1
            lbl2.Refresh()
            pricitac = 0


            ' Only Brigady is searched, so pricitac can end as 0 or 1 and nothing more.
            sqlString2 = "SELECT Kontroloval FROM Brigady WHERE Kontroloval = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The parameter name @Kontroloval is used only in the parameter collection; the value
            ' is bound to the single "?" by position.
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Kontroloval", dataSet.Tables(TabulkaCiselnikKontroloval).Rows(polozka).Item("Kontroloval"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            ' One matching row in Brigady is enough to keep the entry; unlike the office list,
            ' there is no second table to check.
            If pricitac = 0 Then
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikKontroloval).Rows(polozka).Item("Kontroloval") & " z číselníku Brigády - kontroloval nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Brigády - kontroloval?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaCiselnikKontroloval).Rows(polozka).Delete()
                    ' Each confirmed deletion is written before the loop moves on to the next
                    ' lower row index.
                    objDataAdapter.Update(dataSet, TabulkaCiselnikKontroloval)
                End If
            End If
        Next
        ' Final status for this list; it stays on lbl2 while the later lists are processed.
        Me.lbl2.Text = "Čistění číselníku Brigády - kontroloval dokončeno!"
        Me.lbl2.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking MistoPrace entries against Brigady.Misto.
    ''' </summary>
    Private Sub HledejBrigadyMistoPrace()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' The lookup column is named MistoPrace, but the column it is compared with in Brigady is
        ' named Misto. Renaming either column means changing both the Item name and the SQL here.
        Dim TabulkaCiselnikMistoPrace As String = "CiselnikMistoPrace"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaCiselnikMistoPrace
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaCiselnikMistoPrace)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikMistoPrace).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl3, the label paired with CheckBox3.
            lbl3.Text = "Čistění číselníku brigády - místo práce prověřuji záznam " & polozka + 1
            lbl3.Refresh()
            pricitac = 0
            ' This checks Brigady.Misto, a different column from Majetek.Misto, which
            ' HledejMajetekMista checks against its own lookup list.
            sqlString2 = "SELECT Misto FROM Brigady WHERE Misto = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The value comes from the lookup's MistoPrace column and is bound by position to the
            ' one "?".
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@MistoPrace", dataSet.Tables(TabulkaCiselnikMistoPrace).Rows(polozka).Item("MistoPrace"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' The prompt shows the MistoPrace value itself, so the user sees the exact text
                ' that was found in no Brigady row.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikMistoPrace).Rows(polozka).Item("MistoPrace") & " z číselníku Brigády - místo práce nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Brigády - místo práce?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaCiselnikMistoPrace).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaCiselnikMistoPrace)
                End If
            End If
        Next
        Me.lbl3.Text = "Čistění číselníku Brigády - místo práce dokončeno!"
        Me.lbl3.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikPrace entries against Brigady.Prace.
    ''' </summary>
    Private Sub HledejBrigadyPopisPrace()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' CiselnikPrace is the lookup table, and its Prace column has the same name as the Brigady
        ' column it is checked against.
        Dim TabulkaPopisPrace As String = "CiselnikPrace"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaPopisPrace
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaPopisPrace)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaPopisPrace).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl4, the label paired with CheckBox4.
            lbl4.Text = "Čistění číselníku Brigády - popis práce - prověřuji záznam " & polozka + 1
            lbl4.Refresh()
            pricitac = 0
            ' Only the Prace column of Brigady is searched; a value found in any other Brigady
            ' column does not count as use.
            sqlString2 = "SELECT Prace FROM Brigady WHERE Prace = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The current lookup row's Prace value is the only parameter, matching the single "?".
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Prace", dataSet.Tables(TabulkaPopisPrace).Rows(polozka).Item("Prace"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' Answering No leaves the row unchanged in both the DataSet and the database, and
                ' the loop moves on to the next lower index.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaPopisPrace).Rows(polozka).Item("Prace") & " z číselníku Brigády - popis práce nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Brigády - popis práce?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaPopisPrace).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaPopisPrace)
                End If
            End If
        Next
        Me.lbl4.Text = "Čistění číselníku Brigády - popis práce dokončeno!"
        Me.lbl4.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikPovolenkuVydal entries against
    ''' Povolenky.PovolenkuVydal.
    ''' </summary>
    Private Sub HledejPovolenkuVydal()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' Entries of CiselnikPovolenkuVydal are checked only against the Povolenky table, in the
        ' column of the same name.
        Dim TabulkaPovolenkuVydal As String = "CiselnikPovolenkuVydal"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaPovolenkuVydal
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaPovolenkuVydal)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaPovolenkuVydal).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl5, the label paired with CheckBox5.
            lbl5.Text = "Čistění číselníku Povolenku vydal - prověřuji záznam " & polozka + 1
            Me.lbl5.Refresh()
            pricitac = 0
            ' The comparison is an equality on the stored value, so an entry differing only by
            ' trailing spaces or spelling would not match here.
            sqlString2 = "SELECT PovolenkuVydal FROM Povolenky WHERE PovolenkuVydal = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The parameter holds the PovolenkuVydal value of the row at index polozka in the
            ' loaded lookup table.
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@PovolenkuVydal", dataSet.Tables(TabulkaPovolenkuVydal).Rows(polozka).Item("PovolenkuVydal"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' A Yes here is the only path to deleting a row from this lookup list.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaPovolenkuVydal).Rows(polozka).Item("PovolenkuVydal") & " z číselníku Povolenku vydal nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Povolenku vydal?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaPovolenkuVydal).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaPovolenkuVydal)
                End If
            End If
        Next
        Me.lbl5.Text = "Čistění číselníku Povolenku vydal dokončeno!"
        Me.lbl5.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking SkupinaClenu against the twelve yearly group columns
    ''' of Cleni in one query.
    ''' </summary>
    Private Sub HledejSkupinyClenu()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' CiselnikSkupinyClenu holds the member groups; its SkupinaClenu column is the value
        ' checked against the yearly columns of Cleni.
        Dim TabulkaSkupinyClenu As String = "CiselnikSkupinyClenu"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaSkupinyClenu
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaSkupinyClenu)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaSkupinyClenu).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl6, the label paired with CheckBox6.
            lbl6.Text = "Čistění číselníku Skupiny členů - prověřuji záznam " & polozka + 1
            lbl6.Refresh()
            pricitac = 0
            ' An entry counts as used if any member has it in any of the yearly group columns.
            sqlString2 = "SELECT Skupina2014, Skupina2015, Skupina2016, Skupina2017, Skupina2018, Skupina2019, Skupina2020, Skupina2021, Skupina2022, Skupina2023, Skupina2024, Skupina2025 FROM Cleni WHERE Skupina2014 = ? OR Skupina2015 = ? OR Skupina2016 = ? OR Skupina2017 = ? OR Skupina2018 = ? OR Skupina2019 = ? OR Skupina2020 = ? OR Skupina2021 = ? OR Skupina2022 = ? OR Skupina2023 = ? OR Skupina2024 = ? OR Skupina2025 = ?"
            ' The adapter gets twelve parameters below instead of the one used by the other lookup
            ' lists.
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' OLE DB "?" placeholders are positional, so the parameter names are ignored and only
            ' the count and order matter. 2014 To 2025 adds 12 values for the 12 placeholders in
            ' sqlString2. A new year column needs both the SQL and this range extended.
            For rok As Integer = 2014 To 2025
                ' Every parameter carries the same SkupinaClenu value, because each placeholder
                ' compares that one group with a different year column. A group stored only in
                ' Skupina2019 matches through the sixth placeholder.
                objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Skupina" & rok, dataSet.Tables(TabulkaSkupinyClenu).Rows(polozka).Item("SkupinaClenu"))
            Next
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            ' One Cleni row is enough, whichever year column matched; the twelve returned columns
            ' are never read.
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' Group entries that appear only in year columns outside 2014 to 2025 are not
                ' found by the query, so they reach this prompt.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaSkupinyClenu).Rows(polozka).Item("SkupinaClenu") & " z číselníku Skupiny členů nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Skupiny členů?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaSkupinyClenu).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaSkupinyClenu)
                End If
            End If
        Next
        Me.lbl6.Text = "Čistění číselníku Skupiny členů dokončeno!"
        Me.lbl6.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikPlatby.TextPopis against Platby.TextPopis.
    ''' </summary>
    Private Sub HledejPlatby()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' CiselnikPlatby is the payment lookup list; its TextPopis column is the value checked,
        ' and PlatnostRok is used only in the prompt.
        Dim TabulkaPlatby As String = "CiselnikPlatby"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaPlatby
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaPlatby)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaPlatby).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl7, the label paired with CheckBox7.
            lbl7.Text = "Čistění číselníku Platby - prověřuji záznam " & polozka + 1
            lbl7.Refresh()
            pricitac = 0
            ' The match is on TextPopis alone. PlatnostRok is shown in the prompt but not
            ' compared, so a text used in any year keeps every row that carries it.
            sqlString2 = "SELECT TextPopis FROM Platby WHERE TextPopis = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The TextPopis value of the current lookup row is bound to the single "?".
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@TextPopis", dataSet.Tables(TabulkaPlatby).Rows(polozka).Item("TextPopis"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' This prompt has no line break and adds the year from PlatnostRok. An unused text
                ' that appears in two lookup rows for different years is offered twice, once for
                ' each row.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaPlatby).Rows(polozka).Item("TextPopis") & " z číselníku Platby za rok " & dataSet.Tables(TabulkaPlatby).Rows(polozka).Item("PlatnostRok") & " nebyl zatím použit! Chcete ho odstranit z číselníku Platby?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaPlatby).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaPlatby)
                End If
            End If
        Next
        Me.lbl7.Text = "Čistění číselníku Platby dokončeno!"
        Me.lbl7.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikRS.CisloRS against KontrolyRS.CisloRS.
    ''' </summary>
    Private Sub HledejClenoveRS()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' CiselnikRS holds the numbered entries checked against KontrolyRS; CisloRS is the value
        ' compared, and JmenoRS is shown only in the prompt.
        Dim TabulkaCiselnikRS As String = "CiselnikRS"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaCiselnikRS
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaCiselnikRS)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikRS).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl8, the label paired with CheckBox8.
            lbl8.Text = "Čistění číselníku Členi RS - prověřuji záznam " & polozka + 1
            lbl8.Refresh()
            pricitac = 0
            sqlString2 = "SELECT CisloRS FROM KontrolyRS WHERE CisloRS = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            ' The query compares CisloRS directly, so the parameter takes the .NET type of the
            ' loaded CisloRS cell.
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@CisloRS", dataSet.Tables(TabulkaCiselnikRS).Rows(polozka).Item("CisloRS"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' The prompt shows the number, then a comma, then the name with Trim removing its
                ' leading and trailing spaces, so the user can tell apart entries that share a
                ' name.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikRS).Rows(polozka).Item("CisloRS") & ", " & Trim(dataSet.Tables(TabulkaCiselnikRS).Rows(polozka).Item("JmenoRS")) & " z číselníku Členi RS nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Členi RS?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaCiselnikRS).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaCiselnikRS)
                End If
            End If
        Next
        Me.lbl8.Text = "Čistění číselníku Členi RS dokončeno!"
        Me.lbl8.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikMajetekOsoby entries against Majetek.Osoba.
    ''' </summary>
    Private Sub HledejMajetekOsoby()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' CiselnikMajetekOsoby is checked against the Osoba column of Majetek, the table that also
        ' supplies the places and groups checked by the next two methods.
        Dim TabulkaCiselnikMajetekOsoby As String = "CiselnikMajetekOsoby"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaCiselnikMajetekOsoby
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaCiselnikMajetekOsoby)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikMajetekOsoby).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl9, the label paired with CheckBox9.
            lbl9.Text = "Čistění číselníku Majetek - osoby - prověřuji záznam " & polozka + 1
            lbl9.Refresh()
            pricitac = 0
            ' Only Majetek.Osoba is searched; the person lists of other tables play no part here.
            sqlString2 = "SELECT Osoba FROM Majetek WHERE Osoba = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Osoba", dataSet.Tables(TabulkaCiselnikMajetekOsoby).Rows(polozka).Item("Osoba"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                ' On Yes the row is deleted and written back at once, as in the other lookup
                ' lists.
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikMajetekOsoby).Rows(polozka).Item("Osoba") & " z číselníku Majetek - osoby nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Majetek - osoby?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaCiselnikMajetekOsoby).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaCiselnikMajetekOsoby)
                End If
            End If
        Next
        Me.lbl9.Text = "Čistění číselníku Majetek - osoby dokončeno!"
        Me.lbl9.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikMajetekMista entries against Majetek.Misto.
    ''' </summary>
    Private Sub HledejMajetekMista()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' Both CiselnikMajetekMista and Majetek use the column name Misto, so the same name
        ' appears in the Item call and in the SQL.
        Dim TabulkaCiselnikMajetekMista As String = "CiselnikMajetekMista"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaCiselnikMajetekMista
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaCiselnikMajetekMista)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikMajetekMista).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl10, the label paired with CheckBox10; the two-digit suffix is
            ' why ZmenaViditelnostiLBL takes the whole rest of the checkbox name.
            lbl10.Text = "Čistění číselníku Majetek - místa - prověřuji záznam " & polozka + 1
            lbl10.Refresh()
            pricitac = 0
            ' This compares against Majetek.Misto; Brigady.Misto is checked separately by
            ' HledejBrigadyMistoPrace against a different lookup table.
            sqlString2 = "SELECT Misto FROM Majetek WHERE Misto = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Misto", dataSet.Tables(TabulkaCiselnikMajetekMista).Rows(polozka).Item("Misto"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikMajetekMista).Rows(polozka).Item("Misto") & " z číselníku Majetek - místa nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Majetek - místa?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaCiselnikMajetekMista).Rows(polozka).Delete()
                    objDataAdapter.Update(dataSet, TabulkaCiselnikMajetekMista)
                End If
            End If
        Next
        Me.lbl10.Text = "Čistění číselníku Majetek - místa dokončeno!"
        Me.lbl10.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as HledejUrady, checking CiselnikMajetekSkupiny entries against
    ''' Majetek.Skupina.
    ''' </summary>
    Private Sub HledejMajetekSkupiny()
        Dim pricitac As Long
        Dim polozka As Long
        Dim pocetZaznamu As Long

        Dim spojeni As New OleDbConnection()
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataAdapter2 As OleDbDataAdapter
        Dim objDataTable As DataTable

        Dim dataSet As DataSet
        Dim objCommandBuilder As OleDbCommandBuilder

        ' The variable name says Skupiny, but it holds CiselnikMajetekSkupiny, a different table
        ' from the CiselnikSkupinyClenu list cleaned by HledejSkupinyClenu.
        Dim TabulkaCiselnikSkupiny As String = "CiselnikMajetekSkupiny"

        Dim sqlString As String
        Dim sqlString2 As String

        Dim AcOledbConnectionString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim AcDSN As String = "Data Source = " & AdresaDatabaze

        spojeni.ConnectionString = AcOledbConnectionString & AcDSN

        sqlString = "SELECT * FROM " & TabulkaCiselnikSkupiny
        objDataAdapter = New OleDb.OleDbDataAdapter(sqlString, spojeni)
        dataSet = New DataSet
        objDataAdapter.Fill(dataSet, TabulkaCiselnikSkupiny)
        objCommandBuilder = New OleDbCommandBuilder(objDataAdapter)
        pocetZaznamu = dataSet.Tables(TabulkaCiselnikSkupiny).Rows.Count - 1

        For polozka = pocetZaznamu To 0 Step -1
            ' Progress goes to lbl11, the label paired with CheckBox11.
            lbl11.Text = "Čistění číselníku Majetek - skupiny - prověřuji záznam " & polozka + 1
            lbl11.Refresh()
            pricitac = 0
            ' An entry counts as used when at least one Majetek row has it in Skupina.
            sqlString2 = "SELECT Skupina FROM Majetek WHERE Skupina = ?"
            objDataAdapter2 = New OleDb.OleDbDataAdapter(sqlString2, spojeni)
            objDataAdapter2.SelectCommand.Parameters.AddWithValue("@Skupina", dataSet.Tables(TabulkaCiselnikSkupiny).Rows(polozka).Item("Skupina"))
            objDataTable = New DataTable
            objDataAdapter2.Fill(objDataTable)
            If objDataTable.Rows.Count > 0 Then
                pricitac = pricitac + 1
            End If

            If pricitac = 0 Then
                If MsgBox("Údaj " & dataSet.Tables(TabulkaCiselnikSkupiny).Rows(polozka).Item("Skupina") & " z číselníku Majetek - skupiny nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Majetek - skupiny?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dataSet.Tables(TabulkaCiselnikSkupiny).Rows(polozka).Delete()
                    ' This is the last Update of a run when CheckBox11 is ticked; afterwards
                    ' control returns to Button1_Click for the closing message.
                    objDataAdapter.Update(dataSet, TabulkaCiselnikSkupiny)
                End If
            End If
        Next
        ' Final status for the last list in the fixed order.
        Me.lbl11.Text = "Čistění číselníku Majetek - skupiny dokončeno!"
        Me.lbl11.Refresh()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' This only closes the form; it cannot interrupt a run, because the button is hidden once
        ' a run starts.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Everything runs on the UI thread inside this handler, so until it returns the form responds
    ''' only through the Refresh calls and the prompts.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only a No answer stops here. The message warns that the operation cannot be interrupted
        ' once started and that unused items will be removed from the lookup lists.
        If MsgBox("Tuto operaci nelze po spuštění přerušit..." & vbCrLf & "Během operace budou odstraněny nepoužité položky z číselníků." & vbCrLf & "Skutečně chcte čištění číselníků spustit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The form has no control box, so hiding both buttons leaves no way to start a second run
        ' or close the form until every selected list is done.
        Me.Button1.Visible = False
        Me.Button2.Visible = False
        ' The lists are cleaned one after another in checkbox order. With nothing ticked, the run
        ' only reports that it is done and closes the form.
        If CheckBox1.Checked = True Then
            ' Each method returns only after the user has answered every prompt for its list, so
            ' the lists never overlap.
            HledejUrady()
        End If
        If CheckBox2.Checked = True Then
            HledejBrigadyKontroloval()
        End If
        If CheckBox3.Checked = True Then
            HledejBrigadyMistoPrace()
        End If
        If CheckBox4.Checked = True Then
            HledejBrigadyPopisPrace()
        End If
        If CheckBox5.Checked = True Then
            HledejPovolenkuVydal()
        End If
        If CheckBox6.Checked = True Then
            ' The order affects only the display: each method deletes only from its own lookup
            ' table, and none of the tables it checks is changed by another method.
            HledejSkupinyClenu()
        End If
        If CheckBox7.Checked = True Then
            HledejPlatby()
        End If
        If CheckBox8.Checked = True Then
            HledejClenoveRS()
        End If
        If CheckBox9.Checked = True Then
            HledejMajetekOsoby()
        End If
        If CheckBox10.Checked = True Then
            HledejMajetekMista()
        End If
        If CheckBox11.Checked = True Then
            HledejMajetekSkupiny()
        End If
        ' An exception from any query or Update leaves this handler before this line, so the
        ' message and Close are skipped in that case.
        MsgBox("Čištění vybraných číselníků dokončeno!")
        ' Closing the form is the only way a run ends, because both buttons stay hidden.
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all eleven checkboxes. Each progress label is visible only while its
    ''' checkbox is ticked, so only the selected lookup lists show progress.
    ''' </summary>
    Private Sub ZmenaViditelnostiLBL(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged, CheckBox10.CheckedChanged, CheckBox9.CheckedChanged, CheckBox8.CheckedChanged, CheckBox7.CheckedChanged, CheckBox6.CheckedChanged, CheckBox5.CheckedChanged, CheckBox4.CheckedChanged, CheckBox3.CheckedChanged, CheckBox2.CheckedChanged, CheckBox1.CheckedChanged
        ' Controls.Find with True also searches child containers, so labels inside panels or group
        ' boxes are found; SingleOrDefault throws if two controls share the same lblN name.
        Dim lbl As Label
        ' The checkbox name minus its first 8 characters ("CheckBox") gives the label number, so
        ' CheckBox10 pairs with lbl10. Every CheckBoxN needs a control named lblN; otherwise lbl
        ' is Nothing and the next lines throw.
        lbl = DirectCast(Me.Controls.Find("lbl" + sender.name.ToString.Substring(8), True).SingleOrDefault(), Label)
        ' The line above reads sender.name by late binding on Object, which compiles only with
        ' Option Strict Off; here sender is cast to CheckBox explicitly.
        If DirectCast(sender, CheckBox).Checked = True Then
            ' The result is that lbl.Visible matches Checked. CheckedChanged also fires when code
            ' sets Checked, not only when the user clicks.
            lbl.Visible = True
        Else
            lbl.Visible = False
        End If

    End Sub
End Class
