Imports Ryby17

''' <summary>
''' The Data and Servis menus: backup and restore, transfer of data groups from another database,
''' the exports for the ČRS Council and ÚS Ostrava, compaction, the licence, the ÚS Ostrava imports
''' and their undo, the control report, the manual, the web, the print offsets, the contact and the
''' forced update.
''' </summary>
Public Class DataTests
    Inherits TestProgramu

    ''' <summary>
    ''' Change stamp that Clen writes into every column whose name starts with Cas; the merge test
    ''' passes other stamps for CasJmeno and CasPrijmeni so that one side's value is newer and wins.
    ''' </summary>
    Private Const Cas As String = "2019-01-01 00:00:00"

#Region "Data the tests start from"

    ''' <summary>A member as the card form writes one: every change stamp and Yes/No field set.</summary>
    Private Shared Sub Clen(soubor As String, legitimace As Long, jmeno As String, prijmeni As String, Optional vekovaSkupina As String = "Dospělí",
                            Optional stav As String = "Člen", Optional casJmeno As String = Cas, Optional casPrijmeni As String = Cas)
        ' The dictionary is keyed by column name, so values set later replace the defaults from
        ' the schema loop; its Keys and Values enumerate in the same order, which keeps the column
        ' list and the parameter array aligned in the INSERT.
        Dim hodnoty As New Dictionary(Of String, Object)
        For Each sloupec In Radky(soubor, "PRAGMA table_info(Cleni)")
            If CStr(sloupec(1)).StartsWith("Cas") Then hodnoty(CStr(sloupec(1))) = Cas
            ' A column declared YESNO gets 0, so every Yes/No field starts as No.
            If CStr(sloupec(2)) = "YESNO" Then hodnoty(CStr(sloupec(1))) = 0
        Next
        ' Set after the loop so that the given stamps replace the default Cas written for every
        ' Cas column.
        hodnoty("CasJmeno") = casJmeno
        hodnoty("CasPrijmeni") = casPrijmeni
        hodnoty("Legitimace") = legitimace
        hodnoty("Jmeno") = jmeno
        hodnoty("Prijmeni") = prijmeni
        hodnoty("DatumNarozeni") = "1980-05-01 00:00:00"
        hodnoty("StavClenstvi2019") = stav
        hodnoty("VekovaSkupina2019") = vekovaSkupina
        ' One "?" per key and the values in the same dictionary order, so each value binds to its
        ' own column.
        Proved(soubor, "INSERT INTO Cleni (" & String.Join(", ", hodnoty.Keys) & ") VALUES (" & String.Join(", ", hodnoty.Keys.Select(Function(k) "?")) & ")", hodnoty.Values.ToArray())
    End Sub

    ''' <summary>A catch record as the catch form writes one: every fish column 0 but those given.</summary>
    Private Shared Sub Ulovek(soubor As String, idClena As Long, kupon As String, ParamArray ryby() As Object)
        ' Every record is for 2019, ground 431001, subground 1, with 5 attendances; the ČRS export
        ' test expects that 5 as the doch of the attendance row.
        Dim hodnoty As New Dictionary(Of String, Object) From {{"Rok", 2019}, {"IDClena", idClena}, {"Kupon", kupon}, {"Revir", 431001}, {"Podrevir", 1}, {"Dochazky", 5}}
        For Each sloupec In Radky(soubor, "PRAGMA table_info(Ulovky)")
            ' Every KS and KG column starts at 0, so only the fish passed in ryby carry counts and
            ' weights.
            If CStr(sloupec(1)).EndsWith("KS") OrElse CStr(sloupec(1)).EndsWith("KG") Then hodnoty(CStr(sloupec(1))) = 0
        Next
        ' ryby is read in pairs, a column name then its value; "KaprKS", 2, "KaprKG", 3.456 sets
        ' those two columns. An odd count makes ryby(i + 1) run past the end and throw.
        For i = 0 To ryby.Length - 1 Step 2
            hodnoty(CStr(ryby(i))) = ryby(i + 1)
        Next
        Proved(soubor, "INSERT INTO Ulovky (" & String.Join(", ", hodnoty.Keys) & ") VALUES (" & String.Join(", ", hodnoty.Keys.Select(Function(k) "?")) & ")", hodnoty.Values.ToArray())
    End Sub

    ''' <summary>The own club's data of 2019 that the exports and the control report read.</summary>
    Private Shared Sub DataMO(soubor As String)
        ' Four members with different age groups and one honorary status; only 101 gets a permit,
        ' a catch and an inspection, and the export and control report counts below are built on
        ' this.
        Clen(soubor, 101, "Jan", "Novák")
        Clen(soubor, 102, "Petr", "Malý", "Děti")
        Clen(soubor, 103, "Karel", "Starý", "Důchodci")
        Clen(soubor, 104, "Josef", "Čestný", stav:="Čestné")
        Proved(soubor, "INSERT INTO Povolenky (IDClena, Rok, Drzitel, Kupon, Legitimace) VALUES (101, 2019, 'Jan Novák', '112345612345', 101)")
        ' Carp 2 pieces 3.456 kg and pike 1 piece 2.0 kg, so the totals are 3 pieces and 5.456 kg;
        ' the ČRS export shows the carp weight as 3.46.
        Ulovek(soubor, 101, "112345612345", "KaprKS", 2, "KaprKG", 3.456, "StikaKS", 1, "StikaKG", 2.0, "CelkemKS", 3, "CelkemKG", 5.456)
        ' Two guards in the codebook; only 555 gets an inspection, so the export carries one guard
        ' row.
        Proved(soubor, "INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (555, 'Strážce Jedna'), (556, 'Strážce Dva')")
        Proved(soubor, "INSERT INTO KontrolyRS (IDClena, Rok, CisloRS, Datum, Revir) VALUES (101, 2019, 555, '2019-06-15 00:00:00', 431001)")
    End Sub

    ''' <summary>A template database that the program ships beside Data17.mdb, made from its .sql.</summary>
    Private Sub Vzor(jmeno As String)
        ' The .sql script is read from the test's output folder and run as SQL into a new .mdb in
        ' Slozka, the folder of Data17.mdb, which is where the exports look for their templates.
        Proved(IO.Path.Combine(Slozka, jmeno & ".mdb"), IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, jmeno & ".sql")))
    End Sub

    ''' <summary>
    ''' A file from ÚS Ostrava for 2019 (the year ends its name): catches of the whole union, one
    ''' row per species caught on a coupon and ground (KodRyby 0 = attendance only), and guard
    ''' inspections written by the clubs.
    ''' </summary>
    Private Function SouborUSOstrava() As String
        Dim soubor = IO.Path.Combine(Slozka, "Ulovky2019.mdb")
        ' Coupon 800000012345 of the union (MO_Porizeni 0) has a carp row, an attendance-only row
        ' and a fish 9 row on 431002; 800000099999 has no permit in the club's data. Rows with
        ' MO_Porizeni 1234 and 2345 are other clubs' permits, one of them on 431002 and one from
        ' 2018. Of the checks, 555 is written by 1234, 556 by club 0 and 999 names a guard that
        ' the tests never put in the codebook.
        Proved(soubor, "CREATE TABLE Ulovky (ID INTEGER PRIMARY KEY AUTOINCREMENT, Rok SMALLINT, Revir INTEGER, Kupon_Povolenky VARCHAR(12), MO_Porizeni INTEGER, KodRyby SMALLINT, Ryba_KS INTEGER, Ryba_KG DOUBLE, Dochazky INTEGER);" &
            "CREATE TABLE KontrolyRS (ID INTEGER PRIMARY KEY AUTOINCREMENT, CisloRS INTEGER, AutorMO INTEGER, DatumKontroly DATETIME, RevirKontroly INTEGER);" &
            "INSERT INTO Ulovky (Rok, Revir, Kupon_Povolenky, MO_Porizeni, KodRyby, Ryba_KS, Ryba_KG, Dochazky) VALUES " &
            "(2019, 431001, '800000012345', 0, 1, 2, 3.5, 3), (2019, 431001, '800000012345', 0, 0, 0, 0, 2), (2019, 431002, '800000012345', 0, 9, 1, 1.2, 1)," &
            "(2019, 431001, '800000099999', 0, 1, 5, 5.0, 1)," &
            "(2019, 431001, '112345600001', 1234, 1, 1, 2.0, 2), (2019, 431001, '112345600002', 1234, 0, 0, 0, 3), (2019, 431001, '113456700003', 2345, 10, 1, 1.5, 1)," &
            "(2019, 431002, '113456700004', 2345, 1, 1, 1.0, 1), (2018, 431001, '112345600009', 1234, 1, 1, 1.0, 1);" &
            "INSERT INTO KontrolyRS (CisloRS, AutorMO, DatumKontroly, RevirKontroly) VALUES " &
            "(555, 1234, '2019-06-15 00:00:00', 431001), (556, 0, '2019-07-01 00:00:00', 431001), (999, 1234, '2019-07-02 00:00:00', 431001)")
        ' The file stays in Slozka, so the folder-count assertions of the tests that call this
        ' must allow for it.
        Return soubor
    End Function

    ''' <summary>Lets the message loop run until the condition holds (a form shown with Show works on).</summary>
    Private Shared Sub Cekej(podminka As Func(Of Boolean))
        ' The wait is capped at 30 seconds, so a condition that never holds ends the loop instead
        ' of hanging; the method returns without an error and the caller's assertions then report
        ' the failure.
        Dim konec = Date.Now.AddSeconds(30)
        While Not podminka() AndAlso Date.Now < konec
            ' DoEvents lets a form shown with Show handle its messages on this thread; the 20 ms
            ' sleep keeps the loop from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

#End Region

#Region "Steps of several tests"

    ''' <summary>Data › Nahrát/Doplnit vybraná data with the groups ticked, run on the external file.</summary>
    Private Sub PrenesData(polozka As ToolStripMenuItem, externi As String, ParamArray skupiny() As String)
        ' The menu item opens VolbaDat; each named checkbox is looked up through nested
        ' containers, and a missing name throws at (0). Button1 then moves on to NahraniDat, whose
        ' file dialog and two questions get the external file, Yes and No from the Obsluha.
        polozka.PerformClick()
        For Each skupina In skupiny
            CType(Formulare.VolbaDat.Controls.Find(skupina, True)(0), CheckBox).Checked = True
        Next
        Formulare.VolbaDat.Button1.PerformClick()
        Using New Obsluha(externi, "Yes", "No")
            Formulare.NahraniDat.Button1.PerformClick()
        End Using
    End Sub

    ''' <summary>ÚS Ostrava › Import › Úlovky z celosvazových povolenek členů vlastní MO.</summary>
    Private Sub ImportujCelosvazove(soubor As String)
        Using New Obsluha(soubor, "Yes", "No")
            Formulare.Hlavni.ÚlovkyToolStripMenuItem1.PerformClick()
            Formulare.ImportBRIROZAUlovkyCelosvazoveVlastni.Button1.PerformClick()
        End Using
    End Sub

    ''' <summary>ÚS Ostrava › Import › Úlovky na revírech MO z povolenek vydaných jinou MO, for one ground.</summary>
    Private Function ImportujCiziPovolenky(soubor As String, revir As String) As Obsluha
        ' The Obsluha is not in a Using block because it is returned; it is disposed before the
        ' return and the callers read only its collected messages.
        Dim obsluha As New Obsluha(soubor, "No")
        ' The window shows while its Load still asks for the file; the button appears after it.
        Dim cekani As New Timer With {.Interval = 100}
        ' Pri runs the callback when the import window appears, which starts the timer; the timer
        ' then polls every 100 ms on the message loop while the window is up.
        obsluha.Pri("ImportBRIROZAUlovkyReviryCiziPovolenky", Sub(f) cekani.Start())
        AddHandler cekani.Tick, Sub()
                                    Dim okno = Formulare.ImportBRIROZAUlovkyReviryCiziPovolenky
                                    ' Keeps polling while the window is visible and Button2 is
                                    ' still hidden; once the button shows, or the window is no
                                    ' longer visible, the timer stops so that the rest of the
                                    ' handler runs once.
                                    If Not okno.Button2.Visible AndAlso okno.Visible Then Return
                                    cekani.Stop()
                                    okno.TextBox1.Text = revir
                                    okno.Button2.PerformClick()
                                    ' A ground out of range leaves the window open.
                                    If okno.Visible Then okno.Close()
                                End Sub
        Formulare.Hlavni.ÚlovkyNaRevírechMOZPovolenekVydanýchJinouMOToolStripMenuItem.PerformClick()
        ' The timer is released as soon as the menu click returns, so no Tick can reach the window
        ' of a later call.
        cekani.Dispose()
        obsluha.Dispose()
        Return obsluha
    End Function

    ''' <summary>ÚS Ostrava › Import › Kontroly RS.</summary>
    Private Function ImportujKontroly(soubor As String, ParamArray odpovedi() As String) As Obsluha
        ' The file path comes first and the replies after it, in the order the program asks. The
        ' Return inside Using disposes the Obsluha before the caller gets it, so callers only read
        ' its messages.
        Using obsluha As New Obsluha({soubor}.Concat(odpovedi).ToArray())
            Formulare.Hlavni.KontrolyRSToolStripMenuItem.PerformClick()
            Formulare.ImportBRIROZAKontrolyRS.Button1.PerformClick()
            Return obsluha
        End Using
    End Function

    ''' <summary>The report in the report window.</summary>
    Private Shared ReadOnly Property Sestava As Object
        Get
            ' Typed as Object, so the tests reach Parametry and Data by late binding, which only
            ' compiles with Option Strict Off.
            Return Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource
        End Get
    End Property

#End Region

#Region "Backup, restore, compaction, licence"

    <Fact>
    Public Sub Zaloha_KopiiDatabazeZapiseDoZvolenehoSouboru()
        ' Connecting creates the tables and the Obsluha is released at once; the row is written
        ' after it, so the backup must carry it.
        Pripoj().Dispose()
        Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Vzorov')")
        Dim zaloha = IO.Path.Combine(Slozka, "zaloha.mdb")
        Using obsluha As New Obsluha(zaloha)
            Formulare.Hlavni.VytvořitZáložníKopiiDatabázeToolStripMenuItem.PerformClick()
            ' The message puts vbCr between the text and the path, so the assertion matches the
            ' chosen file exactly.
            Assert.StartsWith("Záloha databáze vytvořena na adrese " & vbCr & zaloha, obsluha.Zpravy.Single())
        End Using
        ' A byte-for-byte match shows that the backup is a plain copy of the database file.
        Assert.Equal(IO.File.ReadAllBytes(Databaze), IO.File.ReadAllBytes(zaloha))
    End Sub

    ''' <summary>Loading a backup ends the program with End, so it runs as its own process.</summary>
    <Fact>
    Public Sub NacteniZalohy_PrepiseDatabaziZeZalohyAUkonciProgram()
        Using program As New ProgramVProcesu()
            Dim zaloha = IO.Path.Combine(program.Slozka, "zaloha.mdb")
            ' The backup is a copy of the fresh database plus one office row, so after the load
            ' the database must equal it byte for byte.
            IO.File.Copy(program.Databaze, zaloha)
            Proved(zaloha, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Záloha')")
            Dim hlavni = SpustAPripoj(program)
            ' The item is reached by keystrokes, so a change in the order of the Data menu moves
            ' it.
            VyberZMenu(program, hlavni, Formulare.Hlavni.DataToolStripMenuItem, "Down", "Down", "Return")
            program.CekejNaOkno("P.*datab.*ze")
            program.Napis(zaloha)
            program.Stiskni("Return")
            ' VAROVÁNÍ, POSLEDNÍ VAROVÁNÍ, dokončeno: each box is confirmed and gone before the next.
            For zprava = 1 To 3
                program.Potvrd("Ryby17")
            Next
            ' The program ends itself with End after the last box, so the test waits for the
            ' process to exit before comparing the files.
            Assert.True(program.Proces.WaitForExit(20000))
            Assert.Equal(IO.File.ReadAllBytes(zaloha), IO.File.ReadAllBytes(program.Databaze))
        End Using
    End Sub

    <Fact>
    Public Sub NacteniZalohy_ZrusenaVolbaNeboVarovaniDatabaziNechaji()
        Pripoj().Dispose()
        Dim zaloha = IO.Path.Combine(Slozka, "zaloha.mdb")
        IO.File.Copy(Databaze, zaloha)
        Proved(zaloha, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Záloha')")
        Using obsluha As New Obsluha()
            ' Cancel in the file dialog is pressed through a handler on DialogForm, since the
            ' queued answers cannot press it.
            obsluha.Pri("DialogForm", Sub(f) Obsluha.Vse(f).OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
            Formulare.Hlavni.NačístZáložníKopiiDatabázeToolStripMenuItem.PerformClick()
            Assert.Equal("Načtení databáze zrušeno!", obsluha.Zpravy.Single())
        End Using
        ' Yes to the first warning and No to the last one: two messages and no load.
        Using obsluha As New Obsluha(zaloha, "Yes", "No")
            Formulare.Hlavni.NačístZáložníKopiiDatabázeToolStripMenuItem.PerformClick()
            Assert.Equal(2, obsluha.Zpravy.Count)
            Assert.StartsWith("POSLEDNÍ VAROVÁNÍ", obsluha.Zpravy(1))
        End Using
        ' The backup's office row never reaches the database, so its count stays 0 after both
        ' refusals.
        Assert.Equal(0L, Hodnota(Databaze, "SELECT COUNT(*) FROM CiselnikUrady"))
    End Sub

    <Fact>
    Public Sub Komprimace_ZkomprimujeDatabaziVeJejiSlozce()
        Pripoj().Dispose()
        ' The full club data gives the compaction something to keep, checked by the member count
        ' and the carp weight below.
        DataMO(Databaze)
        ' A compacted copy left by an earlier run.
        IO.File.WriteAllText(IO.Path.Combine(Slozka, "KompData.mdb"), "stará kopie")
        ' One Yes is queued for the question before the work; the two messages are that question
        ' and Hotovo!.
        Using obsluha As New Obsluha("Yes")
            Formulare.Hlavni.KomprimaceDatabázeToolStripMenuItem.PerformClick()
            Assert.Equal("Hotovo!", obsluha.Zpravy.Last())
            Assert.Equal(2, obsluha.Zpravy.Count)
        End Using
        Assert.Equal(4L, Hodnota(Databaze, "SELECT COUNT(*) FROM Cleni"))
        ' The weight is compared to three decimals, so the double survives the compaction.
        Assert.Equal(3.456, CDbl(Hodnota(Databaze, "SELECT KaprKG FROM Ulovky")), 3)
        ' The old KompData.mdb ends up with the same bytes as the database, so the compaction
        ' overwrote the stale copy.
        Assert.Equal(IO.File.ReadAllBytes(Databaze), IO.File.ReadAllBytes(IO.Path.Combine(Slozka, "KompData.mdb")))
    End Sub

    ''' <summary>Loading a licence ends the program with End, so it runs as its own process; the next start checks the file.</summary>
    <Fact>
    Public Sub NacteniLicence_ZkopirujeSouborAUkonciProgramDalsiStartJeDemo()
        Using program As New ProgramVProcesu()
            Dim licence = IO.Path.Combine(program.Slozka, "nova.lic")
            ' The licence text is taken as it is; the test only checks that the program copies the
            ' file byte for byte into Licence.17.
            IO.File.WriteAllText(licence, "12345712300100202001.01.2019ČRS MO Vzorov                               ABCDEFGHIJKLMNO" & vbCrLf)
            Dim hlavni = SpustAPripoj(program)
            ' Seven Downs from the Data menu reach the licence item; the path changes if the menu
            ' order changes.
            VyberZMenu(program, hlavni, Formulare.Hlavni.DataToolStripMenuItem, "Down", "Down", "Down", "Down", "Down", "Down", "Down", "Return")
            program.CekejNaOkno("Na.*licence")
            program.Napis(licence)
            program.Stiskni("Return")
            ' POZOR, dokončeno: each box is confirmed and gone before the next.
            program.Potvrd("Ryby17")
            program.Potvrd("Ryby17")
            Assert.True(program.Proces.WaitForExit(20000))
            Assert.Equal(IO.File.ReadAllBytes(licence), IO.File.ReadAllBytes(IO.Path.Combine(program.Slozka, "Licence.17")))

            ' The copied file fails the check: after the update message the demo message shows again.
            program.Spust()
            program.Potvrd("Ryby17")
            program.Potvrd("Ryby17")
            program.CekejNaOkno("Volba datov.*")
        End Using
    End Sub

    <Fact>
    Public Sub NacteniLicence_ZrusenaVolbaNeboOdmitnutiLicenciNezapise()
        Pripoj().Dispose()
        Dim licence = IO.Path.Combine(Slozka, "nova.lic")
        IO.File.WriteAllText(licence, "licence")
        ' The file is chosen and No answers POZOR!, so nothing is copied.
        Using obsluha As New Obsluha(licence, "No")
            Formulare.Hlavni.NačístLicenciToolStripMenuItem.PerformClick()
            Assert.StartsWith("POZOR!", obsluha.Zpravy.Single())
        End Using
        Using obsluha As New Obsluha()
            obsluha.Pri("DialogForm", Sub(f) Obsluha.Vse(f).OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
            Formulare.Hlavni.NačístLicenciToolStripMenuItem.PerformClick()
            Assert.Equal("Načtení licenčních údajů bylo zrušeno!", obsluha.Zpravy.Single())
        End Using
        ' Neither the refusal nor the cancel leaves a Licence.17 in the folder.
        Assert.False(IO.File.Exists(IO.Path.Combine(Slozka, "Licence.17")))
    End Sub

#End Region

#Region "Data groups from another database"

    <Fact>
    Public Sub NahraniDat_VybraneSkupinyNahradiDatyZJineDatabaze()
        ' The source database sits in its own new folder, so its file name does not clash with the
        ' working Data17.mdb.
        Dim externi = NovaData17(NovaSlozka())
        ' The other file does not keep card numbers unique and holds 101 twice.
        Proved(externi, CStr(Hodnota(externi, "SELECT sql FROM sqlite_master WHERE name = 'Cleni'")).Replace("Cleni", "Cleni0").Replace(" UNIQUE", "") & "; DROP TABLE Cleni; ALTER TABLE Cleni0 RENAME TO Cleni")
        Clen(externi, 101, "Jan", "Novák")
        Clen(externi, 101, "Josef", "Dvojník")
        Clen(externi, 102, "Petr", "Svoboda")
        Proved(externi, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Zdroj')")
        Proved(externi, "INSERT INTO Brigady (IDClena, Rok, Hodiny, Misto) VALUES (101, 2019, 5, 'Revír'), (101, 2018, 7, 'Sádky')")
        Pripoj().Dispose()
        Clen(Databaze, 101, "Honza", "Nowak")
        Clen(Databaze, 103, "Karel", "Malý")
        Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Vzorov')")
        ' Local brigades exist only for member 103 in 2019 and 2018, so the assertion below can
        ' tell replaced years from kept ones.
        Proved(Databaze, "INSERT INTO Brigady (IDClena, Rok, Hodiny, Misto) VALUES (103, 2019, 3, 'Hráz'), (103, 2018, 4, 'Hráz')")

        ' Three groups are ticked, for the members, the offices and the brigades that the
        ' assertions below read.
        PrenesData(Formulare.Hlavni.NačístVybranáDataToolStripMenuItem, externi, "CheckBoxA1", "CheckBoxA2", "CheckBoxB11")

        ' Both local members are gone and the first 101 of the source replaces them; the second
        ' 101, record 2, is refused and logged.
        Assert.Equal({"101 Jan Novák", "102 Petr Svoboda"}, Radky(Databaze, "SELECT Legitimace, Jmeno, Prijmeni FROM Cleni ORDER BY Legitimace").Select(Function(r) String.Join(" ", r)))
        Assert.Contains("Karty členů - záznam 2 (legitimace 101) nenačten", Formulare.NahraniDat.TextBox1.Text)
        Assert.Equal({"MěÚ Zdroj"}, Radky(Databaze, "SELECT Urad FROM CiselnikUrady").Select(Function(r) CStr(r(0))))
        ' Brigády of the working year are replaced, those of other years stay.
        Assert.Equal({"101 2019 Revír", "103 2018 Hráz"}, Radky(Databaze, "SELECT IDClena, Rok, Misto FROM Brigady ORDER BY IDClena").Select(Function(r) String.Join(" ", r)))
        Assert.EndsWith("Načtení dat dokončeno!", Formulare.NahraniDat.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub DoplneniDat_DoplniChybejiciAClenyMeniPodleCasuZmen()
        Dim externi = NovaData17(NovaSlozka())
        ' In the source the first name has the newer stamp (May against February), and the surname
        ' has the older one (January against March).
        Clen(externi, 101, "Jan", "Novák", casJmeno:="2019-05-01 00:00:00", casPrijmeni:="2019-01-01 00:00:00")
        Clen(externi, 102, "Petr", "Svoboda")
        Proved(externi, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Vzorov'), ('MěÚ Zdroj')")
        Proved(externi, "INSERT INTO KarnaOpatreni (IDClena, Organ, Opatreni, Datum) VALUES (101, 'Výbor', 'Důtka', '2019-03-03 00:00:00')")
        Proved(externi, "INSERT INTO Povolenky (IDClena, Rok, Kupon) VALUES (101, 2019, '112345600001'), (102, 2019, '112345600002')")
        Pripoj().Dispose()
        Clen(Databaze, 101, "Honza", "Nowak", casJmeno:="2019-02-01 00:00:00", casPrijmeni:="2019-03-01 00:00:00")
        Clen(Databaze, 103, "Karel", "Malý")
        Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Vzorov')")
        ' Permit 112345600001 is already local, so the merge must not add it a second time.
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon) VALUES (101, 2019, '112345600001')")

        PrenesData(Formulare.Hlavni.DoplnitVybranáDataToolStripMenuItem, externi, "CheckBoxA1", "CheckBoxA3", "CheckBoxA8", "CheckBoxB11")

        ' 101 takes the newer first name and keeps its own newer surname; 102 is added, 103 stays.
        Assert.Equal({"101 Jan Nowak", "102 Petr Svoboda", "103 Karel Malý"}, Radky(Databaze, "SELECT Legitimace, Jmeno, Prijmeni FROM Cleni ORDER BY Legitimace").Select(Function(r) String.Join(" ", r)))
        ' The stamp travels with the value it won, so CasJmeno now holds May.
        Assert.Equal(#5/1/2019#, Hodnota(Databaze, "SELECT CasJmeno FROM Cleni WHERE Legitimace = 101"))
        ' The office already present is not added again; only MěÚ Zdroj is appended after it.
        Assert.Equal({"MěÚ Vzorov", "MěÚ Zdroj"}, Radky(Databaze, "SELECT Urad FROM CiselnikUrady ORDER BY ID").Select(Function(r) CStr(r(0))))
        Assert.Equal("Důtka", Hodnota(Databaze, "SELECT Opatreni FROM KarnaOpatreni WHERE IDClena = 101"))
        Assert.Equal({"112345600001", "112345600002"}, Radky(Databaze, "SELECT Kupon FROM Povolenky ORDER BY Kupon").Select(Function(r) CStr(r(0))))
        Assert.EndsWith("Doplnění dat dokončeno!", Formulare.NahraniDat.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub PrenosDat_BezVolbyBezSouboruNeboZrusenyNicNezmeni()
        Dim externi = NovaData17(NovaSlozka())
        Proved(externi, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Zdroj')")
        Pripoj().Dispose()
        Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Vzorov')")
        Using obsluha As New Obsluha()
            Formulare.Hlavni.NačístVybranáDataToolStripMenuItem.PerformClick()
            Formulare.VolbaDat.Button1.PerformClick()
            Assert.Equal("Nebyla označena žádná data ke zpracování! nelze proto pokračovat!", obsluha.Zpravy.Single())
            ' With nothing ticked the choice window stays open, so the test can tick a group and
            ' go on in the same window.
            Assert.True(Formulare.VolbaDat.Visible)
            Formulare.VolbaDat.CheckBoxB11.Checked = True
            Formulare.VolbaDat.Button1.PerformClick()
            ' The handler is registered only now, so it cancels only the file dialog of
            ' NahraniDat.
            obsluha.Pri("DialogForm", Sub(f) Obsluha.Vse(f).OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
            Formulare.NahraniDat.Button1.PerformClick()
            ' Index 1 because the first message was the refusal of the empty choice.
            Assert.Equal("Externí data nepřipojena - nelze pokračovat!", obsluha.Zpravy(1))
        End Using
        ' Yes to "Mám ji zrušit?" cancels the replacement.
        Using obsluha As New Obsluha(externi, "Yes", "Yes")
            Formulare.Hlavni.NačístVybranáDataToolStripMenuItem.PerformClick()
            Formulare.VolbaDat.CheckBoxB11.Checked = True
            Formulare.VolbaDat.Button1.PerformClick()
            Formulare.NahraniDat.Button1.PerformClick()
        End Using
        ' After both attempts the office table holds only its own row.
        Assert.Equal({"MěÚ Vzorov"}, Radky(Databaze, "SELECT Urad FROM CiselnikUrady").Select(Function(r) CStr(r(0))))
    End Sub

#End Region

#Region "Export for the ČRS Council"

    <Fact>
    Public Sub ExportCRS_SouborExportuDrziPovolenkyUlovkyAKontroly()
        Pripoj().Dispose()
        DataMO(Databaze)
        ' The template is written beside Data17.mdb, where the export looks for it.
        Vzor("VzorSumareCRS")
        ' The name is a four-digit MO number, a hyphen and the year; the demo's MO number 0 is
        ' written as 0000.
        Dim export = IO.Path.Combine(Slozka, "0000-2019.mdb")
        Formulare.Hlavni.VytvořitExportDatProRaduČRSToolStripMenuItem.PerformClick()
        Using New Obsluha(export)
            Formulare.ExportCRSPraha.Button1.PerformClick()
        End Using

        ' The identification row comes from the demo licence: code 0 and the name Demoverze.
        Assert.Equal({"0 Demoverze 0 0"}, Radky(export, "SELECT Kód, Nazev, Cislo, Svaz FROM IdentifikaceMO").Select(Function(r) String.Join(" ", r)))
        ' The one permit of 2019: the coupon 112345612345 of member 101 yields the permit code,
        ' union code and stamp number shown.
        Assert.Equal({"2019 0 11234 401US 12345 Jan Novák 112345612345"}, Radky(export, "SELECT Rok, id_mo, kod_povol, pov_svaz, cis_znamky, prijmeni, kupon FROM prehled").Select(Function(r) String.Join(" ", r)))
        ' Permit 1 gets an attendance row with doch 5 (index 0), carp index 1 with 2 pieces 3.46
        ' kg and pike index 9 with 1 piece 2 kg; the inspection has id_prehled 0 and guard 555.
        ' InvariantCulture keeps the decimal point a dot.
        Assert.Equal({"1 431001 0 0 0 5 0", "1 431001 1 2 3.46 0 0", "1 431001 9 1 2 0 0", "0 431001 0 0 0 0 555"},
                     Radky(export, "SELECT id_prehled, cis_reviru, index_ryby, ks, kg, doch, id_straz FROM sumar ORDER BY ID").Select(Function(r) String.Join(" ", r.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))))
        Dim info = Formulare.InfoExport
        ' Summary labels: 1 permit, 5.456 kg shown as 5, 3 pieces, 5 attendances and 1 inspection.
        Assert.Equal({"1", "5", "3", "5", "1"}, {info.LabelPovolenky.Text, info.LabelUlovkyKG.Text, info.LabelUlovkyKS.Text, info.LabelDochazky.Text, info.LabelKontrolyRS.Text})
    End Sub

    <Fact>
    Public Sub ExportCRS_JinyNazevSouboruNeboChybejiciVzorExportNeprovede()
        Pripoj().Dispose()
        DataMO(Databaze)
        Formulare.Hlavni.VytvořitExportDatProRaduČRSToolStripMenuItem.PerformClick()
        ' The name the dialog proposes in the demo, "0-2019.mdb", is not MO number, hyphen and year.
        Using obsluha As New Obsluha(IO.Path.Combine(Slozka, "0-2019.mdb"))
            Formulare.ExportCRSPraha.Button1.PerformClick()
            Assert.StartsWith("Název souboru s exportem dat musí být složen z čísla vaší MO", obsluha.Zpravy.Single())
        End Using
        Using obsluha As New Obsluha(IO.Path.Combine(Slozka, "0000-2019.mdb"))
            Formulare.ExportCRSPraha.Button1.PerformClick()
            Assert.StartsWith("Soubor VzorSumareCRS.mdb nebyl ve složce zdrojového souboru (Data17.mdb) nalezen.", obsluha.Zpravy.Single())
        End Using
        ' Neither attempt leaves a file: the folder still holds only the database.
        Assert.Equal({"Data17.mdb"}, IO.Directory.GetFiles(Slozka).Select(Function(s) IO.Path.GetFileName(s)))
    End Sub

#End Region

#Region "ÚS Ostrava"

    <Fact>
    Public Sub ImportCelosvazove_UlovkyClenuPrecteZPovolenekVlastniMO()
        Dim soubor = SouborUSOstrava()
        Pripoj().Dispose()
        Clen(Databaze, 102, "Petr", "Svoboda")
        ' Only coupon 800000012345 is registered to a member, so 800000099999 has nobody to go to.
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Drzitel, Kupon) VALUES (102, 2019, 'Petr Svoboda', '800000012345')")

        ImportujCelosvazove(soubor)

        ' Per coupon and ground: attendance summed, catches under their fish; an unregistered
        ' coupon and the permits of other clubs are left out.
        Assert.Equal({"102 800000012345 431001 0 5 2 3.5 0 0 2 3.5", "102 800000012345 431002 0 1 0 0 1 1.2 1 1.2"},
                     Radky(Databaze, "SELECT IDClena, Kupon, Revir, Podrevir, Dochazky, KaprKS, KaprKG, StikaKS, StikaKG, CelkemKS, CelkemKG FROM Ulovky WHERE Rok = 2019 ORDER BY Revir").Select(Function(r) String.Join(" ", r.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))))
    End Sub

    <Fact>
    Public Sub ImportCiziPovolenky_UlovkyNaRevíruSecteZaKazdouCiziMO()
        Dim soubor = SouborUSOstrava()
        Pripoj().Dispose()

        ' The file is chosen and No answers the question the import asks.
        Assert.Equal("Hotovo", ImportujCiziPovolenky(soubor, "431001").Zpravy.Last())

        ' Each other club becomes one row under member 999999999: club 1234 on 431001 sums
        ' attendance 2 + 3 = 5 and one carp of 2 kg; club 2345 has fish 10 under zander with 1.5
        ' kg. Its 431002 row and the 2018 row stay out.
        Assert.Equal({"999999999 000001901234 431001 0 5 1 2 0 0 1 2", "999999999 000001902345 431001 0 1 0 0 1 1.5 1 1.5"},
                     Radky(Databaze, "SELECT IDClena, Kupon, Revir, Podrevir, Dochazky, KaprKS, KaprKG, CandatKS, CandatKG, CelkemKS, CelkemKG FROM Ulovky WHERE Rok = 2019 ORDER BY Kupon").Select(Function(r) String.Join(" ", r.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))))
    End Sub

    <Fact>
    Public Sub ImportKontrol_KontrolyStrazcuMOZapsaneJinouMOPrecte()
        Dim soubor = SouborUSOstrava()
        Pripoj().Dispose()
        ' Guards 555 and 556 are the club's own; 999 is not in its codebook.
        Proved(Databaze, "INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (555, 'Strážce Jedna'), (556, 'Strážce Dva')")

        Dim obsluha = ImportujKontroly(soubor, "Yes", "No")

        Assert.Equal("Hotovo!" & vbCr & vbLf & "Bylo importováno 1 záznamů kontrol.", obsluha.Zpravy.Last())
        ' Datum is formatted with dd.MM.yyyy; the format has an effect only if the value comes
        ' back as a date, so a string would break the match.
        Assert.Equal({"999999999 2019 555 15.06.2019 431001"}, Radky(Databaze, "SELECT IDClena, Rok, CisloRS, Datum, Revir FROM KontrolyRS").Select(Function(r) $"{r(0)} {r(1)} {r(2)} {r(3):dd.MM.yyyy} {r(4)}"))
    End Sub

    <Fact>
    Public Sub ImportUSOstrava_OpakovanyImportNeboSpatnyRevirOdmitne()
        Dim soubor = SouborUSOstrava()
        Pripoj().Dispose()
        Clen(Databaze, 102, "Petr", "Svoboda")
        ' A permit for the union coupon, so the first import finds something to bring in.
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon) VALUES (102, 2019, '800000012345')")
        Proved(Databaze, "INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (555, 'Strážce Jedna')")
        ImportujCelosvazove(soubor)
        ImportujCiziPovolenky(soubor, "431001")
        ImportujKontroly(soubor, "Yes", "No")
        ' The count after the first imports; the refused repeats below must leave it unchanged.
        Dim pocet = Hodnota(Databaze, "SELECT COUNT(*) FROM Ulovky")

        Using obsluha As New Obsluha(soubor, "Yes", "No")
            Formulare.Hlavni.ÚlovkyToolStripMenuItem1.PerformClick()
            Formulare.ImportBRIROZAUlovkyCelosvazoveVlastni.Button1.PerformClick()
            ' A second union import for the same year is refused.
            Assert.StartsWith("Byla zjištěna data úlovků a docházek z celosvazových povolenek členů vaší MO.", obsluha.Zpravy.Last())
        End Using
        ' Ground 431001 already holds imported catches of other clubs, so the repeat is refused.
        Assert.StartsWith("Pro zadaný revír byla zjištěna přítomnost dat", ImportujCiziPovolenky(soubor, "431001").Zpravy.Last())
        ' 531001 is rejected as a ground number, and the window is closed by
        ' ImportujCiziPovolenky.
        Assert.Equal("Chyba v čísle revíru!", ImportujCiziPovolenky(soubor, "531001").Zpravy.Last())
        ' A repeated import of guard checks asks first; No keeps the table as it was.
        Assert.StartsWith("Podle zapsaných dat je možné, že import již proveden byl.", ImportujKontroly(soubor, "Yes", "No", "No").Zpravy.Last())
        Assert.Equal(pocet, Hodnota(Databaze, "SELECT COUNT(*) FROM Ulovky"))
        ' The table still holds only the one check from the first import.
        Assert.Equal(1L, Hodnota(Databaze, "SELECT COUNT(*) FROM KontrolyRS"))
    End Sub

    <Fact>
    Public Sub ZrusitImport_OdstraniPraveImportovanaData()
        Dim soubor = SouborUSOstrava()
        Pripoj().Dispose()
        DataMO(Databaze)
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon) VALUES (102, 2019, '800000012345')")
        ImportujCelosvazove(soubor)
        ImportujCiziPovolenky(soubor, "431001")
        ImportujKontroly(soubor, "Yes", "No")
        ' Five catch rows: one own from DataMO, two from the union coupon and two for other clubs.
        Assert.Equal(5L, Hodnota(Databaze, "SELECT COUNT(*) FROM Ulovky"))

        Formulare.Hlavni.ZrušitImportToolStripMenuItem.PerformClick()
        ' One Yes for the question before the removal.
        Using obsluha As New Obsluha("Yes")
            Formulare.ZrusitImportBRIROZA.Button1.PerformClick()
            Assert.StartsWith("Hotovo!", obsluha.Zpravy.Last())
        End Using

        ' Only the catch the club entered itself remains; every imported row is gone.
        Assert.Equal({"101 112345612345"}, Radky(Databaze, "SELECT IDClena, Kupon FROM Ulovky").Select(Function(r) String.Join(" ", r)))
        ' The check of DataMO stays and the imported one is removed.
        Assert.Equal({"101 555"}, Radky(Databaze, "SELECT IDClena, CisloRS FROM KontrolyRS").Select(Function(r) String.Join(" ", r)))
    End Sub

    <Fact>
    Public Sub ZrusitImport_BezImportuNeboOdmitnutiNicNeodstrani()
        Dim soubor = SouborUSOstrava()
        Pripoj().Dispose()
        DataMO(Databaze)
        Formulare.Hlavni.ZrušitImportToolStripMenuItem.PerformClick()
        Using obsluha As New Obsluha()
            Formulare.ZrusitImportBRIROZA.Button1.PerformClick()
            ' Without imports nothing is asked and only this message shows.
            Assert.Equal("Pro rok 2019 nebyla nalezena žádná importovaná data!", obsluha.Zpravy.Single())
        End Using
        ImportujKontroly(soubor, "Yes", "No")
        Using obsluha As New Obsluha("No")
            Formulare.ZrusitImportBRIROZA.Button1.PerformClick()
            ' The question lists what would go; No keeps it.
            Assert.Contains("- kontroly RS, počet záznamů: 1", obsluha.Zpravy.Single())
        End Using
        ' Two checks: the one of DataMO and the imported one.
        Assert.Equal(2L, Hodnota(Databaze, "SELECT COUNT(*) FROM KontrolyRS"))
    End Sub

    ''' <summary>The demo's MO number 0 is no MO of ÚS Ostrava (7000 to 7999): the export refuses it.</summary>
    <Fact>
    Public Sub ExportUSOstrava_CisloMODemoverzeOdmitne()
        Pripoj().Dispose()
        DataMO(Databaze)
        ' The template must exist, so the refusal comes from the MO number and not from a missing
        ' file.
        Vzor("ExportBRIROZA")
        Formulare.Hlavni.ExportDatDoÚSOstravaToolStripMenuItem.PerformClick()
        Dim volba = Formulare.VolbaExportBRIROZA
        Assert.Equal("0", volba.TextBox1.Text)
        Using obsluha As New Obsluha()
            volba.Button3.PerformClick()
            Assert.Equal("Číslo MO musí být čtyřmístné!", obsluha.Zpravy.Single())
        End Using
        ' Button4 stays hidden after the refusal, so the export cannot go on.
        Assert.False(volba.Button4.Visible)
        ' Two files, Data17.mdb and the template: the refusal wrote nothing.
        Assert.Equal(2, IO.Directory.GetFiles(Slozka).Length)
    End Sub

    ''' <summary>
    ''' The export writes its file beside Ryby17.exe (the path is cut from the program's own path), so it
    ''' runs as its own process: inside the test host that path would be the host's.
    ''' </summary>
    <Fact>
    Public Sub KontrolniHlaseni_ZapiseSouborSPoctyZaznamuVedleProgramu()
        Using program As New ProgramVProcesu()
            ' The club data are written before the program starts, so the report counts them.
            DataMO(program.Databaze)
            Dim hlavni = SpustAPripoj(program)
            ' Data › ÚS Ostrava › Kontrolní hlášení.
            VyberZMenu(program, hlavni, Formulare.Hlavni.DataToolStripMenuItem, "Up", "Right", "Down", "Down", "Return")
            program.CekejNaOkno("Kontroln.*")
            ' The file writes each digit as one of the characters the code gives that digit: "0", MO,
            ' "0", year, members, guards, permits, catch records, checks, then their sum.
            Dim znaky = {"CFGKOPRT", "ADI", "BEL", "HJZ", "MSX", "NQV", "179", "258", "036", "4UY"}
            ' The year and the five counts sum to 2019 + 3 + 2 + 1 + 1 + 1 = 2027, written as
            ' 002027; DataMO writes four members but the expected count is three.
            Dim ocekavano = "0" & "0" & "0" & "2019" & "00003" & "00002" & "00001" & "00001" & "00001" & "002027"
            ' The file name carries the demo's MO number 0 and the year.
            Dim obsah = IO.File.ReadAllText(IO.Path.Combine(program.Slozka, "Hlaseni-0-2019.hus"))
            Assert.Equal(ocekavano.Length, obsah.Length)
            ' For each position the expected digit picks a row of znaky and the file's character
            ' must be one of that row, so the test holds whichever character of the row the
            ' program writes.
            Assert.All(Enumerable.Range(0, obsah.Length), Sub(i) Assert.Contains(CStr(obsah(i)), znaky(CInt(CStr(ocekavano(i))))))
        End Using
    End Sub

#End Region

#Region "Servis"

    ''' <summary>The manual and web menu items hand the manual and the address to the desktop; nothing here opens them.</summary>
    <Fact>
    Public Sub PriruckaAWeb_BezProgramuKOtevreniOznamiChybu()
        Using obsluha = Pripoj()
            Formulare.Hlavni.OtevřiPříručkuToolStripMenuItem.PerformClick()
            Formulare.Hlavni.OtevřiWebToolStripMenuItem.PerformClick()
            ' Indexes 2 and 3 because two messages come first while Pripoj connects.
            Assert.StartsWith("Nepodařilo se otevřít příručku Manual.pdf!", obsluha.Zpravy(2))
            Assert.StartsWith("Nepodařilo se otevřít webové stránky www.vyvojar.example!", obsluha.Zpravy(3))
        End Using
        ' The failures are only reported; the main window stays up.
        Assert.True(Formulare.Hlavni.Visible)
    End Sub

    <Fact>
    Public Sub NastaveniPotisku_PetFormularuUloziPosunyASestavyJePouziji()
        Pripoj().Dispose()
        Clen(Databaze, 101, "Jan", "Novák")
        For Each ciselnik In {"CiselnikSkupinyClenu (SkupinaClenu) VALUES ('---')", "CiselnikRS (CisloRS) VALUES (555)", "CiselnikMistoPrace (MistoPrace) VALUES ('Hráz')",
                              "CiselnikKontroloval (Kontroloval) VALUES ('Novák')", "CiselnikPrace (Prace) VALUES ('Sekání')", "CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Novák')", "CiselnikUrady (Urad) VALUES ('MěÚ')"}
            ' Each codebook gets one row before the settings windows open.
            Proved(Databaze, "INSERT INTO " & ciselnik)
        Next
        Using obsluha As New Obsluha()
            Formulare.Hlavni.PovolenkaČRToolStripMenuItem.PerformClick()
            Formulare.NastaveniPotiskuPovolenkyCRS.TxtDrzitel_X.Text = "1100"
            Formulare.NastaveniPotiskuPovolenkyCRS.TxtDrzitel_Y.Text = "2200"
            Formulare.NastaveniPotiskuPovolenkyCRS.Button1.PerformClick()
            Formulare.Hlavni.PovolenkaMRSToolStripMenuItem.PerformClick()
            Formulare.NastaveniPotiskuPovolenkyMRS.TxtCisloPovolenky_X.Text = "1500"
            Formulare.NastaveniPotiskuPovolenkyMRS.TxtCisloPovolenky_Y.Text = "800"
            Formulare.NastaveniPotiskuPovolenkyMRS.Button1.PerformClick()
            Formulare.Hlavni.PrůkazkaČRSToolStripMenuItem.PerformClick()
            Formulare.NastaveniPotiskuPrukazkyCRS.TxtCisloLegitimace_X.Text = "1200"
            Formulare.NastaveniPotiskuPrukazkyCRS.TxtCisloLegitimace_Y.Text = "300"
            Formulare.NastaveniPotiskuPrukazkyCRS.Button1.PerformClick()
            Formulare.Hlavni.NálepkaPrůkazkyČRSToolStripMenuItem.PerformClick()
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.TextBox1.Text = "4200"
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.TextBox2.Text = "240"
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.Button1.PerformClick()
            Formulare.Hlavni.PrůkazkaMRSToolStripMenuItem.PerformClick()
            Formulare.NastaveniPotiskuPrukazkyMRS.TxtCisloMO_X.Text = "7000"
            Formulare.NastaveniPotiskuPrukazkyMRS.TxtCisloMO_Y.Text = "900"
            Formulare.NastaveniPotiskuPrukazkyMRS.Button1.PerformClick()
            ' Each of the five windows confirms its save with one message.
            Assert.Equal(Enumerable.Repeat("Uloženo!", 5), obsluha.Zpravy)
        End Using
        ' Each window writes its offsets into its own table.
        Assert.Equal({"1100 2200"}, Radky(Databaze, "SELECT DrzitelX, DrzitelY FROM TiskPovolenkyCRS").Select(Function(r) String.Join(" ", r)))
        Assert.Equal({"1500 800"}, Radky(Databaze, "SELECT CisloPovolenkyX, CisloPovolenkyY FROM TiskPovolenkyMRS").Select(Function(r) String.Join(" ", r)))
        Assert.Equal({"1200 300"}, Radky(Databaze, "SELECT CisloLegitimaceX, CisloLegitimaceY FROM TiskPrukazuCRS").Select(Function(r) String.Join(" ", r)))
        Assert.Equal({"4200 240"}, Radky(Databaze, "SELECT PosunX, PosunY FROM TiskNalepkyLegitimaceCRS").Select(Function(r) String.Join(" ", r)))
        Assert.Equal({"7000 900"}, Radky(Databaze, "SELECT CisloMOX, CisloMOY FROM TiskPrukazuMRS").Select(Function(r) String.Join(" ", r)))

        ' The membership card overprints take the offsets as parameters.
        Formulare.Hlavni.ČRSToolStripMenuItem.PerformClick()
        Formulare.FiltrPrukazu.Button1.PerformClick()
        ' The card report gets the saved offsets as parameters; Sestava is read late-bound.
        Assert.Equal({1200, 300}, {CInt(Sestava.Parametry("CisloLegitimaceX")), CInt(Sestava.Parametry("CisloLegitimaceY"))})
        Formulare.Hlavni.MRSToolStripMenuItem.PerformClick()
        Formulare.FiltrPrukazu.Button1.PerformClick()
        Assert.Equal({7000, 900}, {CInt(Sestava.Parametry("CisloMOX")), CInt(Sestava.Parametry("CisloMOY"))})
        ' One row: the only member in the database.
        Assert.Equal(1, Sestava.Data.Rows.Count)
    End Sub

    <Fact>
    Public Sub NastaveniPotisku_PosunMimoRozsahNeulozi()
        Pripoj().Dispose()
        Using obsluha As New Obsluha()
            Formulare.Hlavni.NálepkaPrůkazkyČRSToolStripMenuItem.PerformClick()
            ' 8001 is over the range and "x" is not a number; both are refused and neither is
            ' saved.
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.TextBox1.Text = "8001"
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.Button1.PerformClick()
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.TextBox1.Text = "x"
            Formulare.NastaveniPotiskuNalepkyPrukazkyCRS.Button1.PerformClick()
            ' Name, address and Člen MO of the MRS card reach only 3900 down the paper.
            Formulare.Hlavni.PrůkazkaMRSToolStripMenuItem.PerformClick()
            Formulare.NastaveniPotiskuPrukazkyMRS.TxtJmeno_Y.Text = "4000"
            Formulare.NastaveniPotiskuPrukazkyMRS.TxtCisloMO_X.Text = "1"
            ' The window refuses the name offset, and the CisloMO_X value 1 typed with it is not
            ' saved either.
            Formulare.NastaveniPotiskuPrukazkyMRS.Button1.PerformClick()
            Assert.Equal({"Nepovolený rozsah posunu!", "Nepovolený rozsah posunu!", "Nepovolený rozsah posunu (Jméno)!"}, obsluha.Zpravy)
        End Using
        ' The sticker table keeps its offsets of 0.
        Assert.Equal({"0 0"}, Radky(Databaze, "SELECT PosunX, PosunY FROM TiskNalepkyLegitimaceCRS").Select(Function(r) String.Join(" ", r)))
        ' CisloMOX keeps the 7100 the table already held, not the 1 that was typed.
        Assert.Equal(7100L, Hodnota(Databaze, "SELECT CisloMOX FROM TiskPrukazuMRS"))
    End Sub

    <Fact>
    Public Sub Kontakt_UkazeAdresuAutora()
        Using obsluha = Pripoj()
            Formulare.Hlavni.KontaktToolStripMenuItem.PerformClick()
            ' Last, because connecting leaves earlier messages; the lines are separated with vbCr
            ' only.
            Assert.Equal("Ing.Petr Vzorový" & vbCr & vbCr & "e-mail: kontakt@vyvojar.example" & vbCr & "www.vyvojar.example", obsluha.Zpravy.Last())
        End Using
    End Sub

    ''' <summary>
    ''' The forced update downloads beside Ryby17.exe (the path is cut from the program's own path), so it runs as
    ''' its own process. There is no network here: the program reports the failed download (a
    ''' message) and goes on.
    ''' </summary>
    <Fact>
    Public Sub VynucenaAktualizace_StazeniSelzeAProgramBeziDal()
        Using program As New ProgramVProcesu()
            Dim hlavni = SpustAPripoj(program)
            ' Servis › Vynucená aktualizace.
            VyberZMenu(program, hlavni, Formulare.Hlavni.PříručkaToolStripMenuItem, "Down", "Down", "Down", "Down", "Down", "Return")
            ' Clicking the box at (5, 5) gives it focus, so Return confirms it.
            program.Klikni(program.CekejNaOkno("Ryby17"), New Drawing.Point(5, 5))
            program.Stiskni("Return")
            ' Two seconds give the failed download time to end before the checks.
            Threading.Thread.Sleep(2000)
            Assert.False(program.Proces.HasExited)
            program.CekejNaOkno("Ryby 17.4")
            ' No updater file is left beside the program after the failed download.
            Assert.Empty(IO.Directory.GetFiles(program.Slozka, "Aktualizator*"))
        End Using
    End Sub

#End Region

#Region "The program as its own process"

    ''' <summary>
    ''' Starts the program in its folder and connects its Data17.mdb as a user does: the update and
    ''' demo messages, then "data součástí aplikace" and Připojit data. Returns the main window.
    ''' </summary>
    Private Shared Function SpustAPripoj(program As ProgramVProcesu) As String
        ' The click point is measured on a VolbaDatabaze form built in the test process under an
        ' Obsluha and then released; it relies on the child process laying the window out the same
        ' way.
        Dim pripojit As Drawing.Point
        Using New Obsluha()
            Using volba As New VolbaDatabaze()
                pripojit = ProgramVProcesu.StredPolozky(volba.PřipojitDataToolStripMenuItem)
            End Using
        End Using
        program.Spust()
        ' Two boxes come at start; each is clicked to take focus, confirmed with Return and given
        ' 1.5 s to close before the next wait.
        For Each zprava In {"aktualizace", "demoverze"}
            program.Klikni(program.CekejNaOkno("Ryby17"), New Drawing.Point(5, 5))
            program.Stiskni("Return")
            Threading.Thread.Sleep(1500)
        Next
        program.Klikni(program.CekejNaOkno("Volba datov.*"), pripojit)
        ' Returns what CekejNaOkno gives for the main window, which later steps hand to Klikni.
        Return program.CekejNaOkno("Ryby 17.4")
    End Function

    ''' <summary>Opens a menu of the main window and moves in it with the keys.</summary>
    Private Shared Sub VyberZMenu(program As ProgramVProcesu, hlavni As String, menu As ToolStripMenuItem, ParamArray klavesy() As String)
        ' The menu header is clicked at its centre; 700 ms lets the dropdown open and 300 ms after
        ' each key lets the selection move before the next one.
        program.Klikni(hlavni, ProgramVProcesu.StredPolozky(menu))
        Threading.Thread.Sleep(700)
        For Each klavesa In klavesy
            program.Stiskni(klavesa)
            Threading.Thread.Sleep(300)
        Next
    End Sub

#End Region

End Class
