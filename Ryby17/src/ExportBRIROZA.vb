''' <summary>
''' Copies ExportBRIROZA.mdb to &lt;CisloMO&gt;-&lt;RokExportuBRIROZA&gt;.mdb in the same folder, fills it
''' step by step and adds to KontrolniCislo at each step, so that the Identifikace row can carry the
''' final code.
''' </summary>
Public Class ExportBRIROZA
    ''' <summary>
    ''' Shared failure flag for the export steps: each step resets it to 0 at its start and sets it
    ''' to 1 on failure, and ExportBRIROZA_Shown checks it after every step to decide whether to
    ''' stop and close the form.
    ''' </summary>
    Private Chyby As Integer
    Private Sub ExportClenu()
        Dim i, PocetDeti, PocetDorostencu, PocetDospelych, PocetDuchodcu As Long
        Dim ConnectionString1, ConnectionString2, AdresaDatabazeBRIROZA As String

        Dim Cns As New OleDb.OleDbConnection
        Dim CncxBRIROZA As New OleDb.OleDbConnection
        ConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ConnectionString2 = "Data Source = " & AdresaDatabaze
        ' Drops the last ten characters of AdresaDatabaze (the part the code treats as the source
        ' file name) to keep the folder, then appends CisloMO, a dash and the year; for example,
        ' CisloMO 123 with year Y gives the file 123-Y.mdb in that folder.
        AdresaDatabazeBRIROZA = "Data Source = " & Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA) ' odesitani adresare od souboru
        AdresaDatabazeBRIROZA = AdresaDatabazeBRIROZA & ".mdb" 'doplnění názvu databáze
        Cns.ConnectionString = ConnectionString1 & ConnectionString2
        CncxBRIROZA.ConnectionString = ConnectionString1 & AdresaDatabazeBRIROZA

        ' The membership status and age group columns are per year, so the column names are built
        ' from RokExportuBRIROZA.
        Dim Dat1Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Cleni WHERE StavClenstvi" & CStr(RokExportuBRIROZA) & " = 'Člen' AND ID > 0 ORDER By Legitimace", Cns)
        Dim Dat2Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Clenove", CncxBRIROZA)
        Dim MojeData1 As New DataSet
        Dim MojeData2 As New DataSet
        Dat1Adapter.Fill(MojeData1, "Cleni")
        Dat2Adapter.Fill(MojeData2, "Clenove")
        ' The command builder derives the INSERT/UPDATE commands for Dat2Adapter from its SELECT,
        ' so Dat2Adapter.Update below can write changed rows back to the export file.
        Dim TvurcePrikazu As New OleDb.OleDbCommandBuilder(Dat2Adapter)

        LabelClenu.Text = CStr(MojeData1.Tables.Item("Cleni").Rows.Count)
        LabelClenu.Refresh()

        Chyby = 0
        PocetDeti = 0
        PocetDorostencu = 0
        PocetDospelych = 0
        PocetDuchodcu = 0

        For i = 0 To MojeData1.Tables(0).Rows.Count - 1 Step 1
            ' Only the four listed age groups are counted; a member whose age group column for the
            ' year holds any other value is skipped and adds nothing to the counts or the check
            ' number.
            Select Case MojeData1.Tables.Item("Cleni").Rows(CInt(i)).Item("VekovaSkupina" & CStr(RokExportuBRIROZA))
                Case "Děti"
                    PocetDeti = PocetDeti + 1
                Case "Dorost"
                    PocetDorostencu = PocetDorostencu + 1
                Case "Dospělí"
                    PocetDospelych = PocetDospelych + 1
                Case "Důchodci"
                    PocetDuchodcu = PocetDuchodcu + 1
            End Select
        Next i

        Try ' Přidání informace o počtu členů
            ' The export file's Clenove table must already contain a row, because row 0 is
            ' overwritten rather than a new row added; if it is missing, the exception is caught,
            ' Chyby becomes 1 and the export stops.
            MojeData2.Tables.Item("Clenove").Rows(0).Item("Deti") = PocetDeti
            MojeData2.Tables.Item("Clenove").Rows(0).Item("Dorost") = PocetDorostencu
            MojeData2.Tables.Item("Clenove").Rows(0).Item("Dospeli") = PocetDospelych
            MojeData2.Tables.Item("Clenove").Rows(0).Item("Duchodci") = PocetDuchodcu
            MojeData2.Tables.Item("Clenove").Rows(0).Item("Rok") = RokExportuBRIROZA
            MojeData2.Tables.Item("Clenove").Rows(0).Item("Datum") = Now.Date
            Dat2Adapter.Update(MojeData2, "Clenove") 'aktualizace databáze
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit data o počtu členů MO!")
            Chyby = 1
            Exit Sub
        End Try

        LabelClenu.Text = CStr(MojeData1.Tables.Item("Cleni").Rows.Count - i)
        LabelClenu.Refresh()
        ' Age groups are weighted 5, 3, 1 and 2; for example, 10 children, 4 youth, 50 adults and
        ' 6 pensioners add 50 + 12 + 50 + 12 = 124 to KontrolniCislo.
        KontrolniCislo = KontrolniCislo + 5 * PocetDeti + 3 * PocetDorostencu + PocetDospelych + 2 * PocetDuchodcu
        LabelClenu.Text = "Hotovo!"
        LabelClenu.Refresh()
    End Sub
    Private Sub ExportKontrolRS()
        Dim i As Long
        Dim ConnectionString1, ConnectionString2, AdresaDatabazeBRIROZA As String
        Dim TempRowKontrolyRS As DataRow
        Dim Cns As New OleDb.OleDbConnection
        Dim CncxBRIROZA As New OleDb.OleDbConnection
        ConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ConnectionString2 = "Data Source = " & AdresaDatabaze
        AdresaDatabazeBRIROZA = "Data Source = " & Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA) ' odesitani adresare od souboru
        AdresaDatabazeBRIROZA = AdresaDatabazeBRIROZA & ".mdb" 'doplnění názvu databáze
        Cns.ConnectionString = ConnectionString1 & ConnectionString2
        CncxBRIROZA.ConnectionString = ConnectionString1 & AdresaDatabazeBRIROZA

        ' These source rows are filtered by Letopocet, while members and catches are filtered by
        ' RokExportuBRIROZA.
        Dim Dat1Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE Rok = " & CStr(Letopocet), Cns)
        Dim Dat2Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM KontrolyRS", CncxBRIROZA)
        Dim MojeData1 As New DataSet
        Dim MojeData2 As New DataSet
        Dat1Adapter.Fill(MojeData1, "KontrolyRS")
        Dat2Adapter.Fill(MojeData2, "KontrolyRS")
        Dim TvurcePrikazu As New OleDb.OleDbCommandBuilder(Dat2Adapter)

        LabelKontrolyRS.Text = CStr(MojeData1.Tables.Item("KontrolyRS").Rows.Count)
        LabelKontrolyRS.Refresh()

        Chyby = 0

        For i = 0 To MojeData1.Tables(0).Rows.Count - 1 Step 1
            ' NewRow takes the column layout of the export file's KontrolyRS table, so only the
            ' three columns set below receive values from the source.
            TempRowKontrolyRS = MojeData2.Tables.Item("KontrolyRS").NewRow 'nove prázdné pole

            TempRowKontrolyRS.Item("CisloRS") = Trim(CStr(MojeData1.Tables.Item("KontrolyRS").Rows(CInt(i)).Item("CisloRS")))
            TempRowKontrolyRS.Item("DatumKontroly") = Trim(CStr(MojeData1.Tables.Item("KontrolyRS").Rows(CInt(i)).Item("Datum")))
            TempRowKontrolyRS.Item("RevirKontroly") = Trim(CStr(MojeData1.Tables.Item("KontrolyRS").Rows(CInt(i)).Item("Revir")))
            Try
                MojeData2.Tables.Item("KontrolyRS").Rows.Add(TempRowKontrolyRS) 'pridani do database tabulky KontrolyRS
                ' Update runs after every added row, so rows already written stay in the export
                ' file if a later row fails; the next run deletes and recopies the file anyway.
                Dat2Adapter.Update(MojeData2, "KontrolyRS") 'aktualizace databáze
            Catch ex As Exception
                MsgBox("V záznamech kontrol RS u čísla odznaku : " & MojeData1.Tables.Item("KontrolyRS").Rows(CInt(i)).Item("CisloRS") & " byla nalezena chyba!" & Chr(13) & "Export zrušen! Po opravení chyby jej spusťte znovu!")
                Chyby = 1
                Exit Sub
            End Try

            ' Shows the remaining count during the loop; for example, with 20 source rows the
            ' label shows 20, 19 and so on.
            LabelKontrolyRS.Text = CStr(MojeData1.Tables.Item("KontrolyRS").Rows.Count - i)
            LabelKontrolyRS.Refresh()
        Next i

        ' The count covers every row the export table now holds, so the step fails only when no
        ' inspection row was exported and the template table was also empty.
        If MojeData2.Tables.Item("KontrolyRS").Rows.Count = 0 Then
            Chyby = 1
            MsgBox("Při exportu bylo zjištěno, že nemáte zaevidované záznamy kontrol rybářskou stráží! Je nutné je doplnit a export spustit znovu!")
        End If

        ' Adds the number of inspection rows now in the export table to the check number.
        KontrolniCislo = KontrolniCislo + MojeData2.Tables.Item("KontrolyRS").Rows.Count
        LabelKontrolyRS.Text = "Hotovo!"
        LabelKontrolyRS.Refresh()

        Cns.Close()
        CncxBRIROZA.Close()
    End Sub
    Private Sub ExportUlovku()
        Dim ConnectionString1, ConnectionString2, AdresaDatabazeBRIROZA As String

        Dim Cnx As New OleDb.OleDbConnection
        Dim CncxBRIROZA As New OleDb.OleDbConnection
        ConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ConnectionString2 = "Data Source = " & AdresaDatabaze
        AdresaDatabazeBRIROZA = "Data Source = " & Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA)
        AdresaDatabazeBRIROZA = AdresaDatabazeBRIROZA & ".mdb" 'doplnění názvu databáze
        Cnx.ConnectionString = ConnectionString1 & ConnectionString2
        CncxBRIROZA.ConnectionString = ConnectionString1 & AdresaDatabazeBRIROZA
        Dim Dat1Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & CStr(RokExportuBRIROZA), Cnx)
        Dim Dat2Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Ulovky", CncxBRIROZA)
        Dim MojeData1 As New DataSet
        Dim MojeData2 As New DataSet
        Dat1Adapter.Fill(MojeData1, "Ulovky") 'naplneni Datasetu z Adapteru
        Dat2Adapter.Fill(MojeData2, "Ulovky") 'naplneni Datasetu z Adapteru
        Dim TvurcePrikazu As New OleDb.OleDbCommandBuilder(Dat2Adapter)

        LabelUlovky.Text = CStr(MojeData1.Tables.Item("Ulovky").Rows.Count)
        LabelUlovky.Refresh()

        Chyby = 0

        Dim TempRowUlovky As DataRow ' definuje prazdny radek
        ' Each source catch row produces one summary row holding only the visit count (Dochazky,
        ' with fish 0), followed by one row per fish species for which both the pieces and the
        ' kilograms are positive.
        For Each TempRowUlovkyCnx As DataRow In MojeData1.Tables.Item("Ulovky").Rows 'prochazi vsechny radky
            TempRowUlovky = MojeData2.Tables.Item("Ulovky").NewRow 'nove prázdné pole
            TempRowUlovky.Item("MO_Porizeni") = CisloMO
            TempRowUlovky.Item("Rok") = RokExportuBRIROZA
            TempRowUlovky.Item("Revir") = TempRowUlovkyCnx.Item("Revir")
            TempRowUlovky.Item("Podrevir") = TempRowUlovkyCnx.Item("Podrevir")
            TempRowUlovky.Item("Kupon_Povolenky") = TempRowUlovkyCnx.Item("Kupon") 'Zmena nazvu sloupce
            TempRowUlovky.Item("Ryba") = 0
            TempRowUlovky.Item("Ryba_KS") = 0
            TempRowUlovky.Item("Ryba_KG") = 0
            TempRowUlovky.Item("Dochazky") = TempRowUlovkyCnx.Item("Dochazky")
            Try
                MojeData2.Tables.Item("Ulovky").Rows.Add(TempRowUlovky) 'pridani do database
                Dat2Adapter.Update(MojeData2, "Ulovky") 'aktualizace databáze
            Catch ex As Exception
                MsgBox("V záznamech úlovků u záznamu s číslem kuponu " & TempRowUlovkyCnx.Item("Kupon") & " byla nalezena chyba!" & Chr(13) & "Export zrušen! Po opravení chyby jej spusťte znovu!")
                Chyby = 1
                Exit Sub
            End Try
            For Each TempPrvek As Object In MojeData1.Tables.Item("Ulovky").Columns
                ' Picks the piece-count columns by name, those containing KS or Ks but not Celkem,
                ' so per-species totals are excluded; the last two characters are cut to get the
                ' species prefix.
                If (TempPrvek.ToString.Contains("KS") = True Or TempPrvek.ToString.Contains("Ks") = True) AndAlso TempPrvek.ToString.Contains("Celkem") = False Then
                    Dim Temp As String = TempPrvek.ToString.Substring(0, TempPrvek.ToString.Length - 2)
                    ' For a column named AbcKS the prefix is Abc, so both AbcKS and AbcKG must
                    ' exist in the source table and both must be greater than zero for a species
                    ' row to be written.
                    If TempRowUlovkyCnx.Item(Temp & "KS") > 0 And TempRowUlovkyCnx.Item(Temp & "KG") > 0 Then
                        TempRowUlovky = MojeData2.Tables.Item("Ulovky").NewRow 'nove prázdné pole
                        TempRowUlovky.Item("MO_Porizeni") = CisloMO
                        TempRowUlovky.Item("Rok") = RokExportuBRIROZA
                        TempRowUlovky.Item("Revir") = TempRowUlovkyCnx.Item("Revir")
                        TempRowUlovky.Item("Podrevir") = TempRowUlovkyCnx.Item("Podrevir")
                        TempRowUlovky.Item("Kupon_Povolenky") = TempRowUlovkyCnx.Item("Kupon") 'Zmena nazvu sloupce
                        ' The column prefix must match a member name of NazvyRyb exactly, because
                        ' the stored fish code is that enum value.
                        TempRowUlovky.Item("Ryba") = CType([Enum].Parse(GetType(NazvyRyb), Temp), NazvyRyb)
                        TempRowUlovky.Item("Ryba_KS") = TempRowUlovkyCnx.Item(Temp & "KS")
                        ' Rounds the weight to two decimal places as text, so 2.456 is written as
                        ' 2.46, using the current culture's decimal separator.
                        Dim RybaTemp As String = Format(TempRowUlovkyCnx.Item(Temp & "KG"), "0.00") 'Zmena formátu zápisu
                        TempRowUlovky.Item("Ryba_KG") = RybaTemp 'Zmena formátu zápisu
                        TempRowUlovky.Item("Dochazky") = 0
                        Try
                            MojeData2.Tables.Item("Ulovky").Rows.Add(TempRowUlovky) 'pridani do database
                            Dat2Adapter.Update(MojeData2, "Ulovky") 'aktualizace databáze
                        Catch ex As Exception
                            MsgBox("V záznamech úlovků u záznamu s číslem kuponu " & TempRowUlovkyCnx.Item("Kupon") & " byla nalezena chyba!" & Chr(13) & "Export zrušen! Po opravení chyby jej spusťte znovu!")
                            Chyby = 1
                            Exit Sub
                        End Try
                    End If
                End If
            Next TempPrvek
        Next TempRowUlovkyCnx

        ' As with the inspections, the export fails here only when the Ulovky table in the export
        ' file ended up with no rows at all.
        If MojeData2.Tables.Item("Ulovky").Rows.Count = 0 Then
            Chyby = 1
            MsgBox("Při exportu bylo zjištěno, že nemáte zaevidované záznamy úlovků! Je nutné je doplnit a export spustit znovu!")
        End If
        ' Every row in the export's Ulovky table, summary rows and species rows alike, adds one to
        ' the check number.
        KontrolniCislo = KontrolniCislo + MojeData2.Tables.Item("Ulovky").Rows.Count
        LabelUlovky.Text = "Hotovo!"
        LabelUlovky.Refresh()
        Cnx.Close()
        CncxBRIROZA.Close()
    End Sub
    Private Sub ExportIdentifikace()
        Dim ConnectionString1, AdresaDatabazeBRIROZA As String
        Dim Cnx As New OleDb.OleDbConnection
        ConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        AdresaDatabazeBRIROZA = "Data Source = " & Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA)
        AdresaDatabazeBRIROZA = AdresaDatabazeBRIROZA & ".mdb" 'doplnění názvu databáze
        Cnx.ConnectionString = ConnectionString1 & AdresaDatabazeBRIROZA
        ' The DELETE statement is passed as the adapter's select command, and Fill runs it; this
        ' empties Identifikace so the file ends up with exactly the one row added below.
        Dim Dat1Adapter As New OleDb.OleDbDataAdapter("DELETE * From Identifikace", Cnx)
        Dim MojeData1 As New DataSet
        Dat1Adapter.Fill(MojeData1, "Identifikace") 'naplneni Datasetu z Adapteru smaz
        ' A new adapter with a SELECT is needed so that the command builder can create the INSERT
        ' used by Update.
        Dat1Adapter = New OleDb.OleDbDataAdapter("SELECT * FROM Identifikace", Cnx)
        MojeData1 = New DataSet
        Dat1Adapter.Fill(MojeData1, "Identifikace") 'naplneni Datasetu z Adapteru zapis dat
        Dim TvurcePrikazu As New OleDb.OleDbCommandBuilder(Dat1Adapter)

        ' Adds month times day, plus the four-digit year, plus 1421 to the total of the earlier
        ' steps; for example, month 3 and day 15 give 45 + year + 1421. This must run after all
        ' other steps so Kod holds the final value.
        KontrolniCislo = KontrolniCislo + (Today.Month * Today.Day) + Today.Year + 1421 'Kontrolní číslo identifikace
        Dim NovyRadek As DataRow

        Try
            NovyRadek = MojeData1.Tables.Item("Identifikace").NewRow 'nove prázdné pole
            NovyRadek.Item("CisloMO") = CisloMO
            NovyRadek.Item("RokExportu") = RokExportuBRIROZA
            NovyRadek.Item("DatumExportu") = Today
            NovyRadek.Item("Kod") = KontrolniCislo
            MojeData1.Tables.Item("Identifikace").Rows.Add(NovyRadek) 'pridani do database Identifikace
            Dat1Adapter.Update(MojeData1, "Identifikace") 'aktualizace databáze
        Catch ex As Exception
            ' A failure here sets Chyby, so the success message is not shown.
            MsgBox("Nepodařilo se uložit informace do tabulky Identifikace!" & Chr(13) & ex.ToString)
            Chyby = 1
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole export when the form is first shown: it recreates the export file from the
    ''' template, checks the template's layout, runs the four steps in order, stopping at the first
    ''' that sets Chyby, then fills the InfoExport summary from the finished file.
    ''' </summary>
    Private Sub ExportBRIROZA_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Refresh()
        Dim ConnectionString1, ConnectionString2 As String

        Dim Dat2Adapter As OleDb.OleDbDataAdapter
        Dim CncxBRIROZA As OleDb.OleDbConnection
        Dim MojeData2 As DataTable

        Try 'odstraneni predchoziho exportu, pokud existuje
            ' Removes an earlier export file for the same organisation number and year; the empty
            ' Catch lets the export continue when no such file exists.
            Kill(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA) & ".mdb")
        Catch exx As Exception
        End Try


        ' The template ExportBRIROZA.mdb must sit in the same folder as the source database.
        FileCopy(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "ExportBRIROZA.mdb", Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA) & ".mdb")
        ' The check number is accumulated across the four steps, so it is reset before the first
        ' one.
        KontrolniCislo = 0

        Dim Cncx As New OleDb.OleDbConnection
        ConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ConnectionString2 = "Data Source = " & Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA) ' odesitani adresare od souboru
        ConnectionString2 = ConnectionString2 & ".mdb" 'doplnění názvu databáze
        Cncx.ConnectionString = ConnectionString1 & ConnectionString2
        Try
            ' Queries the Dospeli column of Clenove; a template file without that column makes the
            ' query throw, which the code reports as an outdated template before any data is
            ' written.
            Dim Dat3Adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Clenove WHERE Dospeli = 0", Cncx) 'definovani prvniho adapteru
            Dim MojeData3 As New DataTable 'definice tabulky
            Dat3Adapter.Fill(MojeData3) 'naplneni tabulky z Adapteru
        Catch exx As Exception
            LabelUlovky.Text = "CHYBA!"
            MsgBox("Byla zjištena stará verze exportního souboru ExportBRIROZA.mdb - je nutno použít verzi souboru pro aplikaci Ryby17!")
            Close()
            Exit Sub
        End Try

        ' ExportIdentifikace has to come last because it stores the check number after the other
        ' three steps have added to it.
        ExportUlovku()
        If Chyby > 0 Then
            Close()
            Exit Sub
        End If
        ExportClenu()
        If Chyby > 0 Then
            Close()
            Exit Sub
        End If
        ExportKontrolRS()
        If Chyby > 0 Then
            Close()
            Exit Sub
        End If
        ExportIdentifikace()
        If Chyby > 0 Then
            Close()
            Exit Sub
        End If

        MsgBox("Hotovo!" & Chr(13) & "Soubor exportu dat naleznete ve složce aplikace. Odešlete ho na ÚS Ostrava k centrálnímu zpracování!")
        Close()
        ' The summary is filled after this form closes, by reading back the export file rather
        ' than the in-memory counts, so it shows what was actually saved.
        InfoExport.Show()

        CncxBRIROZA = New OleDb.OleDbConnection

        ConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ConnectionString2 = "Data Source = " & Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & CisloMO & "-" & CStr(RokExportuBRIROZA) & ".mdb" ' odesitani adresare od souboru 'přidání názvu databáze
        CncxBRIROZA.ConnectionString = ConnectionString1 & ConnectionString2

        Dat2Adapter = New OleDb.OleDbDataAdapter("SELECT * FROM Clenove", CncxBRIROZA)
        MojeData2 = New DataTable
        Dat2Adapter.Fill(MojeData2)
        ' Adds the four age group counts from the single Clenove row written by ExportClenu.
        InfoExport.LabelCleni.Text = CStr(MojeData2.Rows(0).Item("Deti") + MojeData2.Rows(0).Item("Dorost") + MojeData2.Rows(0).Item("Dospeli") + MojeData2.Rows(0).Item("Duchodci"))
        MojeData2.Clear()
        Dat2Adapter.Dispose()

        InfoExport.LabelCleniRS.Text = "Neexportuje se"
        Dat2Adapter = New OleDb.OleDbDataAdapter("SELECT * FROM KontrolyRS", CncxBRIROZA)
        MojeData2 = New DataTable
        Dat2Adapter.Fill(MojeData2)
        InfoExport.LabelKontrolyRS.Text = CStr(MojeData2.Rows.Count)
        MojeData2.Clear()
        Dat2Adapter.Dispose()

        ' Aggregates the exported catch rows: summary rows add only visits and species rows only
        ' pieces and kilograms, so each sum counts every value once.
        Dat2Adapter = New OleDb.OleDbDataAdapter("SELECT SUM(Ryba_KG) AS Kila, SUM(Ryba_KS) AS Kusy, SUM(Dochazky) AS Dochazky FROM Ulovky", CncxBRIROZA)
        MojeData2 = New DataTable
        Dat2Adapter.Fill(MojeData2)
        ' The format "0" rounds the total kilograms to a whole number for display.
        InfoExport.LabelUlovkyKG.Text = Format(MojeData2.Rows(0).Item("Kila"), "0")
        InfoExport.LabelUlovkyKS.Text = CStr(MojeData2.Rows(0).Item("Kusy"))
        InfoExport.LabelDochazky.Text = CStr(MojeData2.Rows(0).Item("Dochazky"))
        InfoExport.LabelPovolenky.Text = "Neexportuje se"

    End Sub
End Class
