' Copies a set of lookup tables and the stocking-plan table from an external Jet database into the
' application's own database, with one private method of the NahraniDat form per table. Each
' method builds two connection strings from the same Jet 4.0 provider, one on AdresaExternichDat
' and one on AdresaDatabaze. It reads the whole external table into memory, empties the local
' table of the same name, and inserts the external rows one by one through an INSERT that a
' command builder generates. A row that fails to insert is discarded and skipped, so the count
' reported at the end is the number of rows written, not the number read. Progress is appended to
' TextBox1, and the methods share nothing except the two path members and that text box.
Imports System.Data.OleDb
Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the local CiselnikMajetekSkupiny with the external copy. Only the Skupina column is
    ''' transferred. Every other Nahraj method below follows these steps: read the external rows,
    ''' empty locally, read the local schema, then insert them one at a time.
    ''' </summary>
    Private Sub NahrajCiselnikMajetekSkupiny()
        ' The status line is appended rather than assigned, so TextBox1 accumulates a running log
        ' across every method that is called in sequence.
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník skupiny majetku - probíhá načítání ..."
        ' All of the work below runs synchronously on the form's thread, so without this forced
        ' repaint the "loading" line would not appear until the method had finished.
        TextBox1.Refresh()
        Dim ExternePoleCiselnikPracovniSkupinyMajetku As DataTable
        Dim DatovaSadaNahratiCiselnikPracovniSkupinyMajetku As DataSet
        Dim iCiselnikPracovniSkupinyMajetku As Long
        Dim ProviderCiselnikPracovniSkupinyMajetku As String
        Dim ZdrojCiselnikPracovniSkupinyMajetku As String
        Dim ZdrojOCiselnikPracovniSkupinyMajetku As String
        Dim TabulkaCiselnikPracovniSkupinyMajetku As String
        ' Neither connection is ever opened explicitly; Fill and Update open a closed connection
        ' themselves and close it again afterwards.
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaCiselnikPracovniSkupinyMajetku = "CiselnikMajetekSkupiny"
        ' Both connection strings reuse this provider, so AdresaExternichDat and AdresaDatabaze
        ' must both point to database files that Jet 4.0 can open.
        ProviderCiselnikPracovniSkupinyMajetku = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikPracovniSkupinyMajetku = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikPracovniSkupinyMajetku = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikPracovniSkupinyMajetku + ZdrojCiselnikPracovniSkupinyMajetku
        OleSpojeniInterni.ConnectionString = ProviderCiselnikPracovniSkupinyMajetku + ZdrojOCiselnikPracovniSkupinyMajetku
        ' The external database must contain a table with exactly the local table's name;
        ' otherwise Fill throws here, before anything local has been touched.
        Dim OleNactiTabulkyCiselnikPracovniSkupinyMajetku As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikPracovniSkupinyMajetku, OleSpojeniExterni)
        ExternePoleCiselnikPracovniSkupinyMajetku = New DataTable
        ' A standalone DataTable holds the entire external table in memory; every later step reads
        ' from this copy, not from the external file.
        OleNactiTabulkyCiselnikPracovniSkupinyMajetku.Fill(ExternePoleCiselnikPracovniSkupinyMajetku)
        ' The local table is emptied only after the external rows have been read. If any later step
        ' throws outside the Try, the local table is left empty.
        Dim OleVypraniTabulkyCiselnikPracovniSkupinyMajetku As New OleDbDataAdapter("DELETE * FROM " & TabulkaCiselnikPracovniSkupinyMajetku, OleSpojeniInterni)
        DatovaSadaNahratiCiselnikPracovniSkupinyMajetku = New DataSet
        ' Fill runs the DELETE through the adapter's select command. The statement returns no
        ' result set, so this DataSet receives nothing useful and is replaced on the next line;
        ' only the side effect on the local table matters.
        OleVypraniTabulkyCiselnikPracovniSkupinyMajetku.Fill(DatovaSadaNahratiCiselnikPracovniSkupinyMajetku, TabulkaCiselnikPracovniSkupinyMajetku)
        Dim OlePripojeniTabulkyCiselnikPracovniSkupinyMajetku As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikPracovniSkupinyMajetku, OleSpojeniInterni)
        DatovaSadaNahratiCiselnikPracovniSkupinyMajetku = New DataSet
        ' Because this fill happens after the delete, it yields an empty table that carries only
        ' the local column layout, which NewRow uses below.
        OlePripojeniTabulkyCiselnikPracovniSkupinyMajetku.Fill(DatovaSadaNahratiCiselnikPracovniSkupinyMajetku, TabulkaCiselnikPracovniSkupinyMajetku)
        ' The builder is never referenced again, but creating it attaches it to the adapter so
        ' that Update can derive an INSERT from the SELECT. Without it, every Update throws, each
        ' row is caught and rejected, and the count ends at 0.
        Dim OleZapisDoTabulkyCiselnikPracovniSkupinyMajetku As New OleDbCommandBuilder(OlePripojeniTabulkyCiselnikPracovniSkupinyMajetku)
        Dim ZapisDoTabulkyCiselnikPracovniSkupinyMajetku As DataRow
        Dim CiselnikPracovniSkupinyMajetkuPocet As Long
        CiselnikPracovniSkupinyMajetkuPocet = 0
        ' If the external table is empty, the loop body never runs and the count stays 0, yet the
        ' local table has still been emptied.
        For iCiselnikPracovniSkupinyMajetku = 0 To (ExternePoleCiselnikPracovniSkupinyMajetku.Rows.Count) - 1
            ZapisDoTabulkyCiselnikPracovniSkupinyMajetku = DatovaSadaNahratiCiselnikPracovniSkupinyMajetku.Tables(TabulkaCiselnikPracovniSkupinyMajetku).NewRow
            ' The column assignment sits outside the Try, so a column that is missing on either
            ' side, or a value that cannot be converted to the local column type, ends the method
            ' with an exception.
            ZapisDoTabulkyCiselnikPracovniSkupinyMajetku("Skupina") = ExternePoleCiselnikPracovniSkupinyMajetku.Rows(iCiselnikPracovniSkupinyMajetku).Item("Skupina")
            Try
                ' Adding a row and then calling Update at once writes one row per round trip.
                ' After a successful Update the row is accepted, so the next call sends only the
                ' newly added row.
                DatovaSadaNahratiCiselnikPracovniSkupinyMajetku.Tables(TabulkaCiselnikPracovniSkupinyMajetku).Rows.Add(ZapisDoTabulkyCiselnikPracovniSkupinyMajetku)
                OlePripojeniTabulkyCiselnikPracovniSkupinyMajetku.Update(DatovaSadaNahratiCiselnikPracovniSkupinyMajetku, TabulkaCiselnikPracovniSkupinyMajetku)
                ' The counter advances only after Update has returned, so it counts rows that
                ' actually reached the local database.
                CiselnikPracovniSkupinyMajetkuPocet = CiselnikPracovniSkupinyMajetkuPocet + 1
            Catch ex As Exception
                ' RejectChanges removes the row that is still in the Added state. Without it, that
                ' row would be sent again on every later Update, would fail each time, and would
                ' drag all the following rows into the Catch.
                DatovaSadaNahratiCiselnikPracovniSkupinyMajetku.Tables(TabulkaCiselnikPracovniSkupinyMajetku).RejectChanges()
            End Try
        Next
        ' Reports the rows written, not the rows read. For example, with 10 external rows and 2
        ' rejected by the local database, this shows "načteno 8 záznamů".
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník skupiny majetku - načteno " & CiselnikPracovniSkupinyMajetkuPocet & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the local CiselnikMajetekOsoby table with the external one. Only the Osoba column
    ''' is copied into each new row.
    ''' </summary>
    Private Sub NahrajCiselnikMajetekOdpovida()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník odpovídá za majetek - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikMajetekOsoby As DataTable
        Dim DatovaSadaNahratCiselnikMajetekOsoby As DataSet
        Dim iCiselnikMajetekOsoby As Long
        Dim ProviderCiselnikMajetekOsoby As String
        Dim ZdrojCiselnikMajetekOsoby As String
        Dim ZdrojOCiselnikMajetekOsoby As String
        Dim TableCiselnikMajetekOsoby As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TableCiselnikMajetekOsoby = "CiselnikMajetekOsoby"
        ProviderCiselnikMajetekOsoby = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikMajetekOsoby = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikMajetekOsoby = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikMajetekOsoby + ZdrojCiselnikMajetekOsoby
        OleSpojeniInterni.ConnectionString = ProviderCiselnikMajetekOsoby + ZdrojOCiselnikMajetekOsoby
        ' The source is the external connection; the two adapters that follow both use the
        ' internal one.
        Dim OleNahravaniCiselnikMajetekOsoby As New OleDbDataAdapter("SELECT * FROM " & TableCiselnikMajetekOsoby, OleSpojeniExterni)
        ExternePoleCiselnikMajetekOsoby = New DataTable
        OleNahravaniCiselnikMajetekOsoby.Fill(ExternePoleCiselnikMajetekOsoby)
        ' This removes every local row before any insert is attempted, so on return the local
        ' table holds only the rows that were inserted successfully below.
        Dim OleVymazaniCiselnikMajetekOsoby As New OleDbDataAdapter("DELETE * FROM " & TableCiselnikMajetekOsoby, OleSpojeniInterni)
        DatovaSadaNahratCiselnikMajetekOsoby = New DataSet
        OleVymazaniCiselnikMajetekOsoby.Fill(DatovaSadaNahratCiselnikMajetekOsoby, TableCiselnikMajetekOsoby)
        Dim OlePripojeniCiselnikMajetekOsoby As New OleDbDataAdapter("SELECT * FROM " & TableCiselnikMajetekOsoby, OleSpojeniInterni)
        DatovaSadaNahratCiselnikMajetekOsoby = New DataSet
        OlePripojeniCiselnikMajetekOsoby.Fill(DatovaSadaNahratCiselnikMajetekOsoby, TableCiselnikMajetekOsoby)
        ' This unused local variable must stay, because the builder supplies the INSERT that the
        ' Update call below depends on.
        Dim OleZapisDoCiselnikMajetekOsoby As New OleDbCommandBuilder(OlePripojeniCiselnikMajetekOsoby)
        Dim ZapisDoTabulkyCiselnikMajetekOsoby As DataRow
        Dim PocetCiselnikMajetekOsoby As Long
        PocetCiselnikMajetekOsoby = 0
        For iCiselnikMajetekOsoby = 0 To (ExternePoleCiselnikMajetekOsoby.Rows.Count) - 1
            ZapisDoTabulkyCiselnikMajetekOsoby = DatovaSadaNahratCiselnikMajetekOsoby.Tables(TableCiselnikMajetekOsoby).NewRow
            ' Each new row starts with the values NewRow gives it, and only Osoba is overwritten
            ' from the external row at the same index.
            ZapisDoTabulkyCiselnikMajetekOsoby("Osoba") = ExternePoleCiselnikMajetekOsoby.Rows(iCiselnikMajetekOsoby).Item("Osoba")
            Try
                DatovaSadaNahratCiselnikMajetekOsoby.Tables(TableCiselnikMajetekOsoby).Rows.Add(ZapisDoTabulkyCiselnikMajetekOsoby)
                OlePripojeniCiselnikMajetekOsoby.Update(DatovaSadaNahratCiselnikMajetekOsoby, TableCiselnikMajetekOsoby)
                PocetCiselnikMajetekOsoby = PocetCiselnikMajetekOsoby + 1
            Catch ex As Exception
                ' Removing the failed row here keeps one rejected person entry from blocking the
                ' entries that come after it.
                DatovaSadaNahratCiselnikMajetekOsoby.Tables(TableCiselnikMajetekOsoby).RejectChanges()
            End Try
        Next
        ' The count can be lower than the number of external rows, but never higher, because it
        ' rises only on a successful Update.
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník odpovídá za majetek - načteno " & PocetCiselnikMajetekOsoby & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the local CiselnikMajetekMista table with the external copy. Only the Misto column
    ''' is transferred.
    ''' </summary>
    Private Sub NahrajCiselnikmajetekUmisteni()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník umístění majetku - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikMajetekMista As DataTable
        Dim DatovaSadaNahratCiselnikMajetekMista As DataSet
        Dim iCiselnikMajetekMista As Long
        Dim ProviderCiselnikMajetekMista As String
        Dim ZdrojCiselnikMajetekMista As String
        Dim ZdrojOCiselnikMajetekMista As String
        Dim TableCiselnikMajetekMista As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TableCiselnikMajetekMista = "CiselnikMajetekMista"
        ProviderCiselnikMajetekMista = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikMajetekMista = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikMajetekMista = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikMajetekMista + ZdrojCiselnikMajetekMista
        OleSpojeniInterni.ConnectionString = ProviderCiselnikMajetekMista + ZdrojOCiselnikMajetekMista
        ' The whole external location list is read before the local delete, so a failure to reach
        ' the external file leaves the local table untouched.
        Dim OleNahravaniCiselnikMajetekMista As New OleDbDataAdapter("SELECT * FROM " & TableCiselnikMajetekMista, OleSpojeniExterni)
        ExternePoleCiselnikMajetekMista = New DataTable
        OleNahravaniCiselnikMajetekMista.Fill(ExternePoleCiselnikMajetekMista)
        Dim OleVymazaniCiselnikMajetekMista As New OleDbDataAdapter("DELETE * FROM " & TableCiselnikMajetekMista, OleSpojeniInterni)
        DatovaSadaNahratCiselnikMajetekMista = New DataSet
        OleVymazaniCiselnikMajetekMista.Fill(DatovaSadaNahratCiselnikMajetekMista, TableCiselnikMajetekMista)
        Dim OlePripojeniCiselnikMajetekMista As New OleDbDataAdapter("SELECT * FROM " & TableCiselnikMajetekMista, OleSpojeniInterni)
        DatovaSadaNahratCiselnikMajetekMista = New DataSet
        OlePripojeniCiselnikMajetekMista.Fill(DatovaSadaNahratCiselnikMajetekMista, TableCiselnikMajetekMista)
        ' As in the other methods, this builder has to exist for Update to have an INSERT to run.
        Dim OleZapisDoCiselnikMajetekMista As New OleDbCommandBuilder(OlePripojeniCiselnikMajetekMista)
        Dim ZapisDoTabulkyCiselnikMajetekMista As DataRow
        Dim PocetCiselnikMajetekMista As Long
        PocetCiselnikMajetekMista = 0
        For iCiselnikMajetekMista = 0 To (ExternePoleCiselnikMajetekMista.Rows.Count) - 1
            ZapisDoTabulkyCiselnikMajetekMista = DatovaSadaNahratCiselnikMajetekMista.Tables(TableCiselnikMajetekMista).NewRow
            ' A DBNull in the external Misto passes through unchanged; whether the local database
            ' accepts it is decided when Update runs inside the Try.
            ZapisDoTabulkyCiselnikMajetekMista("Misto") = ExternePoleCiselnikMajetekMista.Rows(iCiselnikMajetekMista).Item("Misto")
            Try
                DatovaSadaNahratCiselnikMajetekMista.Tables(TableCiselnikMajetekMista).Rows.Add(ZapisDoTabulkyCiselnikMajetekMista)
                OlePripojeniCiselnikMajetekMista.Update(DatovaSadaNahratCiselnikMajetekMista, TableCiselnikMajetekMista)
                PocetCiselnikMajetekMista = PocetCiselnikMajetekMista + 1
            Catch ex As Exception
                ' When an insert fails, for example because the local database rejects the value,
                ' the row is dropped and the loop moves on to the next location.
                DatovaSadaNahratCiselnikMajetekMista.Tables(TableCiselnikMajetekMista).RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník umístění majetku - načteno " & PocetCiselnikMajetekMista & " záznamů"
        TextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the local CiselnikRS table. Six columns are copied per row: CisloRS, JmenoRS,
    ''' Pusobnost, PlatiOd, PlatiDo and Poznamka.
    ''' </summary>
    Private Sub NahrajCiselnikCleniRS()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník členi RS - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikRS As DataTable
        Dim DatovaSadaNahratCiselnikRS As DataSet
        Dim iCiselnikRS As Long
        Dim ProviderCiselnikRS As String
        Dim ZdrojCiselnikRS As String
        Dim ZdrojOCiselnikRS As String
        Dim TabulkaCiselnikRS As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaCiselnikRS = "CiselnikRS"
        ProviderCiselnikRS = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikRS = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikRS = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikRS + ZdrojCiselnikRS
        OleSpojeniInterni.ConnectionString = ProviderCiselnikRS + ZdrojOCiselnikRS
        Dim OleNahraniCiselnikRS As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikRS, OleSpojeniExterni)
        ExternePoleCiselnikRS = New DataTable
        OleNahraniCiselnikRS.Fill(ExternePoleCiselnikRS)
        Dim OleVymazaniCiselnikRS As New OleDbDataAdapter("DELETE * FROM " & TabulkaCiselnikRS, OleSpojeniInterni)
        DatovaSadaNahratCiselnikRS = New DataSet
        OleVymazaniCiselnikRS.Fill(DatovaSadaNahratCiselnikRS, TabulkaCiselnikRS)
        ' This adapter does double duty: its SELECT gives the empty local schema, and the same
        ' adapter later carries the generated INSERT.
        Dim OlePripojeniCiselnikRS As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikRS, OleSpojeniInterni)
        DatovaSadaNahratCiselnikRS = New DataSet
        OlePripojeniCiselnikRS.Fill(DatovaSadaNahratCiselnikRS, TabulkaCiselnikRS)
        Dim OlezapisDoCiselnikRS As New OleDbCommandBuilder(OlePripojeniCiselnikRS)
        Dim ZapisDoTabulkyCiselnikRS As DataRow
        Dim PocetCiselnikRS As Long
        PocetCiselnikRS = 0
        For iCiselnikRS = 0 To (ExternePoleCiselnikRS.Rows.Count) - 1
            ZapisDoTabulkyCiselnikRS = DatovaSadaNahratCiselnikRS.Tables(TabulkaCiselnikRS).NewRow
            ' Values are copied as objects and converted to the local column types on assignment.
            ' All six assignments sit before the Try, so a single unconvertible value stops the
            ' whole import.
            ZapisDoTabulkyCiselnikRS("CisloRS") = ExternePoleCiselnikRS.Rows(iCiselnikRS).Item("CisloRS")
            ZapisDoTabulkyCiselnikRS("JmenoRS") = ExternePoleCiselnikRS.Rows(iCiselnikRS).Item("JmenoRS")
            ZapisDoTabulkyCiselnikRS("Pusobnost") = ExternePoleCiselnikRS.Rows(iCiselnikRS).Item("Pusobnost")
            ' PlatiOd and PlatiDo are copied as they stand; no check is made on the order of the
            ' dates or on their range.
            ZapisDoTabulkyCiselnikRS("PlatiOd") = ExternePoleCiselnikRS.Rows(iCiselnikRS).Item("PlatiOd")
            ZapisDoTabulkyCiselnikRS("PlatiDo") = ExternePoleCiselnikRS.Rows(iCiselnikRS).Item("PlatiDo")
            ZapisDoTabulkyCiselnikRS("Poznamka") = ExternePoleCiselnikRS.Rows(iCiselnikRS).Item("Poznamka")
            Try
                DatovaSadaNahratCiselnikRS.Tables(TabulkaCiselnikRS).Rows.Add(ZapisDoTabulkyCiselnikRS)
                ' Because of the per-row Update, a failure on one row leaves the rows already
                ' written in the local table.
                OlePripojeniCiselnikRS.Update(DatovaSadaNahratCiselnikRS, TabulkaCiselnikRS)
                PocetCiselnikRS = PocetCiselnikRS + 1
            Catch ex As Exception
                ' Only the pending added row is undone; rows written by earlier Updates have
                ' already been accepted and are not affected.
                DatovaSadaNahratCiselnikRS.Tables(TabulkaCiselnikRS).RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník členi RS - načteno " & PocetCiselnikRS & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the local CiselnikPlatby table, copying TextPopis, Castka, Pohyb and PlatnostRok
    ''' for each external row.
    ''' </summary>
    Private Sub NahrajCiselnikPlatby()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník plateb - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikPlatby As DataTable
        Dim DatovaSadaNahratCiselnikPlatby As DataSet
        Dim iCiselnikPlatby As Long
        Dim ProviderCiselnikPlatby As String
        Dim ZdrojCiselnikPlatby As String
        Dim ZdrojOCiselnikPlatby As String
        Dim TabulkaCiselnikPlatby As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaCiselnikPlatby = "CiselnikPlatby"
        ProviderCiselnikPlatby = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikPlatby = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikPlatby = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikPlatby + ZdrojCiselnikPlatby
        OleSpojeniInterni.ConnectionString = ProviderCiselnikPlatby + ZdrojOCiselnikPlatby
        ' SELECT * fetches every external column, but only the four assigned below are written
        ' locally.
        Dim OleNahraniCiselnikPlatby As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikPlatby, OleSpojeniExterni)
        ExternePoleCiselnikPlatby = New DataTable
        OleNahraniCiselnikPlatby.Fill(ExternePoleCiselnikPlatby)
        Dim OleVymazaniCiselnikPlatby As New OleDbDataAdapter("DELETE * FROM " & TabulkaCiselnikPlatby, OleSpojeniInterni)
        DatovaSadaNahratCiselnikPlatby = New DataSet
        OleVymazaniCiselnikPlatby.Fill(DatovaSadaNahratCiselnikPlatby, TabulkaCiselnikPlatby)
        Dim OlePripojeniCiselnikPlatby As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikPlatby, OleSpojeniInterni)
        DatovaSadaNahratCiselnikPlatby = New DataSet
        OlePripojeniCiselnikPlatby.Fill(DatovaSadaNahratCiselnikPlatby, TabulkaCiselnikPlatby)
        ' This builder generates the INSERT from the local SELECT, so its parameters follow the
        ' local column list, not the external one.
        Dim OlezapisDoCiselnikPlatby As New OleDbCommandBuilder(OlePripojeniCiselnikPlatby)
        Dim ZapisDoTabulkyCiselnikPlatby As DataRow
        Dim PocetCiselnikPlatby As Long
        PocetCiselnikPlatby = 0
        For iCiselnikPlatby = 0 To (ExternePoleCiselnikPlatby.Rows.Count) - 1
            ZapisDoTabulkyCiselnikPlatby = DatovaSadaNahratCiselnikPlatby.Tables(TabulkaCiselnikPlatby).NewRow
            ZapisDoTabulkyCiselnikPlatby("TextPopis") = ExternePoleCiselnikPlatby.Rows(iCiselnikPlatby).Item("TextPopis")
            ' Castka is taken over unchanged, with no rounding or sign handling, so whatever the
            ' external row holds is what is inserted.
            ZapisDoTabulkyCiselnikPlatby("Castka") = ExternePoleCiselnikPlatby.Rows(iCiselnikPlatby).Item("Castka")
            ZapisDoTabulkyCiselnikPlatby("Pohyb") = ExternePoleCiselnikPlatby.Rows(iCiselnikPlatby).Item("Pohyb")
            ' PlatnostRok is copied like the other fields. Rows for every value in it are kept,
            ' with no filter on year.
            ZapisDoTabulkyCiselnikPlatby("PlatnostRok") = ExternePoleCiselnikPlatby.Rows(iCiselnikPlatby).Item("PlatnostRok")
            Try
                DatovaSadaNahratCiselnikPlatby.Tables(TabulkaCiselnikPlatby).Rows.Add(ZapisDoTabulkyCiselnikPlatby)
                OlePripojeniCiselnikPlatby.Update(DatovaSadaNahratCiselnikPlatby, TabulkaCiselnikPlatby)
                PocetCiselnikPlatby = PocetCiselnikPlatby + 1
            Catch ex As Exception
                ' A rejected payment row is left out of both the local table and the count.
                DatovaSadaNahratCiselnikPlatby.Tables(TabulkaCiselnikPlatby).RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník plateb - načteno " & PocetCiselnikPlatby & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the local CiselnikReviru table, copying Cislo, Nazev, Hospodar, PodrevirCislo and
    ''' PodrevirNazev for each row.
    ''' </summary>
    Private Sub NahrajCiselnikReviry()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník revírů - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikReviru As DataTable
        Dim DatovaSadaNahratCiselnikReviru As DataSet
        Dim iCiselnikReviru As Long
        Dim ProviderCiselnikReviru As String
        Dim ZdrojCiselnikReviru As String
        Dim ZdrojOCiselnikReviru As String
        Dim TabulkaCiselnikReviru As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaCiselnikReviru = "CiselnikReviru"
        ProviderCiselnikReviru = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikReviru = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikReviru = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikReviru + ZdrojCiselnikReviru
        OleSpojeniInterni.ConnectionString = ProviderCiselnikReviru + ZdrojOCiselnikReviru
        ' Rows are read with a plain SELECT and no ORDER BY, so the insert order is whatever order
        ' the external database returns.
        Dim OleNahraniCiselnikReviru As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikReviru, OleSpojeniExterni)
        ExternePoleCiselnikReviru = New DataTable
        OleNahraniCiselnikReviru.Fill(ExternePoleCiselnikReviru)
        Dim OleVymazaniCiselnikReviru As New OleDbDataAdapter("DELETE * FROM " & TabulkaCiselnikReviru, OleSpojeniInterni)
        DatovaSadaNahratCiselnikReviru = New DataSet
        OleVymazaniCiselnikReviru.Fill(DatovaSadaNahratCiselnikReviru, TabulkaCiselnikReviru)
        Dim OlePripojeniCiselnikReviru As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikReviru, OleSpojeniInterni)
        DatovaSadaNahratCiselnikReviru = New DataSet
        OlePripojeniCiselnikReviru.Fill(DatovaSadaNahratCiselnikReviru, TabulkaCiselnikReviru)
        Dim OleZapisDoCiselnikReviru As New OleDbCommandBuilder(OlePripojeniCiselnikReviru)
        Dim ZapisDoTabulkyCiselnikReviru As DataRow
        Dim PocetCiselnikReviru As Long
        PocetCiselnikReviru = 0
        For iCiselnikReviru = 0 To (ExternePoleCiselnikReviru.Rows.Count) - 1
            ZapisDoTabulkyCiselnikReviru = DatovaSadaNahratCiselnikReviru.Tables(TabulkaCiselnikReviru).NewRow
            ' Each external row is copied as one local row. A revír that appears more than once
            ' with different podrevír values produces that many local rows, unless the local
            ' database rejects duplicates, in which case the Catch skips them.
            ZapisDoTabulkyCiselnikReviru("Cislo") = ExternePoleCiselnikReviru.Rows(iCiselnikReviru).Item("Cislo")
            ZapisDoTabulkyCiselnikReviru("Nazev") = ExternePoleCiselnikReviru.Rows(iCiselnikReviru).Item("Nazev")
            ZapisDoTabulkyCiselnikReviru("Hospodar") = ExternePoleCiselnikReviru.Rows(iCiselnikReviru).Item("Hospodar")
            ZapisDoTabulkyCiselnikReviru("PodrevirCislo") = ExternePoleCiselnikReviru.Rows(iCiselnikReviru).Item("PodrevirCislo")
            ZapisDoTabulkyCiselnikReviru("PodrevirNazev") = ExternePoleCiselnikReviru.Rows(iCiselnikReviru).Item("PodrevirNazev")
            Try
                DatovaSadaNahratCiselnikReviru.Tables(TabulkaCiselnikReviru).Rows.Add(ZapisDoTabulkyCiselnikReviru)
                ' A failed insert on a duplicate or invalid row is absorbed by the Catch, so the
                ' final message is the only sign that rows were skipped.
                OlePripojeniCiselnikReviru.Update(DatovaSadaNahratCiselnikReviru, TabulkaCiselnikReviru)
                PocetCiselnikReviru = PocetCiselnikReviru + 1
            Catch ex As Exception
                DatovaSadaNahratCiselnikReviru.Tables(TabulkaCiselnikReviru).RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník revírů - načteno " & PocetCiselnikReviru & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the local CiselnikSkupinyClenu table. Only SkupinaClenu is copied.
    ''' </summary>
    Private Sub NahrajCiselnikCleniSkupiny()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník skupiny členů - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikSkupinyClenu As DataTable
        Dim DatovaSadaNahratCiselnikSkupinyClenu As DataSet
        Dim iCiselnikSkupinyClenu As Long
        Dim ProviderCiselnikSkupinyClenu As String
        Dim ZdrojCiselnikSkupinyClenu As String
        Dim ZdrojOCiselnikSkupinyClenu As String
        Dim TabulkaCiselnikSkupinyClenu As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaCiselnikSkupinyClenu = "CiselnikSkupinyClenu"
        ProviderCiselnikSkupinyClenu = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikSkupinyClenu = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikSkupinyClenu = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikSkupinyClenu + ZdrojCiselnikSkupinyClenu
        OleSpojeniInterni.ConnectionString = ProviderCiselnikSkupinyClenu + ZdrojOCiselnikSkupinyClenu
        Dim OleNahraniCiselnikSkupinyClenu As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikSkupinyClenu, OleSpojeniExterni)
        ExternePoleCiselnikSkupinyClenu = New DataTable
        OleNahraniCiselnikSkupinyClenu.Fill(ExternePoleCiselnikSkupinyClenu)
        ' Emptying the local member-group list happens unconditionally, even when the external
        ' table turned out to be empty.
        Dim OleVymazaniCiselnikSkupinyClenu As New OleDbDataAdapter("DELETE * FROM " & TabulkaCiselnikSkupinyClenu, OleSpojeniInterni)
        DatovaSadaNahratCiselnikSkupinyClenu = New DataSet
        OleVymazaniCiselnikSkupinyClenu.Fill(DatovaSadaNahratCiselnikSkupinyClenu, TabulkaCiselnikSkupinyClenu)
        Dim OlePripojeniCiselnikSkupinyClenu As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikSkupinyClenu, OleSpojeniInterni)
        DatovaSadaNahratCiselnikSkupinyClenu = New DataSet
        OlePripojeniCiselnikSkupinyClenu.Fill(DatovaSadaNahratCiselnikSkupinyClenu, TabulkaCiselnikSkupinyClenu)
        Dim OleZapisDoCiselnikSkupinyClenu As New OleDbCommandBuilder(OlePripojeniCiselnikSkupinyClenu)
        Dim ZapisDoTabulkyCiselnikSkupinyClenu As DataRow
        Dim PocetCiselnikSkupinyClenu As Long
        PocetCiselnikSkupinyClenu = 0
        For iCiselnikSkupinyClenu = 0 To (ExternePoleCiselnikSkupinyClenu.Rows.Count) - 1
            ZapisDoTabulkyCiselnikSkupinyClenu = DatovaSadaNahratCiselnikSkupinyClenu.Tables(TabulkaCiselnikSkupinyClenu).NewRow
            ' The single copied column means any other local column in a new row keeps the value
            ' NewRow gives it.
            ZapisDoTabulkyCiselnikSkupinyClenu("SkupinaClenu") = ExternePoleCiselnikSkupinyClenu.Rows(iCiselnikSkupinyClenu).Item("SkupinaClenu")
            Try
                DatovaSadaNahratCiselnikSkupinyClenu.Tables(TabulkaCiselnikSkupinyClenu).Rows.Add(ZapisDoTabulkyCiselnikSkupinyClenu)
                OlePripojeniCiselnikSkupinyClenu.Update(DatovaSadaNahratCiselnikSkupinyClenu, TabulkaCiselnikSkupinyClenu)
                PocetCiselnikSkupinyClenu = PocetCiselnikSkupinyClenu + 1
            Catch ex As Exception
                ' Dropping the failed row keeps the DataSet holding at most the one pending row at
                ' each Update.
                DatovaSadaNahratCiselnikSkupinyClenu.Tables(TabulkaCiselnikSkupinyClenu).RejectChanges()
            End Try
        Next
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník skupiny členů - načteno " & PocetCiselnikSkupinyClenu & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the local CiselnikUrady table, copying only the Urad column.
    ''' </summary>
    Private Sub NahrajCiselnikUrady()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník úřady - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleCiselnikUrady As DataTable
        Dim DatovaSadaNahratCiselnikUrady As DataSet
        Dim iCiselnikUrady As Long
        Dim ProviderCiselnikUrady As String
        Dim ZdrojCiselnikUrady As String
        Dim ZdrojOCiselnikUrady As String
        Dim TabulkaCiselnikUrady As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaCiselnikUrady = "CiselnikUrady"
        ProviderCiselnikUrady = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojCiselnikUrady = "Data Source = " + AdresaExternichDat
        ZdrojOCiselnikUrady = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderCiselnikUrady + ZdrojCiselnikUrady
        OleSpojeniInterni.ConnectionString = ProviderCiselnikUrady + ZdrojOCiselnikUrady
        ' The adapter names differ from the other methods, but the roles are the same.
        ' OleExCiselnikUrady reads the external table, OleVySCiselnikUrady runs the local delete,
        ' and OleNahCiselnikUrady loads the local schema and performs the inserts.
        Dim OleExCiselnikUrady As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikUrady, OleSpojeniExterni)
        ExternePoleCiselnikUrady = New DataTable
        OleExCiselnikUrady.Fill(ExternePoleCiselnikUrady)
        Dim OleVySCiselnikUrady As New OleDbDataAdapter("DELETE * FROM " & TabulkaCiselnikUrady, OleSpojeniInterni)
        DatovaSadaNahratCiselnikUrady = New DataSet
        OleVySCiselnikUrady.Fill(DatovaSadaNahratCiselnikUrady, TabulkaCiselnikUrady)
        Dim OleNahCiselnikUrady As New OleDbDataAdapter("SELECT * FROM " & TabulkaCiselnikUrady, OleSpojeniInterni)
        DatovaSadaNahratCiselnikUrady = New DataSet
        OleNahCiselnikUrady.Fill(DatovaSadaNahratCiselnikUrady, TabulkaCiselnikUrady)
        ' OleZCiselnikUrady is bound to OleNahCiselnikUrady, the adapter whose Update is called in
        ' the loop. Binding it to either of the other adapters would leave that Update without an
        ' INSERT.
        Dim OleZCiselnikUrady As New OleDbCommandBuilder(OleNahCiselnikUrady)
        Dim ZapisDoTabulkyCiselnikUrady As DataRow
        Dim PocetCiselnikUrady As Long
        PocetCiselnikUrady = 0
        For iCiselnikUrady = 0 To (ExternePoleCiselnikUrady.Rows.Count) - 1
            ZapisDoTabulkyCiselnikUrady = DatovaSadaNahratCiselnikUrady.Tables(TabulkaCiselnikUrady).NewRow
            ZapisDoTabulkyCiselnikUrady("Urad") = ExternePoleCiselnikUrady.Rows(iCiselnikUrady).Item("Urad")
            Try
                DatovaSadaNahratCiselnikUrady.Tables(TabulkaCiselnikUrady).Rows.Add(ZapisDoTabulkyCiselnikUrady)
                ' Update goes through the same adapter that produced the local schema, so the
                ' table name passed here must match the one used in its Fill.
                OleNahCiselnikUrady.Update(DatovaSadaNahratCiselnikUrady, TabulkaCiselnikUrady)
                PocetCiselnikUrady = PocetCiselnikUrady + 1
            Catch ex As Exception
                DatovaSadaNahratCiselnikUrady.Tables(TabulkaCiselnikUrady).RejectChanges()
            End Try
        Next
        ' The status text reports how many office entries were written out of the external rows
        ' that were read.
        TextBox1.Text = TextBox1.Text + vbNewLine + "Číselník úrady - načteno " & PocetCiselnikUrady & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Replaces the local ZarybnovaciPlan table, copying Rok, Revir, Podrevir, Ryba, Vek and RybaKS
    ''' for each row; it follows the same read, delete and insert sequence as the lookup tables.
    ''' </summary>
    Private Sub NahrajZarybnovaciPlan()
        TextBox1.Text = TextBox1.Text + vbNewLine + "Zarybňovací plány - probíhá načítání ..."
        TextBox1.Refresh()
        Dim ExternePoleZarybnovaciPlan As DataTable
        Dim DatovaSadaNahratZarybnovaciPlan As DataSet
        Dim iZarybnovaciPlan As Long
        Dim ProviderZarybnovaciPlan As String
        Dim ZdrojZarybnovaciPlan As String
        Dim ZdrojOZarybnovaciPlan As String
        Dim TabulkaZarybnovaciPlan As String
        Dim OleSpojeniExterni As New OleDb.OleDbConnection
        Dim OleSpojeniInterni As New OleDb.OleDbConnection
        TabulkaZarybnovaciPlan = "ZarybnovaciPlan"
        ProviderZarybnovaciPlan = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojZarybnovaciPlan = "Data Source = " + AdresaExternichDat
        ZdrojOZarybnovaciPlan = "Data Source = " + AdresaDatabaze
        OleSpojeniExterni.ConnectionString = ProviderZarybnovaciPlan + ZdrojZarybnovaciPlan
        OleSpojeniInterni.ConnectionString = ProviderZarybnovaciPlan + ZdrojOZarybnovaciPlan
        ' Every year's plan rows come across together, because the SELECT has no WHERE, and the
        ' local delete below likewise removes every year.
        Dim OleNahravaniZarybnovaciPlan As New OleDbDataAdapter("SELECT * FROM " & TabulkaZarybnovaciPlan, OleSpojeniExterni)
        ExternePoleZarybnovaciPlan = New DataTable
        OleNahravaniZarybnovaciPlan.Fill(ExternePoleZarybnovaciPlan)
        Dim OleVymazaniZarybnovaciPlan As New OleDbDataAdapter("DELETE * FROM " & TabulkaZarybnovaciPlan, OleSpojeniInterni)
        DatovaSadaNahratZarybnovaciPlan = New DataSet
        OleVymazaniZarybnovaciPlan.Fill(DatovaSadaNahratZarybnovaciPlan, TabulkaZarybnovaciPlan)
        Dim OlePripojeniZarybnovaciPlan As New OleDbDataAdapter("SELECT * FROM " & TabulkaZarybnovaciPlan, OleSpojeniInterni)
        DatovaSadaNahratZarybnovaciPlan = New DataSet
        OlePripojeniZarybnovaciPlan.Fill(DatovaSadaNahratZarybnovaciPlan, TabulkaZarybnovaciPlan)
        Dim OleZapisDoZarybnovaciPlan As New OleDbCommandBuilder(OlePripojeniZarybnovaciPlan)
        Dim ZapisDoZarybnovaciPlan As DataRow
        Dim PocetZarybněníPlan As Long
        PocetZarybněníPlan = 0
        For iZarybnovaciPlan = 0 To (ExternePoleZarybnovaciPlan.Rows.Count) - 1
            ZapisDoZarybnovaciPlan = DatovaSadaNahratZarybnovaciPlan.Tables(TabulkaZarybnovaciPlan).NewRow
            ' Rok, Revir and Podrevir are copied as plain values, with no lookup against the revír
            ' table imported elsewhere in this form.
            ZapisDoZarybnovaciPlan("Rok") = ExternePoleZarybnovaciPlan.Rows(iZarybnovaciPlan).Item("Rok")
            ZapisDoZarybnovaciPlan("Revir") = ExternePoleZarybnovaciPlan.Rows(iZarybnovaciPlan).Item("Revir")
            ZapisDoZarybnovaciPlan("Podrevir") = ExternePoleZarybnovaciPlan.Rows(iZarybnovaciPlan).Item("Podrevir")
            ZapisDoZarybnovaciPlan("Ryba") = ExternePoleZarybnovaciPlan.Rows(iZarybnovaciPlan).Item("Ryba")
            ZapisDoZarybnovaciPlan("Vek") = ExternePoleZarybnovaciPlan.Rows(iZarybnovaciPlan).Item("Vek")
            ' RybaKS is transferred without validation, so a zero or negative quantity is inserted
            ' as it is, unless the local database refuses it inside the Try.
            ZapisDoZarybnovaciPlan("RybaKS") = ExternePoleZarybnovaciPlan.Rows(iZarybnovaciPlan).Item("RybaKS")
            Try
                DatovaSadaNahratZarybnovaciPlan.Tables(TabulkaZarybnovaciPlan).Rows.Add(ZapisDoZarybnovaciPlan)
                ' Each Update sends only the row just added, because every earlier row was either
                ' accepted by a successful Update or removed by RejectChanges.
                OlePripojeniZarybnovaciPlan.Update(DatovaSadaNahratZarybnovaciPlan, TabulkaZarybnovaciPlan)
                PocetZarybněníPlan = PocetZarybněníPlan + 1
            Catch ex As Exception
                ' After a failed plan row, the DataSet is back to holding only accepted rows, so
                ' the next iteration starts clean.
                DatovaSadaNahratZarybnovaciPlan.Tables(TabulkaZarybnovaciPlan).RejectChanges()
            End Try
        Next
        ' For example, 120 plan rows read with 3 rejected by the local database gives "načteno 117
        ' záznamů".
        TextBox1.Text = TextBox1.Text + vbNewLine + "Zarybňovací plány - načteno " & PocetZarybněníPlan & " záznamů"
        TextBox1.Refresh()
    End Sub
End Class
