Imports System.Reflection
Imports Prevod_16_17

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The converter's jobs: pick the old database, convert it into Data17.mdb, quit.</summary>
Public Class PrevodTests

    ''' <summary>Form1 with the old database picked through Najdi zdroj and the new one at cil.</summary>
    Private Shared Function OknoSeZdrojem(zdroj As String, cil As String) As Form1
        Dim okno As New Form1()
        okno.Show()
        ' Obsluha is given the path to pick and is held only around the click that opens the
        ' source picker. It is disposed before the target field is overwritten.
        Using obsluha As New Obsluha(zdroj)
            okno.NajdiZdrojToolStripMenuItem.PerformClick()
        End Using
        ' The target lies beside the program's exe; under the test host it is the test's own file.
        GetType(Form1).GetField("AdresaCile", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(okno, cil)
        Return okno
    End Function

    Private Shared Function Preved(zdroj As String, cil As String) As Form1
        Dim okno = OknoSeZdrojem(zdroj, cil)
        ' PerformClick raises Click synchronously, so the whole conversion has run by the time
        ' Preved returns, and callers can read the target database at once.
        okno.PřeveďDataToolStripMenuItem.PerformClick()
        Return okno
    End Function

    <Fact>
    Public Sub NajdiZdroj_UkazeVybranouDatabaziACilVedleProgramu()
        Dim slozka = NovaSlozka()
        Dim zdroj = StaraDatabaze.Vytvor(slozka)
        Dim okno As New Form1()
        okno.Show()
        Using obsluha As New Obsluha(zdroj)
            okno.NajdiZdrojToolStripMenuItem.PerformClick()
        End Using
        ' The label shows the picked path exactly as given. The target is derived apart from the
        ' source, so only its file name Data17.mdb is checked.
        Assert.Equal(zdroj, okno.LabelAdresaZdroje.Text)
        Dim cil = CStr(GetType(Form1).GetField("AdresaCile", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno))
        Assert.EndsWith("Data17.mdb", cil)
        okno.Close()
    End Sub

    <Fact>
    Public Sub PrevedData_PreneseRocniISamostatneTabulky()
        Dim slozka = NovaSlozka()
        Dim cil = NovaData17(slozka)
        Dim okno = Preved(StaraDatabaze.Vytvor(slozka), cil)

        ' Seven years give seven rows. Brigady2017 holds two rows in the old database, but its
        ' second one (ID 2) is refused and logged, as
        ' PrevedData_VadnyRadekJdeDoLoguAOstatniSePrevedou checks.
        Assert.Equal({2014L, 2015L, 2016L, 2017L, 2018L, 2019L, 2020L}, Radky(cil, "SELECT Rok FROM Brigady ORDER BY Rok").Select(Function(r) CLng(r(0))))
        Assert.Equal(2.5, CDbl(Hodnota(cil, "SELECT Hodiny FROM Brigady WHERE Rok = 2019")))
        ' Each year's coupon is '0110', then the two-digit year, then '00001' (2019 gives
        ' '01101900001'), so all seven permit rows match the prefix.
        Assert.Equal(7L, Hodnota(cil, "SELECT COUNT(*) FROM Povolenky WHERE Kupon LIKE '0110%'"))
        Assert.Equal(3L, Hodnota(cil, "SELECT MarenaKS FROM Ulovky WHERE Rok = 2016"))
        Assert.Equal("Dvořák", Hodnota(cil, "SELECT Prijmeni FROM Cleni WHERE Legitimace = 101"))
        ' The old Cleni has no CasPrijmeni column, so a non-null value here comes from the
        ' conversion itself.
        Assert.False(IsDBNull(Hodnota(cil, "SELECT CasPrijmeni FROM Cleni WHERE Legitimace = 101")))
        ' In the old database these columns are named MernáJednotka and Místo, with accents; this
        ' check and the next show they land in MernaJednotka and Misto.
        Assert.Equal("ks", Hodnota(cil, "SELECT MernaJednotka FROM Majetek"))
        Assert.Equal("U jezu", Hodnota(cil, "SELECT Misto FROM Prestupky"))
        ' Pokladni is NULL in every old Platby row, yet the 2014 row arrives as '---'.
        Assert.Equal("---", Hodnota(cil, "SELECT Pokladni FROM Platby WHERE Rok = 2014"))
        Assert.EndsWith("Převod dat dokončen!" & vbCrLf, okno.TextBox1.Text)
        ' After a run Převeď data is disabled while Konec stays enabled.
        Assert.False(okno.PřeveďDataToolStripMenuItem.Enabled)
        Assert.True(okno.KonecToolStripMenuItem.Enabled)
        okno.Close()
    End Sub

    <Fact>
    Public Sub PrevedData_CilovaTabulkaNeboRokSDatyZustaneJakJe()
        Dim slozka = NovaSlozka()
        Dim cil = NovaData17(slozka)
        ' The target gets a 2016 brigade of 9 hours and an office of its own before converting.
        ' The assertions show that a year or code list already holding rows is left alone, while
        ' 2015 is still copied.
        Proved(cil, "INSERT INTO Brigady (IDClena, Rok, Hodiny, FormaPlneni) VALUES (7, 2016, 9, 'práce'); INSERT INTO CiselnikUrady (Urad) VALUES ('Úřad v cíli');")
        Preved(StaraDatabaze.Vytvor(slozka), cil).Close()

        Assert.Equal(9.0, CDbl(Hodnota(cil, "SELECT Hodiny FROM Brigady WHERE Rok = 2016")))
        Assert.Equal(1L, Hodnota(cil, "SELECT COUNT(*) FROM Brigady WHERE Rok = 2016"))
        Assert.Equal(1L, Hodnota(cil, "SELECT COUNT(*) FROM Brigady WHERE Rok = 2015"))
        Assert.Equal({"Úřad v cíli"}, Radky(cil, "SELECT Urad FROM CiselnikUrady").Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub PrevedData_VadnyRadekJdeDoLoguAOstatniSePrevedou()
        Dim slozka = NovaSlozka()
        Dim cil = NovaData17(slozka)
        Dim zdroj = StaraDatabaze.Vytvor(slozka)
        ' Card 101 twice: the new database refuses the second one, the member after it is still copied.
        Proved(zdroj, "INSERT INTO Cleni (Legitimace, Jmeno, Prijmeni) VALUES (101, 'Jana', 'Dvořáková'), (103, 'Petr', 'Malý');")
        Dim okno = Preved(zdroj, cil)

        Assert.Equal(1L, Hodnota(cil, "SELECT COUNT(*) FROM Brigady WHERE Rok = 2017"))
        ' ChybyPrevodu.log is read by a relative path, so from the test process's working
        ' directory. The logged entry is the 2017 brigade with ID 2.
        Assert.Contains("Brigady2017: ID zaznamu: 2", IO.File.ReadAllLines("ChybyPrevodu.log"))
        Assert.Contains("Převod záznamů brigád za rok 2017 dokončen! Převedeno záznamů: 1, chyb (nepřevedené záznamy): 1", okno.TextBox1.Text)
        Assert.Equal("Malý", Hodnota(cil, "SELECT Prijmeni FROM Cleni WHERE Legitimace = 103"))
        Assert.Contains("Převod záznamů karet členů dokončen! Převedeno záznamů: 2, chyb (nepřevedené záznamy): 1", okno.TextBox1.Text)
        okno.Close()
    End Sub

    <Fact>
    Public Sub PrevedData_JednoradkoveTabulkyAUzivatele()
        Dim slozka = NovaSlozka()
        Dim cil = NovaData17(slozka)
        Preved(StaraDatabaze.Vytvor(slozka), cil).Close()

        ' The one-row settings tables are updated in place.
        Assert.Equal({"12|1"}, Radky(cil, "SELECT Zadne2020 || '|' || Parametr1 FROM Nastaveni").Select(Function(r) CStr(r(0))))
        Assert.Equal({"MO Opava, Lipová 1"}, Radky(cil, "SELECT Adresa FROM ZpetnaAdresa").Select(Function(r) CStr(r(0))))
        ' Only DrzitelX and DrzitelY are filled in the old TiskPovolenkyCRS, giving 1200 and 800.
        Assert.Equal({1200L, 800L}, Radky(cil, "SELECT DrzitelX, DrzitelY FROM TiskPovolenkyCRS").Single().Select(Function(v) CLng(v)))
        Assert.Equal({5L, 7L}, Radky(cil, "SELECT PosunX, PosunY FROM TiskNalepkyLegitimaceCRS").Single().Select(Function(v) CLng(v)))
        ' The admin keeps its row and takes the old password and flags; the other users are added.
        Assert.Equal({"admin|1234|1", "pokladni|4321|1"},
                     Radky(cil, "SELECT Uzivatel || '|' || Heslo || '|' || P2 FROM Uzivatele ORDER BY Uzivatel").Select(Function(r) CStr(r(0))))
        ' The admin's description, like its password and flags, is the old row's 'Správce'.
        Assert.Equal("Správce", Hodnota(cil, "SELECT PopisUzivatele FROM Uzivatele WHERE Uzivatel = 'admin'"))
    End Sub

    <Fact>
    Public Sub Konec_UkonciProgram()
        ' Konec ends the program with End, which would also end the test host, so this test runs
        ' the converter as a process of its own.
        Dim program = Prevodnik.Spust()
        Prevodnik.Klikni(program, "Konec")
        Assert.True(program.WaitForExit(15000), "Program po Konec běží dál.")
    End Sub

    <Fact>
    Public Sub PrevedData_NeotevrenyZdrojKonciHlasenim()
        Dim slozka = NovaSlozka()
        Dim zdroj = IO.Path.Combine(slozka, "Data15.mdb")
        ' A plain text file under the old database's name, which cannot be opened as a database.
        IO.File.WriteAllText(zdroj, "zašifrovaná data")
        Dim program = Prevodnik.Spust()
        Prevodnik.Klikni(program, "Najdi zdroj")
        Prevodnik.NapisDoDialogu(zdroj)
        Prevodnik.Klikni(program, "Převeď data")
        ' The converter reports the failure in a message box titled Prevod_16_17. Return dismisses
        ' it, after which the program must end on its own with exit code 0.
        Prevodnik.CekejNaOkno(program, "Prevod_16_17")
        Prevodnik.Stiskni("Return")
        Assert.True(program.WaitForExit(15000), "Program po hlášení běží dál.")
        Assert.Equal(0, program.ExitCode)
    End Sub

End Class
