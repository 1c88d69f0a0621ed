' Copies records from an external Jet database file (path in AdresaExternichDat) into the local
' one (AdresaDatabaze), one table per method, replacing what the local table held and writing
' progress lines into TextBox1. Every method follows the same sequence: fill a DataTable from the
' external table, run a DELETE on the local table through an adapter Fill, fill the now-empty
' local table to get its schema, attach an OleDbCommandBuilder so the adapter can insert, then add
' and save rows one at a time. Three methods (Brigady, KontrolyRS, Povolenky) touch only rows
' whose Rok equals Letopocet; the other five replace the whole table. Rows that fail to save are
' dropped and left out of the count shown in TextBox1.
Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the local work shifts of year Letopocet with those from the external file. Order:
    ''' read the source rows, delete local rows of the year, load the empty local table, then insert
    ''' one by one.
    ''' </summary>
    Private Sub NahrajBrigady()
        ' Brigády
        Dim i As Long
        ' The provider and the data-source parts are built separately and then combined, so both
        ' connections use the same Jet 4.0 provider and differ only in the file path.
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        ' Appending rather than assigning keeps the lines written for tables loaded earlier.
        ' Refresh repaints the box at once, because the whole load runs on the UI thread and the
        ' text would otherwise appear only when it finishes.
        TextBox1.Text = TextBox1.Text & vbNewLine & "Brigády - probíhá načítání ..."
        TextBox1.Refresh()
        ' Neither connection is opened here; Fill and Update open a closed connection for the call
        ' and close it again afterwards.
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection
        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' The year is concatenated into the SQL text, so for Letopocet = 2023 the query reads
        ' "SELECT * FROM Brigady WHERE Rok = 2023". Reading the source first means an exception
        ' here leaves the local table untouched, because the delete below has not run yet.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' Fill executes whatever command text the adapter holds, so this call runs the DELETE
        ' against the local file. The statement returns no rows, and the DataSet it fills is
        ' replaced on the next lines. Only rows of the same year are removed, so other years stay
        ' in the local table.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM Brigady WHERE Rok = " & Letopocet, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, "Brigady")

        ' Re-selecting the same year after the delete returns no rows but gives a table with the
        ' local column schema, which NewRow below relies on.
        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, "Brigady")

        ' The builder attaches itself to the SELECT adapter and derives from its query the INSERT
        ' command that Update needs. The variable is not read again; creating the builder is
        ' enough.
        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        ' Pocitadlo counts only rows that reached the database, so it can be lower than the number
        ' of source rows.
        Dim Pocitadlo As Long
        Pocitadlo = 0
        ' With no source rows for the year the loop body never runs and the message reports 0,
        ' while the local rows of that year have still been deleted.
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            ' Only the listed columns are copied by name; any other local column keeps its
            ' default. The copying runs outside the Try, so a column missing from either table
            ' throws out of the method, and the rows saved so far stay saved.
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables("Brigady").NewRow()
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")
            ' Rok is set from Letopocet rather than copied; the source query already restricts Rok
            ' to that value, so the stored year is the same.
            OleDbListRadekLokalni("Rok") = Letopocet
            OleDbListRadekLokalni("Hodiny") = OleDbListTabulkaExterni.Rows(i)("Hodiny")
            OleDbListRadekLokalni("Datum") = OleDbListTabulkaExterni.Rows(i)("Datum")
            OleDbListRadekLokalni("FormaPlneni") = OleDbListTabulkaExterni.Rows(i)("FormaPlneni")
            OleDbListRadekLokalni("Misto") = OleDbListTabulkaExterni.Rows(i)("Misto")
            OleDbListRadekLokalni("Prace") = OleDbListTabulkaExterni.Rows(i)("Prace")
            OleDbListRadekLokalni("Kontroloval") = OleDbListTabulkaExterni.Rows(i)("Kontroloval")

            ' Each row is added and saved on its own. After a successful Update the row is
            ' accepted, so the next Update sends only the next new row. If adding or saving
            ' throws, RejectChanges removes the row still in the Added state, so it is not sent
            ' again with the next row, and the loop goes on.
            Try
                OleDbListDataSetLokalni.Tables("Brigady").Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, "Brigady")
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables("Brigady").RejectChanges()
            End Try
        Next i
        ' Example: 12 source rows of which 2 fail to save give "Brigady 2023 - načteno 10
        ' záznamů"; the caught exceptions themselves are not shown.
        TextBox1.Text = TextBox1.Text & vbNewLine & "Brigady " & Letopocet & " - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the whole local KarnaOpatreni table with the external one, with no year filter,
    ''' using the same read, delete, reload and insert sequence as NahrajBrigady.
    ''' </summary>
    Private Sub NahrajKarnaOpatreni()
        ' Kárná opatření
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        Dim JmenoTabulky As String

        TextBox1.Text = TextBox1.Text & vbNewLine & "Kárná opatření - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection

        ' JmenoTabulky is used in every SQL text and DataSet lookup, so the external table, the
        ' local table and the DataSet table all share this one name.
        JmenoTabulky = "KarnaOpatreni"

        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' Without a WHERE clause this reads every row of the external table, whatever Letopocet
        ' holds.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' DELETE * with no condition empties the whole local table; Fill is only the means of
        ' executing it, and its DataSet is replaced right after.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        ' After the delete this SELECT yields an empty table with the local columns, and this
        ' adapter is the one whose Update saves the new rows.
        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        ' The builder generates the INSERT command from this SELECT; without it Update would throw
        ' for every added row, each caught below, and the count would stay at 0.
        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables(JmenoTabulky).NewRow()
            ' No Rok column is set here; all seven columns are copied as they are, DBNull values
            ' included.
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")
            OleDbListRadekLokalni("Organ") = OleDbListTabulkaExterni.Rows(i)("Organ")
            OleDbListRadekLokalni("Opatreni") = OleDbListTabulkaExterni.Rows(i)("Opatreni")
            OleDbListRadekLokalni("Odklad") = OleDbListTabulkaExterni.Rows(i)("Odklad")
            OleDbListRadekLokalni("Datum") = OleDbListTabulkaExterni.Rows(i)("Datum")
            OleDbListRadekLokalni("Duvod") = OleDbListTabulkaExterni.Rows(i)("Duvod")
            OleDbListRadekLokalni("PlatiDo") = OleDbListTabulkaExterni.Rows(i)("PlatiDo")

            ' A row that fails to save is discarded by RejectChanges and not counted, while the
            ' rows saved before it stay in the database.
            Try
                OleDbListDataSetLokalni.Tables(JmenoTabulky).Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, JmenoTabulky)
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables(JmenoTabulky).RejectChanges()
            End Try
        Next i
        ' The message carries no year because the whole table was replaced; e.g. 5 source rows
        ' with 1 failure give "načteno 4 záznamů".
        TextBox1.Text = TextBox1.Text & vbNewLine & "Kárná opatření - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the local KontrolyRS rows of year Letopocet with the external rows of that year,
    ''' keeping the local rows of other years.
    ''' </summary>
    Private Sub NahrajKontrolyRS()
        ' Kontroly rybářskou stráží
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        TextBox1.Text = TextBox1.Text & vbNewLine & "Kontroly rybářskou stráží - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection
        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' Filtered on Rok like NahrajBrigady, so only rows of the chosen year are read from the
        ' external file.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE Rok = " & Letopocet, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' Deletes only the local rows of the same year; it must run before the reload so the
        ' following SELECT returns an empty table.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM KontrolyRS WHERE Rok = " & Letopocet, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, "KontrolyRS")

        ' The adapter variable is reassigned here, so the DELETE adapter is no longer used and the
        ' builder below binds to this SELECT.
        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE Rok = " & Letopocet, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, "KontrolyRS")

        ' Its generated INSERT is what lets Update write each new row into the local KontrolyRS
        ' table.
        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables("KontrolyRS").NewRow()
            ' CisloRS and IDClena are copied unchanged; nothing here checks them against other
            ' records in the local file.
            OleDbListRadekLokalni("CisloRS") = OleDbListTabulkaExterni.Rows(i)("CisloRS")
            ' Every source row already carries this year through the WHERE clause, so writing
            ' Letopocet keeps the value.
            OleDbListRadekLokalni("Rok") = Letopocet
            OleDbListRadekLokalni("Datum") = OleDbListTabulkaExterni.Rows(i)("Datum")
            OleDbListRadekLokalni("Revir") = OleDbListTabulkaExterni.Rows(i)("Revir")
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")

            ' Saving row by row means a row the local table rejects costs only that row;
            ' RejectChanges removes it before the next iteration.
            Try
                OleDbListDataSetLokalni.Tables("KontrolyRS").Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, "KontrolyRS")
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables("KontrolyRS").RejectChanges()
            End Try
        Next i
        ' The message names the year, e.g. "Kontroly RS 2023 - načteno 7 záznamů".
        TextBox1.Text = TextBox1.Text & vbNewLine & "Kontroly RS " & Letopocet & " - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the whole local Majetek table with the external one, copying nine named columns per
    ''' row with no year filter.
    ''' </summary>
    Private Sub NahrajMajetek()
        ' Majetek
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        Dim JmenoTabulky As String

        TextBox1.Text = TextBox1.Text & vbNewLine & "Majetek - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection

        ' The same name serves for the SQL texts and for the DataSet table, so changing it here
        ' changes all of them together.
        JmenoTabulky = "Majetek"

        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' All external rows are read before anything local is deleted, so a failure here leaves
        ' the local table as it was.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' With no WHERE clause every local row is deleted, not just the rows that the external
        ' file also contains.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        ' The empty result gives the DataSet table the local columns and types, so NewRow creates
        ' rows that fit the local file.
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        ' Created after the reassignment on purpose: the builder must see the SELECT adapter to
        ' derive its INSERT.
        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables(JmenoTabulky).NewRow()
            ' Only these nine columns are copied; a local column not listed keeps its default.
            OleDbListRadekLokalni("Nazev") = OleDbListTabulkaExterni.Rows(i)("Nazev")
            OleDbListRadekLokalni("InventarniCislo") = OleDbListTabulkaExterni.Rows(i)("InventarniCislo")
            OleDbListRadekLokalni("Skupina") = OleDbListTabulkaExterni.Rows(i)("Skupina")
            OleDbListRadekLokalni("DatumPorizeni") = OleDbListTabulkaExterni.Rows(i)("DatumPorizeni")
            OleDbListRadekLokalni("Kusu") = OleDbListTabulkaExterni.Rows(i)("Kusu")
            OleDbListRadekLokalni("MernaJednotka") = OleDbListTabulkaExterni.Rows(i)("MernaJednotka")
            OleDbListRadekLokalni("CenaZaJednotku") = OleDbListTabulkaExterni.Rows(i)("CenaZaJednotku")
            OleDbListRadekLokalni("Osoba") = OleDbListTabulkaExterni.Rows(i)("Osoba")
            OleDbListRadekLokalni("Misto") = OleDbListTabulkaExterni.Rows(i)("Misto")

            ' A failed insert is rolled back in the DataSet by RejectChanges and skipped, so the
            ' loop continues with the next item.
            Try
                OleDbListDataSetLokalni.Tables(JmenoTabulky).Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, JmenoTabulky)
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables(JmenoTabulky).RejectChanges()
            End Try
        Next i
        ' Pocitadlo here equals the number of items now in the local table, since the table was
        ' emptied before the loop.
        TextBox1.Text = TextBox1.Text & vbNewLine & "Majetek - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the whole local MimoradneUlovky table with the external one, row by row, with no
    ''' year filter.
    ''' </summary>
    Private Sub NahrajMimoradneUlovky()
        ' Mimořádné úlovky
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        Dim JmenoTabulky As String

        TextBox1.Text = TextBox1.Text & vbNewLine & "Mimořádné úlovky - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection

        JmenoTabulky = "MimoradneUlovky"

        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' Reads the full external table into memory first, so the delete below runs only once the
        ' source was read successfully.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' Runs the unconditional DELETE through Fill, so every existing local row is removed
        ' before any copy is inserted.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        ' Filling after the delete gives an empty table whose schema the new rows take.
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        ' The builder must exist before the first Update, which otherwise has no INSERT command to
        ' run.
        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables(JmenoTabulky).NewRow()
            ' Seven columns are copied; values are passed as objects, so a DBNull in the source
            ' stays DBNull locally.
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")
            OleDbListRadekLokalni("Ryba") = OleDbListTabulkaExterni.Rows(i)("Ryba")
            OleDbListRadekLokalni("Hmotnost") = OleDbListTabulkaExterni.Rows(i)("Hmotnost")
            OleDbListRadekLokalni("Delka") = OleDbListTabulkaExterni.Rows(i)("Delka")
            OleDbListRadekLokalni("Lovec") = OleDbListTabulkaExterni.Rows(i)("Lovec")
            OleDbListRadekLokalni("Revir") = OleDbListTabulkaExterni.Rows(i)("Revir")
            OleDbListRadekLokalni("Datum") = OleDbListTabulkaExterni.Rows(i)("Datum")

            ' Each row is sent in its own Update call; on failure only that row is rejected and
            ' the count is not raised.
            Try
                OleDbListDataSetLokalni.Tables(JmenoTabulky).Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, JmenoTabulky)
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables(JmenoTabulky).RejectChanges()
            End Try
        Next i
        ' Example: 3 source rows, all saved, give "Mimořádné úlovky - načteno 3 záznamů".
        TextBox1.Text = TextBox1.Text & vbNewLine & "Mimořádné úlovky - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the whole local Poznamky table with the external one; each row carries only
    ''' IDClena, Datum and Poznamka.
    ''' </summary>
    Private Sub NahrajPoznamky()
        ' Poznámky
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        Dim JmenoTabulky As String

        TextBox1.Text = TextBox1.Text & vbNewLine & "Poznámky k členům - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection

        JmenoTabulky = "Poznamky"

        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' No filter: every external row is read, whatever its Datum.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' The local table is emptied in full; rows saved only locally are gone after this point.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        ' The reloaded table is empty but has the local schema, which the three assignments below
        ' write into.
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables(JmenoTabulky).NewRow()
            ' Only three columns are copied; any other local column keeps its default.
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")
            OleDbListRadekLokalni("Datum") = OleDbListTabulkaExterni.Rows(i)("Datum")
            OleDbListRadekLokalni("Poznamka") = OleDbListTabulkaExterni.Rows(i)("Poznamka")

            ' After a successful Update the row is accepted, so later Update calls do not resend
            ' it; a failure removes only the current row.
            Try
                OleDbListDataSetLokalni.Tables(JmenoTabulky).Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, JmenoTabulky)
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables(JmenoTabulky).RejectChanges()
            End Try
        Next i
        ' If the external table is empty, the local one stays empty and the message reports 0.
        TextBox1.Text = TextBox1.Text & vbNewLine & "Poznamky k členům - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the local Povolenky rows of year Letopocet with the external rows of that year,
    ''' copying seventeen columns per row.
    ''' </summary>
    Private Sub NahrajPovolenky()
        ' Povolenky
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        TextBox1.Text = TextBox1.Text & vbNewLine & "Povolenky - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection

        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' Only rows of the chosen year are read, e.g. "Rok = 2023"; the doubled space in the text
        ' does not change the query.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok =  " & Letopocet, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' Deletes the local rows of that year only, so rows of other years stay alongside the new
        ' ones.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM Povolenky WHERE Rok = " & Letopocet, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, "Povolenky")

        ' After the delete this SELECT returns no rows for the year, so the loop adds into an
        ' empty table.
        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok =  " & Letopocet, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, "Povolenky")

        ' Its INSERT is derived from this SELECT and is therefore used for every row added in the
        ' loop.
        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables("Povolenky").NewRow()
            ' Each listed column is copied by name from the source row; a name missing on either
            ' side throws outside the Try and stops the load.
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")
            ' Rok is written from Letopocet, matching the year the source query was filtered by.
            OleDbListRadekLokalni("Rok") = Letopocet
            OleDbListRadekLokalni("Drzitel") = OleDbListTabulkaExterni.Rows(i)("Drzitel")
            OleDbListRadekLokalni("Kupon") = OleDbListTabulkaExterni.Rows(i)("Kupon")
            OleDbListRadekLokalni("Legitimace") = OleDbListTabulkaExterni.Rows(i)("Legitimace")
            OleDbListRadekLokalni("Adresa") = OleDbListTabulkaExterni.Rows(i)("Adresa")
            OleDbListRadekLokalni("DatumNarozeni") = OleDbListTabulkaExterni.Rows(i)("DatumNarozeni")
            OleDbListRadekLokalni("Vraceno") = OleDbListTabulkaExterni.Rows(i)("Vraceno")
            OleDbListRadekLokalni("ListekCislo") = OleDbListTabulkaExterni.Rows(i)("ListekCislo")
            OleDbListRadekLokalni("ListekVydal") = OleDbListTabulkaExterni.Rows(i)("ListekVydal")
            OleDbListRadekLokalni("ListekPlatnost") = OleDbListTabulkaExterni.Rows(i)("ListekPlatnost")
            OleDbListRadekLokalni("PovolenkuVydal") = OleDbListTabulkaExterni.Rows(i)("PovolenkuVydal")
            OleDbListRadekLokalni("ZMO") = OleDbListTabulkaExterni.Rows(i)("ZMO")
            OleDbListRadekLokalni("PlatnostOd") = OleDbListTabulkaExterni.Rows(i)("PlatnostOd")
            OleDbListRadekLokalni("PlatnostDo") = OleDbListTabulkaExterni.Rows(i)("PlatnostDo")
            OleDbListRadekLokalni("DatumVydani") = OleDbListTabulkaExterni.Rows(i)("DatumVydani")
            OleDbListRadekLokalni("Host") = OleDbListTabulkaExterni.Rows(i)("Host")

            ' One row per Update: a failing row is removed by RejectChanges and the loop continues
            ' with the next one.
            Try
                OleDbListDataSetLokalni.Tables("Povolenky").Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, "Povolenky")
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables("Povolenky").RejectChanges()
            End Try
        Next i
        ' The message names the year and the count of saved rows, e.g. "Povolenky 2023 - načteno
        ' 40 záznamů".
        TextBox1.Text = TextBox1.Text & vbNewLine & "Povolenky " & Letopocet & " - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the whole local Prestupky table with the external one, copying nine named columns
    ''' per row with no year filter.
    ''' </summary>
    Private Sub NahrajPrestupky()
        ' Přestupky
        Dim i As Long
        Dim CestaProvider As String
        Dim CestaDataSource As String
        Dim AdresaDataExterni As String
        Dim AdresaDataLokalni As String

        Dim JmenoTabulky As String


        TextBox1.Text = TextBox1.Text & vbNewLine & "Přestupky - probíhá načítání ..."
        TextBox1.Refresh()
        Dim OleDbPripojeniListExterni As New OleDbConnection
        Dim OleDbPripojeniListLokalni As New OleDbConnection

        JmenoTabulky = "Prestupky"

        CestaProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaDataSource = "Data Source = " & AdresaExternichDat
        AdresaDataExterni = CestaProvider & CestaDataSource
        AdresaDataLokalni = "Data Source = " & AdresaDatabaze

        OleDbPripojeniListExterni.ConnectionString = AdresaDataExterni
        OleDbPripojeniListLokalni.ConnectionString = CestaProvider & AdresaDataLokalni

        Dim OleDbListTabulkaExterni As DataTable
        Dim OleDbListDataSetLokalni As DataSet
        Dim OleDbListCommandBuilderLokalni As OleDbCommandBuilder
        ' Reads all external rows, before the local delete, so a failed read leaves local data
        ' untouched.
        Dim OleDbListDapterExterni As New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListExterni)
        OleDbListTabulkaExterni = New DataTable
        OleDbListDapterExterni.Fill(OleDbListTabulkaExterni)

        ' The unconditional DELETE removes every local row; it runs through Fill, whose DataSet is
        ' then replaced.
        Dim OleDbListAdapterLokalni As New OleDbDataAdapter("DELETE * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        OleDbListAdapterLokalni = New OleDbDataAdapter("SELECT * FROM " & JmenoTabulky, OleDbPripojeniListLokalni)
        OleDbListDataSetLokalni = New DataSet
        ' The empty reload supplies the schema for NewRow, and this adapter is the one whose
        ' Update saves rows.
        OleDbListAdapterLokalni.Fill(OleDbListDataSetLokalni, JmenoTabulky)

        OleDbListCommandBuilderLokalni = New OleDbCommandBuilder(OleDbListAdapterLokalni)

        Dim OleDbListRadekLokalni As DataRow
        Dim Pocitadlo As Long
        Pocitadlo = 0
        For i = 0 To OleDbListTabulkaExterni.Rows.Count - 1
            OleDbListRadekLokalni = OleDbListDataSetLokalni.Tables(JmenoTabulky).NewRow()
            ' Nine columns are copied as they stand, DBNull values included; other local columns
            ' keep their defaults.
            OleDbListRadekLokalni("IDClena") = OleDbListTabulkaExterni.Rows(i)("IDClena")
            OleDbListRadekLokalni("Osoba") = OleDbListTabulkaExterni.Rows(i)("Osoba")
            OleDbListRadekLokalni("Datum") = OleDbListTabulkaExterni.Rows(i)("Datum")
            OleDbListRadekLokalni("Hodina") = OleDbListTabulkaExterni.Rows(i)("Hodina")
            OleDbListRadekLokalni("Misto") = OleDbListTabulkaExterni.Rows(i)("Misto")
            OleDbListRadekLokalni("Popis") = OleDbListTabulkaExterni.Rows(i)("Popis")
            OleDbListRadekLokalni("SetreniNaMiste") = OleDbListTabulkaExterni.Rows(i)("SetreniNaMiste")
            OleDbListRadekLokalni("DatumProjednani") = OleDbListTabulkaExterni.Rows(i)("DatumProjednani")
            OleDbListRadekLokalni("ReseniPoProjednani") = OleDbListTabulkaExterni.Rows(i)("ReseniPoProjednani")

            ' Rows are saved one at a time, so a single failing row is rejected and skipped
            ' without stopping the rest.
            Try
                OleDbListDataSetLokalni.Tables(JmenoTabulky).Rows.Add(OleDbListRadekLokalni)
                OleDbListAdapterLokalni.Update(OleDbListDataSetLokalni, JmenoTabulky)
                Pocitadlo = Pocitadlo + 1
            Catch ex As Exception
                ' Chyba
                OleDbListDataSetLokalni.Tables(JmenoTabulky).RejectChanges()
            End Try
        Next i
        ' Pocitadlo counts only saved rows, e.g. 6 source rows with 2 failures give "Přestupky -
        ' načteno 4 záznamů".
        TextBox1.Text = TextBox1.Text & vbNewLine & "Přestupky - načteno " & Pocitadlo & " záznamů"
        TextBox1.Refresh()
    End Sub


End Class
