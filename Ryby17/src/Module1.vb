''' <summary>
''' Holds the program-wide state in public module fields, which are a single shared copy that forms
''' and the routines below read and write, plus helpers over the Jet database whose path is in
''' AdresaDatabaze. Komprimuj compacts that database into a KompData.mdb in the same folder and then
''' copies the result back over the original. DoplneniDat reads the member whose number is in
''' HledanaLegitimace and fills the yearly totals and the 2014–2018 grid of the KartyClenu form.
''' When no member matches, it falls back to SmazaniDat, which zeroes the same controls. The
''' remaining routines build the ORDER BY of the member cards, reopen KartyClenu, fill the filter
''' lists of fishing grounds and fish, and add Letopocet to a year list.
''' </summary>
Module Module1
    ''' <summary>
    ''' Full path of the .mdb file. Every connection string in this module is built from it, and
    ''' Komprimuj takes the folder of its temporary copy from it, so it must be set before any of
    ''' these routines run.
    ''' </summary>
    Public AdresaDatabaze As String
    Public ParametrSkupina As String
    Public ParametrRazeni As String
    Public PrenosClena As String
    Public PrenosListekVydal As String
    Public PrenosListekCislo As String
    Public PrenosListekPlatnost As String
    Public SQLTiskHodnoceni As String
    Public SQLTiskKnihaPosty As String
    Public SQLTiskZarybneni As String
    Public SQLTiskZP As String
    Public SQLZarybnovaciPlan As String
    Public SQLZarybneni As String
    Public SQLUlovky As String
    Public SQLKontrolyRS As String
    Public SQLPrestupekTisk As String
    Public SQLTiskVysokychBrigad As String
    Public SQLPosta As String
    Public SQLTiskAdresy As String
    Public SQLTiskHospodareni As String
    Public SQLPrestupky As String
    Public SQLKartyClenu As String
    Public SQLMimoradneUlovky As String
    Public SQLMajetek As String
    Public SQLPovolenky As String
    Public SQLBrigady As String
    Public SQLPlatby As String
    Public SQLCiselnikRS As String
    Public PrenosPovolenkaDrzitel As String
    Public PrenosPovolenkaAdresa As String
    Public PrenosPovolenkaListekVydal As String
    Public PrenosPovolenkaListekCislo As String
    Public PrenosPovolenkaListekPlatnost As String
    Public CisloKuponuPovolenky As String
    Public PrenosPovolenkaLegitimace As Long
    Public KontrolniCislo As Long, HledanyClenID As Long, IDClenaUlovky As Long, PoziceKarty As Long, CenaPovolenky As Long, CisLeg As Long, PrenosRevir As Long
    Public PrenosPovolenkaDatumNarozeni As Date, PrenosDatumNarozeni As Date, LicenceDatum As Date
    Public VolbaPrenosuDat As Char, MenuAkce As Char, AkceIdentifikace As Char, KlavesaUlovky As Char, TestCiselniku As Char, JakSifrovat As Char, Spravce As Char, HostPlatba As Char, DenniPlatby As Char, NoveCisloLegitimace As Char
    ''' <summary>
    ''' ParametrySQLCleni has 31 slots, 0 through 30, because a VB array bound includes its upper
    ''' index.
    ''' </summary>
    Public CislovatPovolenky As Int16, BezPovolenky As Int16, RadekMRS As Int16, ParametrySQLCleni(0 To 30) As Int16, KurzorCleni As Int16
    ''' <summary>
    ''' Letopocet is the year that DoplnLetopocet puts into a year list. By the same inclusive
    ''' bounds, DataA holds 15 entries and DataB holds 13.
    ''' </summary>
    Public Letopocet As Integer, RokTisku As Integer, DataA(0 To 14) As Integer, DataB(0 To 12) As Integer, MaxLetopocet As Integer, BrigadniPovinnost As Integer, RokExportuBRIROZA As Integer, CisloSestavy As Integer
    Public TiskLegitimaceStitky(0 To 1) As Long
    Public BrigadyZadne As Integer, BrigadyInvalida As Integer, BrigadyZTP As Integer, BrigadyDuchodce As Integer, BrigadySponzor As Integer, BrigadyFunkcionar As Integer, BrigadyDite As Integer, BrigadyZena As Integer, BrigadyDorost As Integer, BrigadyOsvobozen As Integer
    Public PopisSestavy As String, ParametrNesplneno As String, SQLTiskClenu As String, SQLTiskBrigad As String, SQLTiskMajetku As String, SQLTiskClenoveRS As String, SQLTiskPlatby As String, SQLTiskStatistikyRS As String, SQLTiskSumare As String
    Public CisloChyby As Integer, RokRS As Integer, ZRoku As Integer, VerzeProgramu As Integer, PodverzeProgramu As Integer, Kuponek As String, SQLFiltrUlovky As String, SQLFiltrPrukazu As String, CisloMO As String, PopisFiltruBrigad As String, HledanaPovolenka As String, NadpisSestavy As String, HledanaPlatba As String, PrihlasenyUzivatel As String, LicenceUzivatel As String
    ''' <summary>
    ''' HledanaLegitimace is pasted into every subquery of DoplneniDat, so it must hold the member's
    ''' number before that call. Being a Long, it enters the SQL text as digits with no quotes.
    ''' </summary>
    Public LicenceCislo As Long, LicencePocetClenuMO As Long, LicenceRokPlatnosti As Long, LicenceCisloMO As Long, SQLNactiHosta As String, AdresaDoruceni As String, AdresaZpatecni As String, HledanaSkupina As String, DruhKuponu As String, HledanaLegitimace As Long, PametPovolenkuVydal As String, NadpisBarCode As String
    Public KuponTiskOd As Long, KuponTiskDo As Long
    Public VyhledaniParametru As Boolean, AktivaceParametr1 As Boolean, MinBrigad As Single

    ''' <summary>
    ''' The values run from 0 to 25 without gaps, so a value can index a 26-element array directly.
    ''' </summary>
    Public Enum NazvyRyb
        docházky = 0
        Kapr = 1
        Lin = 2
        Cejn = 3
        Tloust = 4
        Okoun = 5
        Parma = 6
        Ostroretka = 7
        Podoustev = 8
        Stika = 9
        Candat = 10
        Sumec = 11
        Uhor = 12
        PObecny = 13
        PDuhovy = 14
        Lipan = 15
        Siven = 16
        Bolen = 17
        Marena = 18
        Hlavatka = 19
        Amur = 20
        Tolstolobik = 21
        Karas = 22
        Mnik = 23
        Jesen = 24
        Ostatni = 25
    End Enum

    ''' <summary>
    ''' Compacts the database at AdresaDatabaze in two steps: JRO writes a compacted copy to
    ''' KompData.mdb in the same folder, and that copy then replaces the original. Any failure in
    ''' either step is caught and shown as a message box, not thrown to the caller.
    ''' </summary>
    Public Sub Komprimuj()
        Dim AdresaDatabazeShort As String, Pozice As Integer
        Dim objJetEngine As JRO.JetEngine
        Dim ConnectToString As String
        ' TempString starts as the provider prefix shared by both connection strings, and later
        ' becomes the destination string.
        Dim TempString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
        Dim TempString2 = ";Jet OLEDB:Engine Type=5"
        objJetEngine = New JRO.JetEngine
        Pozice = Len(AdresaDatabaze)
        ' Walks back from the last character to the last backslash, or slash (the separator of a
        ' path on Linux). Pozice stops on the separator, so the folder part keeps its trailing one.
        ' For example, "C:\Ryby\Data.mdb" stops at 8 and gives "C:\Ryby\". With no separator the
        ' loop stops at 1 and only the first character is kept. An empty path gives Pozice 0, and
        ' Mid raises an error for a start below 1.
        Do Until Mid(AdresaDatabaze, Pozice, 1) = "\" Or Mid(AdresaDatabaze, Pozice, 1) = "/" Or Pozice = 1
            Pozice = Pozice - 1
        Loop
        AdresaDatabazeShort = Mid(AdresaDatabaze, 1, Pozice)
        ' The source string must be built here, before the next line extends TempString, because
        ' both strings begin with the same prefix.
        ConnectToString = TempString & AdresaDatabaze
        ' For "C:\Ryby\Data.mdb" the destination becomes the prefix, then "C:\Ryby\KompData.mdb",
        ' then ";Jet OLEDB:Engine Type=5". The engine type sets the file format of the compacted
        ' copy.
        TempString = TempString & AdresaDatabazeShort & "KompData.mdb" & TempString2
        ' CompactDatabase only writes to a file that does not exist yet, so a KompData.mdb left
        ' over from an earlier run is removed first.
        If System.IO.File.Exists(AdresaDatabazeShort & "KompData.mdb") Then
            System.IO.File.Delete(AdresaDatabazeShort & "KompData.mdb")
        End If
        Try
            ' The original file is only read here. If compaction throws, the copy below never runs
            ' and the database stays as it was.
            objJetEngine.CompactDatabase(ConnectToString, TempString)
            ' Overwrite is True, so the compacted file replaces the original in place.
            ' KompData.mdb itself stays in the folder until the next run deletes it.
            System.IO.File.Copy(AdresaDatabazeShort & "KompData.mdb", AdresaDatabaze, True)
        Catch ex As Exception
            MsgBox("Databázi se nepodařilo zkomprimovat!" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one member's history in a single query and writes it to KartyClenu. The 2019–2025
    ''' totals go to labels, and the 2014–2018 values go to DataGridViewStaraData. Only Rows(0) is
    ''' read, so if several members share the number, the first row returned wins.
    ''' </summary>
    Public Sub DoplneniDat()
        Dim AdapterZdroj As System.Data.OleDb.OleDbDataAdapter
        Dim DataTableZdroj As System.Data.DataTable
        Dim ConnectToString As String
        Dim SQLString As String
        Dim ConnectOledb As New System.Data.OleDb.OleDbConnection

        ' The connection is never opened here. OleDbDataAdapter.Fill opens a closed connection
        ' itself and closes it again afterwards.
        ConnectToString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ConnectToString = ConnectToString & "Data Source = " & AdresaDatabaze

        ConnectOledb.ConnectionString = ConnectToString

        ' For 2014–2018 the group, age group, membership state, work limit and Znamka come from
        ' per-year columns of Cleni. Every year also gets a subquery: a SUM of Brigady hours, a
        ' Count of unreturned Povolenky, and a SUM of Ulovky kilograms. The same number is matched
        ' against Cleni.Legitimace and against IDClena in the other tables. The 2019–2025 aliases
        ' (PocetHodin, PocetNevraceno, UlovkyKG) differ from the 2014–2018 ones (Brigady,
        ' Povolenky, Ulovky), and the code below relies on those names.
        SQLString = "SELECT Skupina2014, Skupina2015, Skupina2016, Skupina2017, Skupina2018, VekovaSkupina2014, VekovaSkupina2015, VekovaSkupina2016, VekovaSkupina2017, VekovaSkupina2018, StavClenstvi2014, StavClenstvi2015, StavClenstvi2016, StavClenstvi2017, StavClenstvi2018, BrigadniOmezeni2014, BrigadniOmezeni2015, BrigadniOmezeni2016, BrigadniOmezeni2017, BrigadniOmezeni2018, SWITCH(Znamka2014 = True, 'Ano', Znamka2014 = False, 'NE') AS Znamka2014, SWITCH(Znamka2015 = True, 'Ano', Znamka2015 = False, 'NE') AS Znamka2015, SWITCH(Znamka2016 = True, 'Ano', Znamka2016 = False, 'NE') AS Znamka2016, SWITCH(Znamka2017 = True, 'Ano', Znamka2017 = False, 'NE') AS Znamka2017, SWITCH(Znamka2018 = True, 'Ano', Znamka2018 = False, 'NE') AS Znamka2018, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2014 AND IDClena = " & HledanaLegitimace & ") AS Brigady2014, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2015 AND IDClena = " & HledanaLegitimace & ") AS Brigady2015, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2016 AND IDClena = " & HledanaLegitimace & ") AS Brigady2016, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2017 AND IDClena = " & HledanaLegitimace & ") AS Brigady2017, (SELECT SUM(Hodiny) FROM Brigady WHERE  Rok = 2018 AND IDClena = " & HledanaLegitimace & ") AS Brigady2018, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2019 And IDClena = " & HledanaLegitimace & ") AS PocetHodin2019, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2020 AND IDClena = " & HledanaLegitimace & ") AS PocetHodin2020, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2021 AND IDClena = " & HledanaLegitimace & ") AS PocetHodin2021, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2022 AND IDClena = " & HledanaLegitimace & ") AS PocetHodin2022, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2023 AND IDClena = " & HledanaLegitimace & ") AS PocetHodin2023, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2024 AND IDClena = " & HledanaLegitimace & ") AS PocetHodin2024, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2025 AND IDClena = " & HledanaLegitimace & ")  AS PocetHodin2025, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2014 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) AS Povolenky2014, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2015 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) AS Povolenky2015, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2016 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) AS Povolenky2016, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2017 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS Povolenky2017, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2018 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS Povolenky2018, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2019 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2019, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2020 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2020, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2021 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2021, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2022 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2022, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2023 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2023, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2024 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2024, (SELECT Count(ID) FROM Povolenky WHERE Rok = 2025 AND IDClena = " & HledanaLegitimace & " AND Vraceno = False) AS PocetNevraceno2025, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2014 AND IDClena = " & HledanaLegitimace & ") AS Ulovky2014, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2015 AND IDClena = " & HledanaLegitimace & ") AS Ulovky2015, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2016 AND IDClena = " & HledanaLegitimace & ") AS Ulovky2016, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2017 AND IDClena = " & HledanaLegitimace & ") AS Ulovky2017, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2018 AND IDClena = " & HledanaLegitimace & ") AS Ulovky2018, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2019 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2019, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2020 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2020, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2021 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2021, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2022 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2022, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2023 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2023, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2024 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2024, (SELECT SUM(CelkemKG) FROM Ulovky WHERE Rok = 2025 AND IDClena = " & HledanaLegitimace & ") AS UlovkyKG2025 FROM Cleni WHERE Legitimace = " & HledanaLegitimace

        AdapterZdroj = New System.Data.OleDb.OleDbDataAdapter(SQLString, ConnectOledb)
        DataTableZdroj = New DataTable
        AdapterZdroj.Fill(DataTableZdroj)
        ' No Cleni row means the number matched no member. The form is then reset by SmazaniDat,
        ' which keeps values from a previously shown member off the card.
        If DataTableZdroj.Rows.Count = 0 Then
            SmazaniDat()
            Exit Sub
        End If

        ' SUM over no matching rows yields Null, which is shown as zero. Otherwise the "0.00"
        ' pattern uses the current culture's decimal separator, so 12.5 hours shows as "12,50"
        ' under a comma culture, the same form as the literal "0,00".
        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2019")) Then
            KartyClenu.lblBrigady2019.Text = "0,00"
        Else
            KartyClenu.lblBrigady2019.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2019"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2020")) Then
            KartyClenu.lblBrigady2020.Text = "0,00"
        Else
            KartyClenu.lblBrigady2020.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2020"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2021")) Then
            KartyClenu.lblBrigady2021.Text = "0,00"
        Else
            KartyClenu.lblBrigady2021.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2021"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2022")) Then
            KartyClenu.lblBrigady2022.Text = "0,00"
        Else
            KartyClenu.lblBrigady2022.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2022"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2023")) Then
            KartyClenu.lblBrigady2023.Text = "0,00"
        Else
            KartyClenu.lblBrigady2023.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2023"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2024")) Then
            KartyClenu.lblBrigady2024.Text = "0,00"
        Else
            KartyClenu.lblBrigady2024.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2024"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetHodin2025")) Then
            KartyClenu.lblBrigady2025.Text = "0,00"
        Else
            KartyClenu.lblBrigady2025.Text = Format(DataTableZdroj.Rows(0).Item("PocetHodin2025"), "0.00")
        End If

        ' A Count subquery returns a whole number, 0 when nothing matches. It is assigned
        ' unformatted, so two unreturned permits show as "2".
        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2019")) Then
            KartyClenu.lblNevraceneSumare2019.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2019.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2019")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2020")) Then
            KartyClenu.lblNevraceneSumare2020.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2020.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2020")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2021")) Then
            KartyClenu.lblNevraceneSumare2021.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2021.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2021")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2022")) Then
            KartyClenu.lblNevraceneSumare2022.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2022.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2022")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2023")) Then
            KartyClenu.lblNevraceneSumare2023.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2023.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2023")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2024")) Then
            KartyClenu.lblNevraceneSumare2024.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2024.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2024")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("PocetNevraceno2025")) Then
            KartyClenu.lblNevraceneSumare2025.Text = "0,00"
        Else
            KartyClenu.lblNevraceneSumare2025.Text = DataTableZdroj.Rows(0).Item("PocetNevraceno2025")
        End If


        ' Catch weights follow the hours rule: a Null SUM shows zero, and any other value is
        ' formatted to two decimals.
        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2019")) Then
            KartyClenu.lblUlovky2019.Text = "0,00"
        Else
            KartyClenu.lblUlovky2019.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2019"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2020")) Then
            KartyClenu.lblUlovky2020.Text = "0,00"
        Else
            KartyClenu.lblUlovky2020.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2020"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2021")) Then
            KartyClenu.lblUlovky2021.Text = "0,00"
        Else
            KartyClenu.lblUlovky2021.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2021"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2022")) Then
            KartyClenu.lblUlovky2022.Text = "0,00"
        Else
            KartyClenu.lblUlovky2022.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2022"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2023")) Then
            KartyClenu.lblUlovky2023.Text = "0,00"
        Else
            KartyClenu.lblUlovky2023.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2023"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2024")) Then
            KartyClenu.lblUlovky2024.Text = "0,00"
        Else
            KartyClenu.lblUlovky2024.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2024"), "0.00")
        End If

        If IsDBNull(DataTableZdroj.Rows(0).Item("UlovkyKG2025")) Then
            KartyClenu.lblUlovky2025.Text = "0,00"
        Else
            KartyClenu.lblUlovky2025.Text = Format(DataTableZdroj.Rows(0).Item("UlovkyKG2025"), "0.00")
        End If

        ' The grid is emptied first, so its row indexes start at 0 and line up with RokStarý -
        ' 2014.
        KartyClenu.DataGridViewStaraData.Rows.Clear()
        Dim RokStarý As Integer
        If DataTableZdroj.Rows.Count > 0 Then
            ' Builds exactly one row per year. For example, 2016 fills row 2, and cells 0–8 take
            ' the year, the five Cleni columns and the three totals, so the grid needs at least
            ' nine columns.
            For RokStarý = 2014 To 2018 Step 1
                KartyClenu.DataGridViewStaraData.Rows.Add()
                KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(0).Value = RokStarý
                ' The column name is built from the year, so 2016 reads "Skupina2016". Each name
                ' used in this loop must exist in the SELECT above.
                KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(1).Value = DataTableZdroj.Rows(0).Item("Skupina" & RokStarý)
                KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(2).Value = DataTableZdroj.Rows(0).Item("VekovaSkupina" & RokStarý)
                KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(3).Value = DataTableZdroj.Rows(0).Item("StavClenstvi" & RokStarý)
                KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(4).Value = DataTableZdroj.Rows(0).Item("BrigadniOmezeni" & RokStarý)
                ' Znamka arrives as the text 'Ano' or 'NE' from SWITCH. A Null flag matches
                ' neither branch, and SWITCH then returns Null.
                KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(5).Value = DataTableZdroj.Rows(0).Item("Znamka" & RokStarý)
                ' DBNull.ToString gives "", so a year with no Brigady rows gets 0 instead of an
                ' empty cell. Permits and catches use the same check below.
                If DataTableZdroj.Rows(0).Item("Brigady" & RokStarý).ToString = "" Then
                    KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(6).Value = 0
                Else
                    KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(6).Value = DataTableZdroj.Rows(0).Item("Brigady" & RokStarý)
                End If
                If DataTableZdroj.Rows(0).Item("Povolenky" & RokStarý).ToString = "" Then
                    KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(7).Value = 0
                Else
                    KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(7).Value = DataTableZdroj.Rows(0).Item("Povolenky" & RokStarý)
                End If
                If DataTableZdroj.Rows(0).Item("Ulovky" & RokStarý).ToString = "" Then
                    KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(8).Value = 0
                Else
                    KartyClenu.DataGridViewStaraData.Rows(RokStarý - 2014).Cells(8).Value = DataTableZdroj.Rows(0).Item("Ulovky" & RokStarý)
                End If

            Next
        End If


    End Sub

    ''' <summary>
    ''' Puts KartyClenu's yearly labels and old-data grid back to zero. DoplneniDat calls it when
    ''' the searched number has no member.
    ''' </summary>
    Public Sub SmazaniDat()
        KartyClenu.lblBrigady2019.Text = "0.00"
        KartyClenu.lblBrigady2020.Text = "0.00"
        KartyClenu.lblBrigady2021.Text = "0.00"
        KartyClenu.lblBrigady2022.Text = "0.00"
        KartyClenu.lblBrigady2023.Text = "0.00"
        KartyClenu.lblBrigady2024.Text = "0.00"
        KartyClenu.lblBrigady2025.Text = "0.00"
        KartyClenu.lblNevraceneSumare2019.Text = "0"
        KartyClenu.lblNevraceneSumare2020.Text = "0"
        KartyClenu.lblNevraceneSumare2021.Text = "0"
        KartyClenu.lblNevraceneSumare2022.Text = "0"
        KartyClenu.lblNevraceneSumare2023.Text = "0"
        KartyClenu.lblNevraceneSumare2024.Text = "0"
        KartyClenu.lblNevraceneSumare2025.Text = "0"
        KartyClenu.lblUlovky2019.Text = "0.00"
        KartyClenu.lblUlovky2020.Text = "0.00"
        KartyClenu.lblUlovky2021.Text = "0.00"
        KartyClenu.lblUlovky2022.Text = "0.00"
        KartyClenu.lblUlovky2023.Text = "0.00"
        KartyClenu.lblUlovky2024.Text = "0.00"
        KartyClenu.lblUlovky2025.Text = "0.00"
        KartyClenu.DataGridViewStaraData.Rows.Clear()
    End Sub

    ''' <summary>The ORDER BY of the member cards for the sort order chosen in a member filter.</summary>
    Public Function RazeniKaret(Razeni As Integer) As String
        ' The leading space lets the result be appended straight to a SELECT. Razeni 1 sorts by
        ' card number and 2 by birth date then name. Every other value, 0 included, sorts by
        ' surname and first name.
        Select Case Razeni
            Case 1
                Return " ORDER BY Legitimace"
            Case 2
                Return " ORDER BY DatumNarozeni, Prijmeni, Jmeno"
            Case Else
                Return " ORDER BY Prijmeni, Jmeno"
        End Select
    End Function

    ''' <summary>
    ''' Shows KartyClenu over the cards SQLKartyClenu selects. An open card loads its rows only in
    ''' Load, so it is closed first (offering to save its changes) and opened again.
    ''' </summary>
    Public Sub ZobrazKartyClenu()
        If Application.OpenForms.OfType(Of KartyClenu)().Any() Then KartyClenu.Close()
        ZpracovaniDat.Show()
        ' Processes pending window messages, so ZpracovaniDat is drawn before KartyClenu.Show runs
        ' that form's Load on the same thread.
        Application.DoEvents()
        KartyClenu.Show()
    End Sub

    ''' <summary>
    ''' Fills the lists of a filter: the fishing grounds as "number name" and the fish of the catch
    ''' list in their code order.
    ''' </summary>
    Public Sub NactiReviryARyby(ComboBoxRevir As ComboBox, ComboBoxRyba As ComboBox)
        ' Both queries below share this connection without opening it, since each Fill opens and
        ' closes it.
        Dim MyConnection As New OleDb.OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source = " & AdresaDatabaze)

        ' A fishing ground with several sub-grounds has one row for each, hence DISTINCT.
        Dim MyData As New OleDb.OleDbDataAdapter("SELECT DISTINCT Cislo, Nazev FROM CiselnikReviru ORDER BY Cislo", MyConnection)
        Dim MyTable As New DataTable()
        MyData.Fill(MyTable)
        ' Clearing first lets the routine be called again on the same lists without duplicating
        ' items.
        ComboBoxRevir.Items.Clear()
        For Each Radek As DataRow In MyTable.Rows
            ' Each item is the number and name joined by one space, so Cislo 12 gives an item
            ' beginning "12 ".
            ComboBoxRevir.Items.Add(Radek.Item("Cislo") & " " & Radek.Item("Nazev"))
        Next

        ' KodRyby > 0 leaves out any zero code, and the order by KodRyby keeps the list in code
        ' order, not alphabetical.
        Dim MyData2 As New OleDb.OleDbDataAdapter("SELECT Ryba FROM CiselnikRybUlovky WHERE KodRyby > 0 ORDER BY KodRyby", MyConnection)
        Dim MyTable2 As New DataTable()
        MyData2.Fill(MyTable2)
        ComboBoxRyba.Items.Clear()
        For Each Radek As DataRow In MyTable2.Rows
            ComboBoxRyba.Items.Add(Radek.Item("Ryba"))
        Next
    End Sub

    ' A year list of a report filter holds fixed years; a Letopocet that is not among them is
    ' added and selected.
    Public Sub DoplnLetopocet(SeznamRoku As ComboBox)
        ' Once the added year is selected, SelectedIndex is no longer -1, so a second call on the
        ' same list adds no duplicate.
        If SeznamRoku.SelectedIndex = -1 Then
            SeznamRoku.Items.Add(CStr(Letopocet))
            SeznamRoku.Text = Letopocet
        End If
    End Sub
End Module
