Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report window. A caller sets CisloSestavy and the globals of that report, then calls Show or
''' ShowDialog. Each call builds the report anew: its rows go into a table that the Crystal report
''' gets as data, its texts go in as report parameters, and the viewer shows the result.
''' </summary>
Public Class TiskoveSestavy

    ''' <summary>The report in the viewer; closed when the next one replaces it.</summary>
    Private Sestava As ReportDocument

    ''' <summary>
    ''' Builds the report, then shows the window. Show on a window that is already open raises no
    ''' event, and further reports are often started while it is open, so the build is done here.
    ''' </summary>
    Public Shadows Sub Show()
        NactiSestavu()
        MyBase.Show()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Builds the report and shows the window as a dialog. A window left open by Show cannot
    ''' become a dialog, so it is closed and a new window (the new default instance) shows the report.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        If Me.Visible Then
            Me.Close()
            Return My.Forms.TiskoveSestavy.ShowDialog()
        End If
        NactiSestavu()
        Return MyBase.ShowDialog()
    End Function

    Private Sub TiskoveSestavy_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Sestava IsNot Nothing Then Sestava.Close()
    End Sub

    ''' <summary>
    ''' Builds the report of CisloSestavy: its title, its report (the typed one where there is one,
    ''' otherwise the .rpt of that name), its rows and its texts. Most queries come ready from the
    ''' caller; reports opened straight from the menu select the working year (Letopocet) here. A
    ''' query that fails shows the usual message and leaves the report empty.
    ''' </summary>
    Private Sub NactiSestavu()
        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Dim SlozkaDat As String = Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10)
        Dim Nazev As String = ""
        Dim Soubor As String = ""
        Dim NovaSestava As ReportDocument = Nothing
        Dim SQLDotaz As String = ""
        Dim HodnotySQL As New List(Of Object)
        Dim Parametry As New Dictionary(Of String, Object)
        Dim Data As New DataTable

        Select Case CisloSestavy
            Case 101
                Nazev = "Seznam členů"
                Soubor = "CRSeznamClenu"
                SQLDotaz = SQLTiskClenu
                Parametry("NadpisSestavy") = NadpisSestavy
                Parametry("PopisSestavy") = PopisSestavy
            Case 108
                Nazev = "Letos ukončili"
                Soubor = "CRLetosUkoncili"
                SQLDotaz = SQLTiskClenu
                Parametry("RokTisku") = Letopocet
            Case 120
                Nazev = "Nesplněné povinnosti"
                Soubor = "CRNesplnenePovinnosti"
                SQLDotaz = SQLTiskClenu
                Parametry("ParametrNesplneno") = ParametrNesplneno
                Parametry("PopisSestavy") = PopisSestavy
            Case 130, 131, 150, 153, 303
                Select Case CisloSestavy
                    Case 130
                        Nazev = "Štítky A4 63 x 39,5 mm - adresa"
                        Soubor = "CRStitkyAdresa"
                    Case 131
                        Nazev = "Štítky A4 63 x 39,5 mm - legitimace, jméno, rok narození"
                        Soubor = "CRStitkyLegitimace"
                    Case 150
                        Nazev = "Potisk členských průkazů ČRS"
                        Soubor = "CRPrukazCRS"
                    Case 153
                        Nazev = "Potisk členských průkazů MRS"
                        Soubor = "CRPrukazMRS"
                    Case Else
                        Nazev = "Brigádní průkaz"
                        Soubor = "CRBrigadniPrukaz"
                End Select
                SQLDotaz = SQLFiltrPrukazu
                Parametry("PopisFiltruBrigad") = PopisFiltruBrigad
                ' Both callers (FiltrPrukazu, KartyClenu) select the columns of Letopocet.
                Parametry("RokTisku") = Letopocet
                If CisloSestavy = 150 Or CisloSestavy = 153 Then
                    Parametry("ClenMO") = LicenceUzivatel
                    Parametry("CisloMO") = LicenceCisloMO
                End If
            Case 151
                Nazev = "Nálepka členského průkazu"
                Soubor = "CRNalepkaPrukazu"
                SQLDotaz = SQLFiltrPrukazu
            Case 152
                Nazev = "Karta člena"
                Soubor = "CRKartaClena"
                SQLDotaz = SQLFiltrPrukazu
            Case 160
                Nazev = "Být informován"
                Soubor = "CRBytInformovan"
                SQLDotaz = SQLFiltrPrukazu
            Case 170
                ' Members of the working year (members and honorary members) counted by group and
                ' age group.
                Nazev = "Podklady na schůzi"
                Soubor = "CRPodkladyNaSchuzi"
                SQLDotaz = "SELECT StavClenstvi" & Letopocet & " AS StavClenstvi, Skupina" & Letopocet & " AS Skupina, VekovaSkupina" & Letopocet & " AS VekovaSkupina, COUNT(ID) AS PocetClenu " &
                           "FROM Cleni WHERE StavClenstvi" & Letopocet & " = ? OR StavClenstvi" & Letopocet & " = ? " &
                           "GROUP BY StavClenstvi" & Letopocet & ", Skupina" & Letopocet & ", VekovaSkupina" & Letopocet & " " &
                           "ORDER BY StavClenstvi" & Letopocet & ", Skupina" & Letopocet & ", VekovaSkupina" & Letopocet
                HodnotySQL.Add("Člen")
                HodnotySQL.Add("Čestné")
                Parametry("RokTisku") = Letopocet
            Case 301
                Nazev = "Sestava přehledu brigád"
                Soubor = "CRPrehledBrigad"
                SQLDotaz = SQLTiskBrigad
                Parametry("PopisFiltruBrigad") = PopisFiltruBrigad
                Parametry("RokTisku") = RokTisku
            Case 302
                ' Hours worked in the working year, summed per workplace.
                Nazev = "Sumář brigád dle pracovišť"
                Soubor = "CRSumarBrigad"
                SQLDotaz = "SELECT Misto, SUM(Hodiny) AS Hodin, COUNT(ID) AS PocetZaznamu FROM Brigady WHERE Rok = ? AND FormaPlneni = ? GROUP BY Misto ORDER BY Misto"
                HodnotySQL.Add(Letopocet)
                HodnotySQL.Add("práce")
                Parametry("RokTisku") = Letopocet
            Case 304
                Nazev = "Sestava vysokých brigád"
                Soubor = "CRVysokeBrigady"
                SQLDotaz = SQLTiskVysokychBrigad
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
                Parametry("MinBrigad") = MinBrigad
            Case 401, 402
                If CisloSestavy = 401 Then
                    Nazev = "Vydané povolenky"
                    Soubor = "CRVydanePovolenky"
                Else
                    Nazev = "Nevrácené sumáře"
                    Soubor = "CRNevraceneSumare"
                End If
                SQLDotaz = SQLPovolenky
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
            Case 403
                Nazev = "Členi s vydanou povolenkou"
                Soubor = "CRCleniSPovolenkou"
                SQLDotaz = SQLFiltrPrukazu
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
            Case 404
                Nazev = "Kontrola plateb povolenek"
                Soubor = "CRKontrolaPlatebPovolenek"
                SQLDotaz = SQLPovolenky
                Parametry("PopisSestavy") = PopisSestavy
            Case 420, 421
                If CisloSestavy = 420 Then
                    Nazev = "Potisk povolenky ČRS"
                    Soubor = "CRPotiskPovolenkyCRS"
                Else
                    Nazev = "Potisk povolenky MRS"
                    Soubor = "CRPotiskPovolenkyMRS"
                End If
                SQLDotaz = "SELECT * FROM Povolenky WHERE Kupon = ?"
                HodnotySQL.Add(HledanaPovolenka)
            Case 501
                Nazev = "Sumář úlovků"
                NovaSestava = New CRSumarReviru
                SQLDotaz = SQLTiskSumare
                Parametry("NadpisSestavy") = NadpisSestavy
                Parametry("RokTisku") = RokTisku
            Case 502
                Nazev = "Sumář úlovků rozdělený na podrevíry"
                NovaSestava = New CRSumarPodreviru
                SQLDotaz = SQLTiskSumare
                Parametry("NadpisSestavy") = NadpisSestavy
                Parametry("RokTisku") = RokTisku
            Case 503
                Nazev = "Sestava mimořádných úlovků"
                Soubor = "CRMimoradneUlovky"
                SQLDotaz = SQLMimoradneUlovky
                Parametry("PopisSestavy") = PopisSestavy
            Case 504
                ' The catch records of the working year of each member, by name.
                Nazev = "Sestava úlovků členů"
                NovaSestava = New CRUlovkyClenu
                SQLDotaz = "SELECT Ulovky.IDClena AS Legitimace, Cleni.Prijmeni + ' ' + Cleni.Jmeno AS Jmeno, Ulovky.Kupon, Ulovky.Revir, Ulovky.Podrevir, Ulovky.Dochazky, Ulovky.CelkemKS, Ulovky.CelkemKG " &
                           "FROM Ulovky INNER JOIN Cleni ON Ulovky.IDClena = Cleni.Legitimace WHERE Ulovky.Rok = ? " &
                           "ORDER BY Cleni.Prijmeni, Cleni.Jmeno, Ulovky.Kupon, Ulovky.Revir, Ulovky.Podrevir"
                HodnotySQL.Add(Letopocet)
                Parametry("RokTisku") = Letopocet
            Case 550
                Nazev = "Revíry"
                Soubor = "CRReviry"
                SQLDotaz = "SELECT Cislo, Nazev, PodrevirCislo, PodrevirNazev, Hospodar FROM CiselnikReviru ORDER BY Cislo, PodrevirCislo"
            Case 601
                Nazev = "Přehled plateb"
                Soubor = "CRPrehledPlateb"
                SQLDotaz = SQLTiskPlatby
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
            Case 602
                Nazev = "Uzávěrka plateb"
                NovaSestava = New CRUzaverkaPlateb
                SQLDotaz = SQLTiskPlatby
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
            Case 603
                ' The payments of one receipt; receipts are numbered within the working year.
                Nazev = "Platební doklad"
                Soubor = "CRPlatebniDoklad"
                SQLDotaz = "SELECT Doklad, Datum, IDClena, PlatilPrevzal, TextPopis, CastkaPrijem, CastkaVydej, SWITCH(Hotovost = False, 'Hotově', Hotovost = True, 'Převodem') AS ZpusobPlatby, Pokladni " &
                           "FROM Platby WHERE Doklad = ? AND Rok = ? ORDER BY ID"
                HodnotySQL.Add(HledanaPlatba)
                HodnotySQL.Add(Letopocet)
            Case 701
                Nazev = "Sestava členů RS"
                Soubor = "CRClenoveRS"
                SQLDotaz = SQLTiskClenoveRS
                Parametry("PopisSestavy") = PopisSestavy
            Case 702
                Nazev = "Sestava statistiky kontrol RS"
                Soubor = "CRStatistikaKontrolRS"
                SQLDotaz = SQLTiskStatistikyRS
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
            Case 703
                ' How many times the guards inspected each member of the MO in the working year.
                Nazev = "Sestava statistiky kontrol členů MO"
                Soubor = "CRStatistikaKontrolClenu"
                SQLDotaz = "SELECT Cleni.Legitimace, Cleni.Prijmeni + ' ' + Cleni.Jmeno AS Jmeno, COUNT(KontrolyRS.ID) AS PocetKontrol " &
                           "FROM KontrolyRS INNER JOIN Cleni ON KontrolyRS.IDClena = Cleni.Legitimace WHERE KontrolyRS.Rok = ? " &
                           "GROUP BY Cleni.Legitimace, Cleni.Prijmeni, Cleni.Jmeno ORDER BY Cleni.Prijmeni, Cleni.Jmeno"
                HodnotySQL.Add(Letopocet)
                Parametry("RokTisku") = Letopocet
            Case 710
                Nazev = "Přestupek"
                Soubor = "CRPrestupek"
                SQLDotaz = SQLPrestupekTisk
            Case 801, 802, 803
                Select Case CisloSestavy
                    Case 801
                        Nazev = "Inventarizační sestava majetku"
                        Soubor = "CRInventarizaceMajetku"
                    Case 802
                        Nazev = "Úplná sestava majetku"
                        NovaSestava = New CRUplnaSestavaMajetku
                    Case Else
                        Nazev = "Karty majetku"
                        Soubor = "CRKartyMajetku"
                End Select
                SQLDotaz = SQLTiskMajetku
                Parametry("PopisSestavy") = PopisSestavy
            Case 901, 911, 921
                Select Case CisloSestavy
                    Case 901
                        Nazev = "Zarybňovací plán"
                        Soubor = "CRZarybnovaciPlan"
                        SQLDotaz = SQLTiskZP
                    Case 911
                        Nazev = "Nasazení ryb"
                        Soubor = "CRZarybneni"
                        SQLDotaz = SQLTiskZarybneni
                    Case Else
                        Nazev = "Přehled hospodaření"
                        Soubor = "CRPrehledHospodareni"
                        SQLDotaz = SQLTiskHospodareni
                End Select
                Parametry("PopisSestavy") = PopisSestavy
                Parametry("RokTisku") = RokTisku
            Case 1001, 1010
                If CisloSestavy = 1001 Then
                    Nazev = "Přehled udělených vyznamenání"
                    Soubor = "CRVyznamenani"
                Else
                    Nazev = "Přehled uložených kárných opatření"
                    Soubor = "CRKarnaOpatreni"
                End If
                SQLDotaz = SQLTiskHodnoceni
                Parametry("NadpisSestavy") = NadpisSestavy
            Case 2001
                Nazev = "Kniha pošty"
                Soubor = "CRKnihaPosty"
                SQLDotaz = SQLTiskKnihaPosty
                Parametry("NadpisSestavy") = NadpisSestavy
            Case 2011, 2012, 2013, 2014
                Select Case CisloSestavy
                    Case 2011
                        Nazev = "Obálka DL (110 x 220 mm)"
                        Soubor = "CRObalkaDL"
                    Case 2012
                        Nazev = "Obálka C6 (114 x 162 mm)"
                        Soubor = "CRObalkaC6"
                    Case 2013
                        Nazev = "Obálka C5 (162 x 229 mm)"
                        Soubor = "CRObalkaC5"
                    Case Else
                        Nazev = "Papír A4 do obálky DL s průhledným polem"
                        Soubor = "CRAdresaA4DL"
                End Select
                ' The query gives the delivery address (column AdresaDoruceni); the return address
                ' is empty when it is not to be printed.
                SQLDotaz = SQLTiskAdresy
                Parametry("AdresaZpatecni") = AdresaZpatecni
            Case 2050
                Nazev = "Štítky - čárové kódy kuponů povolenek"
                Soubor = "CRCarovyKodKuponu"
                Parametry("NadpisBarCode") = NadpisBarCode
            Case 2060
                Nazev = "Štítky - čárové kódy čísel legitimací"
                Soubor = "CRCarovyKodLegitimaci"
            Case 3000
                Nazev = "Přehled přihlášení"
                Soubor = "CRPrehledPrihlaseni"
                SQLDotaz = "SELECT Uzivatel, Datum, Pripojen FROM Pripojeni ORDER BY Datum DESC"
            Case Else
                Nazev = "Sestava č. " & CisloSestavy
                Soubor = "CR" & CisloSestavy
        End Select

        Try
            If SQLDotaz <> "" Then
                Dim Adapter As New OleDbDataAdapter(SQLDotaz, Spojeni)
                For Each Hodnota In HodnotySQL
                    Adapter.SelectCommand.Parameters.AddWithValue("?", Hodnota)
                Next
                Adapter.Fill(Data)
            End If

            ' What the report needs beyond the rows of its query.
            Select Case CisloSestavy
                Case 150
                    PridejPosuny("TiskPrukazuCRS", Spojeni, Parametry)
                Case 153
                    PridejPosuny("TiskPrukazuMRS", Spojeni, Parametry)
                Case 151
                    PridejPosuny("TiskNalepkyLegitimaceCRS", Spojeni, Parametry)
                    DoplnFoto(Data)
                Case 152, 160
                    DoplnFoto(Data)
                Case 304
                    ' The query sums every member's hours; only members with at least MinBrigad
                    ' hours are listed, and a member without any brigade has 0.
                    For i As Integer = Data.Rows.Count - 1 To 0 Step -1
                        Dim Hodin As Single = If(IsDBNull(Data.Rows(i).Item("Hodin")), 0, CSng(Data.Rows(i).Item("Hodin")))
                        If Hodin < MinBrigad Then Data.Rows.RemoveAt(i)
                    Next
                Case 420
                    PridejPosuny("TiskPovolenkyCRS", Spojeni, Parametry)
                Case 421
                    PridejPosuny("TiskPovolenkyMRS", Spojeni, Parametry)
                Case 501, 502
                    ' "Celkový sumář" is one summed row without the columns of a single catch
                    ' record; the report gets them empty.
                    For Each Sloupec As String In {"ID", "IDClena", "Kupon", "Podrevir", "NazevReviru"}
                        If Not Data.Columns.Contains(Sloupec) Then Data.Columns.Add(Sloupec)
                    Next
                Case 2050
                    ' One label per coupon code from KuponTiskOd to KuponTiskDo, with the barcode
                    ' image CarovyKodPovolenky saved for it (the serial padded to five digits, as
                    ' there).
                    Data.Columns.Add("Kupon", GetType(String))
                    Data.Columns.Add("CarovyKod", GetType(Byte()))
                    For Cislo As Long = KuponTiskOd To KuponTiskDo
                        Dim Kupon As String = DruhKuponu & Format(Cislo, "00000")
                        Data.Rows.Add(Kupon, NactiObrazek(SlozkaDat & "\BarCode\" & Kupon & ".jpg"))
                    Next
                Case 2060
                    ' One label per membership number that CarovyKodPrukazky chose (from index 1;
                    ' a 0 is left when it found none), with its barcode image.
                    Data.Columns.Add("Legitimace", GetType(Long))
                    Data.Columns.Add("CarovyKod", GetType(Byte()))
                    For i As Integer = 1 To UBound(TiskLegitimaceStitky)
                        If TiskLegitimaceStitky(i) > 0 Then
                            Data.Rows.Add(TiskLegitimaceStitky(i), NactiObrazek(SlozkaDat & "\BarCode\" & CStr(TiskLegitimaceStitky(i)) & ".jpg"))
                        End If
                    Next
            End Select
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try

        If NovaSestava Is Nothing Then
            NovaSestava = New ReportDocument
            NovaSestava.Load(Application.StartupPath & "\" & Soubor & ".rpt")
        End If
        NovaSestava.SetDataSource(Data)
        For Each Parametr In Parametry
            NovaSestava.SetParameterValue(Parametr.Key, Parametr.Value)
        Next

        Me.Text = "Tiskové sestavy - " & Nazev
        CrystalReportViewer1.ReportSource = NovaSestava
        If Sestava IsNot Nothing Then Sestava.Close()
        Sestava = NovaSestava
    End Sub

    ''' <summary>
    ''' Hands the print offsets set in Nastavení potisku (the first row of the given table) to the
    ''' report, each as a parameter named after its column.
    ''' </summary>
    Private Sub PridejPosuny(Tabulka As String, Spojeni As OleDbConnection, Parametry As Dictionary(Of String, Object))
        Dim Posuny As New DataTable
        Dim Adapter As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni)
        Adapter.Fill(Posuny)
        For Each Sloupec As DataColumn In Posuny.Columns
            If Sloupec.ColumnName <> "ID" Then Parametry(Sloupec.ColumnName) = Posuny.Rows(0).Item(Sloupec)
        Next
    End Sub

    ''' <summary>
    ''' The query gives the Foto column as NULL. It gets the member's photo, the file that
    ''' KartyClenu shows: Foto\&lt;Legitimace&gt;.jpg beside the database. Without the file it stays
    ''' empty.
    ''' </summary>
    Private Sub DoplnFoto(Data As DataTable)
        Dim Poradi As Integer = Data.Columns("Foto").Ordinal
        Data.Columns.Remove("Foto")
        Data.Columns.Add("Foto", GetType(Byte())).SetOrdinal(Poradi)
        For Each Radek As DataRow In Data.Rows
            ' Legitimace comes through STR() with a leading space for the sticker (151).
            Radek.Item("Foto") = NactiObrazek(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "Foto\" & Trim(CStr(Radek.Item("Legitimace"))) & ".jpg")
        Next
    End Sub

    ''' <summary>
    ''' The bytes of an image file, as a Crystal report takes a picture field, or DBNull when there
    ''' is no such file.
    ''' </summary>
    Private Function NactiObrazek(Soubor As String) As Object
        If System.IO.File.Exists(Soubor) Then Return System.IO.File.ReadAllBytes(Soubor)
        Return DBNull.Value
    End Function

End Class
