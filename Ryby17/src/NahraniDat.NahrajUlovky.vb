' Copies several tables from an external Jet database, reached through AdresaExternichDat, into
' the working Jet database at AdresaDatabaze, and logs progress to TextBox1. Every method follows
' the same steps: read the source rows, delete the matching target rows, reload the emptied target
' to get its schema, then insert the source rows one at a time. The catch and payment tables are
' limited to the year in Letopocet. The other tables are replaced whole. Shared state is limited
' to TextBox1, the two path fields and Letopocet; the methods do not depend on one another, so
' they can run in any order.
Option Explicit On

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form


#Region "načtení"
    ''' <summary>
    ''' Replaces the catch rows for the year Letopocet with those from the external file. It copies
    ''' every source column by name, so the target table must have a column with the same name for
    ''' each source column.
    ''' </summary>
    Private Sub NahrajUlovky()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Úlovky - probíhá načítání ..."
        ' Refresh repaints the box at once, because the load runs synchronously on the UI thread
        ' and the text would otherwise appear only after the method returns.
        TextBox1.Refresh()
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        ' Both connection strings use the same Jet 4.0 provider and differ only in the file path;
        ' the connections are never opened here because each adapter's Fill and Update open and
        ' close them itself.
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & Letopocet, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' Fill runs its command through a data reader, so this DELETE runs against the working
        ' database; it returns no rows, and myDataSet2 is discarded right after.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM Ulovky WHERE Rok = " & Letopocet, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, "Ulovky")
        ' Once the delete has run, this SELECT returns no rows for the year, but it gives the
        ' table schema that NewRow needs and the select command from which the command builder on
        ' the next line derives the INSERT statement.
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & Letopocet, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, "Ulovky")
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim myDataRow As data.DataRow
        ' pocet counts only rows that were actually written, so the final message gives successes,
        ' not source rows.
        Dim pocet As Long = 0
        For Each myDataRow In myDataTable.Rows
            'Create a row object:
            Dim xRow As data.DataRow
            'Assign new row to row object:
            xRow = myDataSet2.Tables("Ulovky").NewRow()
            'převzetí hodnot do nové zprávy
            Dim myDataColumn As data.DataColumn
            ' DataColumn.ToString gives the column name for a column without an expression, so
            ' each value lands in the target column of the same name; a name missing from the
            ' target raises an error outside the Try and stops the whole load.
            For Each myDataColumn In myDataTable.Columns
                xRow(myDataColumn.ToString) = myDataRow(myDataColumn)
            Next
            ' Add and Update are done per row, so one bad row fails alone and the rows before it
            ' stay written.
            Try
                'zápis zprávy
                myDataSet2.Tables("Ulovky").Rows.Add(xRow)
                ' Update sends only rows in the Added state, and a successful Update marks its
                ' rows Unchanged, so each call inserts just the newly added row. For example, with
                ' five source rows of which the third fails, rows 1, 2, 4 and 5 are inserted and
                ' pocet ends at 4.
                myDataAdapter2.Update(myDataSet2, "Ulovky")
                pocet = pocet + 1
            Catch ex As Exception
                ' When Update fails, the row is still Added; RejectChanges removes an Added row
                ' from the table, so the next Update does not try it again. The full exception
                ' text is shown to the user.
                xRow.RejectChanges()
                MsgBox(ex.ToString)
            End Try
        Next
        ' The count also covers the empty case: with no source rows for the year, the year's
        ' target rows are still deleted and the message reports 0.
        TextBox1.Text = TextBox1.Text + vbCrLf + "Úlovky " & Letopocet & " - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub


    ''' <summary>
    ''' Replaces the entire honours table with the external copy; unlike the catch load there is no
    ''' year filter. Only four named columns are copied, so any other target columns get their
    ''' defaults.
    ''' </summary>
    Private Sub NahrajVyznamenani()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Vyznamenání - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "Vyznamenani"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' Without a WHERE clause this deletes every row of the target table before the reload.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' Rows are walked by index from 0 to Count - 1; an empty source skips the loop, leaving
        ' the target empty.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("IDClena") = myDataTable.Rows(i).Item("IDClena")
            nRow.Item("Vyznamenani") = myDataTable.Rows(i).Item("Vyznamenani")
            nRow.Item("Datum") = myDataTable.Rows(i).Item("Datum")
            nRow.Item("Duvod") = myDataTable.Rows(i).Item("Duvod")
            'zápis zprávy
            Try
                ' Each row is inserted with its own Update call, so a failure affects only the
                ' current row.
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' A failed row is dropped silently here, with no message; it is just missing from
                ' pocet.
                nRow.RejectChanges()
            End Try
        Next
        ' The reported number is the count of successful inserts.
        TextBox1.Text = TextBox1.Text + vbCrLf + "Vyznamenání - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the whole stocking table. Although the rows carry a Rok column, neither the read
    ''' nor the delete is limited to Letopocet, so every year is copied.
    ''' </summary>
    Private Sub NahrajZarybneni()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Zarybnění - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "Zarybneni"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' The delete empties the whole target table, so rows that are only in the working database
        ' are lost.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' Nine named columns are copied per row; the source must provide each of them, or reading
        ' that item raises an error outside the Try.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("Rok") = myDataTable.Rows(i).Item("Rok")
            nRow.Item("Revir") = myDataTable.Rows(i).Item("Revir")
            nRow.Item("Podrevir") = myDataTable.Rows(i).Item("Podrevir")
            nRow.Item("Ryba") = myDataTable.Rows(i).Item("Ryba")
            nRow.Item("Vek") = myDataTable.Rows(i).Item("Vek")
            nRow.Item("RybaKG") = myDataTable.Rows(i).Item("RybaKG")
            nRow.Item("RybaKS") = myDataTable.Rows(i).Item("RybaKS")
            nRow.Item("RybaCena") = myDataTable.Rows(i).Item("RybaCena")
            nRow.Item("Datum") = myDataTable.Rows(i).Item("Datum")
            'zápis zprávy
            Try
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                ' Rows already written became Unchanged after their own Update, so this call sends
                ' only nRow.
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' RejectChanges takes the failed Added row out of the table, and the loop moves on
                ' with no message.
                nRow.RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbCrLf + "Zarybnění - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the payments for the year Letopocet only; rows of other years in the working
    ''' database are untouched.
    ''' </summary>
    Private Sub NahrajPlatby()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Platby - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM Platby WHERE Rok = " & Letopocet, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        ' The source rows are already limited to Letopocet, so every copied row belongs to that
        ' year.
        myDataAdapter.Fill(myDataTable)
        'Smaz oblast všechny platby tohoto roku
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM Platby WHERE Rok = " & Letopocet, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, "Platby")
        ' The reload brings the empty year back with its schema; the command builder needs this
        ' select command to build the INSERT.
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM Platby WHERE Rok = " & Letopocet, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, "Platby")
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' Ten columns are set per row; all but Rok are copied from the source row.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables("Platby").NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("IDClena") = myDataTable.Rows(i).Item("IDClena")
            ' Rok is taken from Letopocet rather than from the source row; because the source
            ' query filters on the same value, the result is the same.
            nRow.Item("Rok") = Letopocet
            nRow.Item("TextPopis") = myDataTable.Rows(i).Item("TextPopis")
            nRow.Item("CastkaPrijem") = myDataTable.Rows(i).Item("CastkaPrijem")
            nRow.Item("CastkaVydej") = myDataTable.Rows(i).Item("CastkaVydej")
            nRow.Item("Datum") = myDataTable.Rows(i).Item("Datum")
            nRow.Item("PlatilPrevzal") = myDataTable.Rows(i).Item("PlatilPrevzal")
            nRow.Item("Hotovost") = myDataTable.Rows(i).Item("Hotovost")
            nRow.Item("Doklad") = myDataTable.Rows(i).Item("Doklad")
            nRow.Item("Pokladni") = myDataTable.Rows(i).Item("Pokladni")
            'zápis zprávy
            Try
                myDataSet2.Tables("Platby").Rows.Add(nRow)
                ' If this Update throws, pocet is not incremented and the catch below reports the
                ' error.
                myDataAdapter2.Update(myDataSet2, "Platby")
                pocet = pocet + 1
            Catch ex As Exception
                ' Removes the failed row so that later Update calls do not resend it, then shows
                ' the full exception text to the user.
                nRow.RejectChanges()
                MsgBox(ex.ToString)
            End Try
        Next
        ' The year appears in the message, for example "Platby 2010 - načteno 12 záznamů" when
        ' Letopocet is 2010 and twelve inserts succeed.
        TextBox1.Text = TextBox1.Text + vbCrLf + "Platby " & Letopocet & " - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the whole mail register table with the external copy, with no year filter. Eighteen
    ''' named columns are copied; target columns outside this list get their defaults.
    ''' </summary>
    Private Sub NahrajPostu()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Pošta - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "Posta"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' Every row of the target mail table is deleted before the reload.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' Each source row must contain all eighteen columns read below; a missing one raises an
        ' error outside the Try and ends the load.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("CJVase") = myDataTable.Rows(i).Item("CJVase")
            nRow.Item("CJNase") = myDataTable.Rows(i).Item("CJNase")
            nRow.Item("Adresa1") = myDataTable.Rows(i).Item("Adresa1")
            nRow.Item("Adresa2") = myDataTable.Rows(i).Item("Adresa2")
            nRow.Item("Adresa3") = myDataTable.Rows(i).Item("Adresa3")
            nRow.Item("Adresa4") = myDataTable.Rows(i).Item("Adresa4")
            nRow.Item("PSC") = myDataTable.Rows(i).Item("PSC")
            nRow.Item("Osoba") = myDataTable.Rows(i).Item("Osoba")
            nRow.Item("Obsah") = myDataTable.Rows(i).Item("Obsah")
            nRow.Item("TerminVyrizeni") = myDataTable.Rows(i).Item("TerminVyrizeni")
            nRow.Item("ArchivCislo") = myDataTable.Rows(i).Item("ArchivCislo")
            nRow.Item("RokSkartace") = myDataTable.Rows(i).Item("RokSkartace")
            nRow.Item("Dorucena") = myDataTable.Rows(i).Item("Dorucena")
            nRow.Item("Odeslana") = myDataTable.Rows(i).Item("Odeslana")
            nRow.Item("ZpusobDoruceni") = myDataTable.Rows(i).Item("ZpusobDoruceni")
            nRow.Item("Doruceno") = myDataTable.Rows(i).Item("Doruceno")
            nRow.Item("Vyrizeno") = myDataTable.Rows(i).Item("Vyrizeno")
            nRow.Item("Postovne") = myDataTable.Rows(i).Item("Postovne")
            'zápis zprávy
            Try
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                ' A single-row Update per pass keeps a failure local to this row.
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' A failed row is removed from the table without a message.
                nRow.RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbCrLf + "Pošta - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces one of four lookup tables handled the same way (this one and the three below), each
    ''' with a single copied column: the whole target table is emptied, then each source value is
    ''' inserted.
    ''' </summary>
    Private Sub NahrajCiselnikBrigadyKontroloval()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník brigády kontroloval - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "CiselnikKontroloval"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' The delete has no filter, so the lookup table is empty before any insert runs.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' The only copied column is Kontroloval; any other target column receives its default
        ' value.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("Kontroloval") = myDataTable.Rows(i).Item("Kontroloval")
            'zápis zprávy
            Try
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' A value that fails to insert is skipped silently; pocet shows how many went in.
                nRow.RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník brigády kontroloval - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Same pattern for the work-place lookup table; only the MistoPrace column is copied.
    ''' </summary>
    Private Sub NahrajCiselnikBrigadyMisto()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník brigády místo práce - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "CiselnikMistoPrace"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' Empties the whole target lookup table first.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' One insert per source row; for example, eight source rows with one failure end with
        ' pocet at 7.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("MistoPrace") = myDataTable.Rows(i).Item("MistoPrace")
            'zápis zprávy
            Try
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' Rejecting the Added row removes it, so the next Update does not resend it.
                nRow.RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník brigády místo práce - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern for the work-description lookup table, copying only the Prace column.
    ''' </summary>
    Private Sub NahrajCiselnikBrigadyPrace()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník brigády popis práce - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "CiselnikPrace"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' Every existing row of the target table is removed.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' The loop runs Count times; with no source rows the table stays empty and 0 is reported.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("Prace") = myDataTable.Rows(i).Item("Prace")
            'zápis zprávy
            Try
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' Failures are silent and reduce only the reported count.
                nRow.RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník brigády popis práce - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern for the lookup table of permit issuers, copying only the PovolenkuVydal column.
    ''' </summary>
    Private Sub NahrajCiselnikPovolenkuVydal()
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník povolenku vydal - probíhá načítání ..."
        TextBox1.Refresh()
        Dim i As Long
        Dim ConnectionString, DataSourceExterniDataUlovky, DataSourceDatabaze, DataTable As String
        Dim PripojeniExterniDataUlovky As New Data.OleDb.OleDbConnection
        Dim PripojeniDatabaze As New Data.OleDb.OleDbConnection
        DataTable = "CiselnikPovolenkuvydal"
        ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSourceExterniDataUlovky = "Data Source = " & AdresaExternichDat
        DataSourceDatabaze = "Data Source = " & AdresaDatabaze
        PripojeniExterniDataUlovky.ConnectionString = ConnectionString & DataSourceExterniDataUlovky
        PripojeniDatabaze.ConnectionString = ConnectionString & DataSourceDatabaze
        'export z ostatního souboru
        Dim myDataAdapter As New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniExterniDataUlovky)
        Dim myDataTable As New data.DataTable
        myDataAdapter.Fill(myDataTable)
        ' The whole target table is deleted before the reload.
        Dim myDataAdapter2 As New Data.OleDb.OleDbDataAdapter("DELETE * FROM " & DataTable, PripojeniDatabaze)
        Dim myDataSet2 As New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        myDataAdapter2 = New Data.OleDb.OleDbDataAdapter("SELECT * FROM " & DataTable, PripojeniDatabaze)
        myDataSet2 = New data.DataSet
        myDataAdapter2.Fill(myDataSet2, DataTable)
        'vytvoření nové zprávy
        Dim cb As New OleDb.OleDbCommandBuilder(myDataAdapter2)
        Dim nRow As data.DataRow
        Dim pocet As Long = 0
        ' Each source row gives a single value inserted as a new row.
        For i = 0 To myDataTable.Rows.Count - 1
            'Assign new row to row object:
            nRow = myDataSet2.Tables(DataTable).NewRow()
            'převzetí hodnot do nové zprávy
            nRow.Item("PovolenkuVydal") = myDataTable.Rows(i).Item("PovolenkuVydal")
            'zápis zprávy
            Try
                myDataSet2.Tables(DataTable).Rows.Add(nRow)
                myDataAdapter2.Update(myDataSet2, DataTable)
                pocet = pocet + 1
            Catch ex As Exception
                ' A failed row is removed from the table and skipped without a message.
                nRow.RejectChanges()
            End Try
        Next
        ' Reports how many inserts succeeded for this lookup table.
        TextBox1.Text = TextBox1.Text + vbCrLf + "Číselník povolenku vydal - načteno " & pocet & " záznamů"
        TextBox1.Refresh()
    End Sub

#End Region
End Class
