Imports Ryby17

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The start and the end of the program: update check, licence, connecting, login, the working year, exit.</summary>
Public Class StartTests
    Inherits TestProgramu

    ''' <summary>
    ''' Pripoj is given no extra answers, so only its own "OK", "OK" and the database path are fed
    ''' in. The two OKs answer the two messages read here as Zpravy(0) and Zpravy(1): the failed
    ''' update check first, then the demo notice.
    ''' </summary>
    <Fact>
    Public Sub Start_BezLicenceBeziJakoDemoAHlasiNeuspesnouAktualizaci()
        Using obsluha = Pripoj()
            Assert.StartsWith("Nepodařilo se zjistit, zda na internetu existuje novější verze programu.", obsluha.Zpravy(0))
            Assert.Equal("Demoverzi lze testovat pouze v rámci roku 2019!", obsluha.Zpravy(1))
        End Using
        ' These are checked after the Using has ended, so they show the state that connecting left
        ' behind. The demo licence caps the year at 2019 and the club at 10 members.
        Assert.Equal(2019, MaxLetopocet)
        Assert.Equal(10, LicencePocetClenuMO)
        Assert.True(Formulare.Hlavni.Visible)
        Assert.Equal("Držitel licence: Demoverze, číslo MO: 0", Formulare.Hlavni.lblLicence.Text)
        ' The label shows exactly the path Pripoj passed as its third answer, so the main window
        ' really is working on the test's own database.
        Assert.Equal(Databaze, Formulare.Hlavni.lblDatabaze.Text)
    End Sub

    <Fact>
    Public Sub Start_LicenceKteraNeprojdeKontrolouNechaDemoverzi()
        ' Number, MO, cards, year, date, holder, then 15 check characters that do not fit the line.
        Dim licence = "00127" & "7127" & "00500" & "2025" & "01.01.2020" & "ČRS MO Testov".PadRight(42) & "000000000000000"
        ' ProgramVProcesu writes the licence as Licence.17 into the folder the copied program
        ' starts in. Its 15 trailing zeros stand in for check characters that do not fit, so the
        ' program must reject the licence.
        Using program As New ProgramVProcesu(licence)
            program.Spust()
            ' Potvrd waits for a box, confirms it and waits until that window id has gone. Because
            ' of that, the next Potvrd with the same title can only catch a new box and never the
            ' one already confirmed.
            program.Potvrd("Ryby17")
            ' A valid licence would go straight to the choice of data; the demo's message comes first.
            program.Potvrd("Ryby17")
            ' Reaching the data-choice window shows that the program carried on as the demo rather
            ' than stopping. Leaving the Using kills the process if it is still running.
            program.CekejNaOkno("Volba datového úložiště")
        End Using
    End Sub

    <Fact>
    Public Sub Hlavni_PracovniRokDrziMezeDemoverze()
        ' Connecting is all this test needs, so the Obsluha is disposed at once. Both buttons
        ' below are then pressed directly on the main window.
        Pripoj().Dispose()
        Dim hlavni = Formulare.Hlavni
        Assert.Equal("2019", hlavni.lblLetopocet.Text)
        ' Whichever button is pressed, Letopocet stays at 2019. The pressed button hides itself,
        ' and pressing Button1 brings Button2 back, so the demo year cannot be left in either
        ' direction.
        hlavni.Button2.PerformClick()
        Assert.Equal(2019, Letopocet)
        Assert.False(hlavni.Button2.Visible)
        hlavni.Button1.PerformClick()
        Assert.Equal(2019, Letopocet)
        Assert.False(hlavni.Button1.Visible)
        Assert.True(hlavni.Button2.Visible)
    End Sub

    ''' <summary>Sets the admin's password through the program's own form, as a first login does.</summary>
    Private Sub NastavHesloAdmina(heslo As String)
        ' AdresaDatabaze must point at the test's file before the form is shown. Otherwise the
        ' form would write the password to some other database.
        AdresaDatabaze = Databaze
        Using obsluha As New Obsluha()
            Dim okno = Formulare.NastavitNoveHeslo
            okno.LabelUzivatel.Text = "admin"
            okno.Show()
            okno.TextBox2.Text = heslo
            okno.TextBox3.Text = heslo
            okno.Button1.PerformClick()
        End Using
        ' Setting P2 = 1 after saving turns on password login for admin. The login tests set this
        ' same flag just before they expect the OveritUzivatele form to appear.
        Proved(Databaze, "UPDATE Uzivatele SET P2 = 1 WHERE Uzivatel = 'admin'")
    End Sub

    <Fact>
    Public Sub Pripojeni_ZasifrovanaDatabazeSeDesifrujeAProgramPokracuje()
        ' JakSifrovat "S" makes DialogSifrovani encrypt the file in place. Its first 8 bytes then
        ' read as the ASCII header DBSIFRA1, which is what the following assert checks.
        AdresaDatabaze = Databaze
        JakSifrovat = "S"c
        Formulare.DialogSifrovani.ShowDialog()
        Assert.Equal("DBSIFRA1", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(Databaze), 0, 8))
        Pripoj().Dispose()
        Assert.True(Formulare.Hlavni.Visible)
        ' Hodnota reads the file directly, and PripojeniPoKonci only does that after decrypting.
        ' So this read shows that connecting left the database decrypted.
        Assert.Equal("admin", Hodnota(Databaze, "SELECT Uzivatel FROM Uzivatele"))
    End Sub

    <Fact>
    Public Sub Prihlaseni_PrvniPrihlaseniVyzadaNoveHeslo()
        Proved(Databaze, "UPDATE Uzivatele SET P2 = 1 WHERE Uzivatel = 'admin'")
        ' The Obsluha is built before anything is clicked, so the handlers registered with Pri are
        ' already waiting when connecting opens the login and new-password forms.
        Dim obsluha As New Obsluha("OK", "OK", Databaze)
        obsluha.Pri("OveritUzivatele", Sub(okno)
                                           Dim prihlaseni = CType(okno, OveritUzivatele)
                                           Obsluha.Udalost(prihlaseni, "PohybFocusu", prihlaseni.TextBox1, New KeyEventArgs(Keys.Enter))
                                       End Sub)
        obsluha.Pri("NastavitNoveHeslo", Sub(okno)
                                             Dim nove = CType(okno, NastavitNoveHeslo)
                                             ' The first pair differs, so the program gives the
                                             ' mismatch message and keeps the form open. The
                                             ' second pair, eight matching characters, is accepted
                                             ' and saved.
                                             nove.TextBox2.Text = "kratke"
                                             nove.TextBox3.Text = "jine"
                                             nove.Button1.PerformClick()
                                             nove.TextBox2.Text = "rybar123"
                                             nove.TextBox3.Text = "rybar123"
                                             nove.Button1.PerformClick()
                                         End Sub)
        Using obsluha
            Formulare.VolbaDatabaze.Show()
            Formulare.VolbaDatabaze.RadioButton2.Checked = True
            Formulare.VolbaDatabaze.PřipojitDataToolStripMenuItem.PerformClick()
            Assert.Contains("Nyní je nutné nastavit vaše přístupové heslo!", obsluha.Zpravy)
            Assert.Contains("Nové heslo a potvrzení hesla se neshodují!", obsluha.Zpravy)
            Assert.Contains("Při příštím příhlášení se přihlašte novým heslem!", obsluha.Zpravy)
        End Using
        Assert.NotEqual(0L, Hodnota(Databaze, "SELECT Heslo FROM Uzivatele WHERE Uzivatel = 'admin'"))
        ' After the login, the Pripojeni table holds one row for admin with the flag A. The exit
        ' tests expect that flag to read N once the program has ended.
        Assert.Equal("admin|A", Hodnota(Databaze, "SELECT Uzivatel || '|' || Pripojen FROM Pripojeni"))
        Assert.True(Formulare.Hlavni.Visible)
    End Sub

    <Fact>
    Public Sub Prihlaseni_SpatneHesloOdmitneSpravnePustiSpravce()
        NastavHesloAdmina("rybar123")
        Dim obsluha As New Obsluha("OK", "OK", Databaze)
        obsluha.Pri("OveritUzivatele", Sub(okno)
                                           Dim prihlaseni = CType(okno, OveritUzivatele)
                                           ' "rybar12" is one character short of the real
                                           ' password. It is rejected with "Neplatné heslo!", and
                                           ' the form stays open, so the second Enter can log in
                                           ' with the correct password.
                                           prihlaseni.TextBox1.Text = "rybar12"
                                           Obsluha.Udalost(prihlaseni, "PohybFocusu", prihlaseni.TextBox1, New KeyEventArgs(Keys.Enter))
                                           prihlaseni.TextBox1.Text = "rybar123"
                                           Obsluha.Udalost(prihlaseni, "PohybFocusu", prihlaseni.TextBox1, New KeyEventArgs(Keys.Enter))
                                       End Sub)
        Using obsluha
            Formulare.VolbaDatabaze.Show()
            Formulare.VolbaDatabaze.RadioButton2.Checked = True
            Formulare.VolbaDatabaze.PřipojitDataToolStripMenuItem.PerformClick()
            Assert.Contains("Neplatné heslo!", obsluha.Zpravy)
        End Using
        Assert.Equal("admin", PrihlasenyUzivatel)
        Assert.Equal("A"c, Spravce)
        Assert.True(Formulare.Hlavni.Visible)
    End Sub

    ''' <summary>
    ''' Starts the program on the test database with admin's password login, logs in and presses the
    ''' button of the Konec dialog at that point.
    ''' </summary>
    Private Sub PrihlasAUkonci(program As ProgramVProcesu, tlacitko As Drawing.Point)
        ' The program's forms are built here, in the test process, only to work out click points.
        ' StredPolozky creates and lays out the form's controls so that the menu bounds are real.
        Dim pripojit = ProgramVProcesu.StredPolozky(New VolbaDatabaze().PřipojitDataToolStripMenuItem)
        Dim konec = ProgramVProcesu.StredPolozky(New Hlavni().KonecToolStripMenuItem)
        Dim heslo = ProgramVProcesu.StredPrvku(New OveritUzivatele().TextBox1)
        NastavHesloAdmina("rybar123")
        ' NastavHesloAdmina works on the test's database. That file is then copied over the one
        ' the ProgramVProcesu constructor created, which is why the overwrite flag is True.
        IO.File.Copy(Databaze, program.Databaze, True)
        program.Spust()
        program.Potvrd("Ryby17")
        program.Potvrd("Ryby17")
        program.Klikni(program.CekejNaOkno("Volba datového úložiště"), pripojit)
        ' Keys go to the window under the pointer, so the password box is clicked first. After
        ' that, the typed text and Return reach the login form.
        program.Klikni(program.CekejNaOkno("Přihlášení"), heslo)
        program.Napis("rybar123")
        program.Stiskni("Return")
        program.Klikni(program.CekejNaOkno("Ryby 17.4"), konec)
        program.Klikni(program.CekejNaOkno("Ukončení programu"), tlacitko)
    End Sub

    ''' <summary>The user and connection flag in the database the program encrypted at its end, read after decrypting it.</summary>
    Private Shared Function PripojeniPoKonci(databaze As String) As Object
        ' AdresaDatabaze is pointed at the process's file, and "D" decrypts it in place. The plain
        ' SQL read that follows needs that decrypted file.
        AdresaDatabaze = databaze
        JakSifrovat = "D"c
        Formulare.DialogSifrovani.ShowDialog()
        Return Hodnota(AdresaDatabaze, "SELECT Uzivatel || '|' || Pripojen FROM Pripojeni")
    End Function

    <Fact>
    Public Sub Konec_ZasifrujeDatabaziAZapiseOdhlaseni()
        Using program As New ProgramVProcesu()
            PrihlasAUkonci(program, ProgramVProcesu.StredPrvku(New KonecProgramu().Button1))
            ' The 30-second wait gives the program time to finish its End path. After that, the
            ' DBSIFRA1 header shows the database was encrypted on exit, and N shows the logout was
            ' written before it.
            Assert.True(program.Proces.WaitForExit(30000), "Program po Konec běží dál.")
            Assert.Equal("DBSIFRA1", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(program.Databaze), 0, 8))
            Assert.Equal("admin|N", PripojeniPoKonci(program.Databaze))
        End Using
    End Sub

    <Fact>
    Public Sub Konec_NezasifrovanaZaloha_ZapiseOdhlaseni()
        Using program As New ProgramVProcesu()
            Dim zaloha = IO.Path.Combine(program.Slozka, "Zaloha.mdb")
            PrihlasAUkonci(program, ProgramVProcesu.StredPrvku(New KonecProgramu().Button2))
            ' Choosing an unencrypted backup first raises a Ryby17 box, then a save dialog. Ctrl+A
            ' selects the file name already in the dialog so that typing replaces it with the full
            ' path.
            program.Potvrd("Ryby17")
            program.CekejNaOkno("Žáloha databáze")
            program.Stiskni("ctrl+a")
            program.Napis(zaloha)
            program.Stiskni("Return")
            program.Potvrd("Ryby17")
            Assert.True(program.Proces.WaitForExit(30000), "Program po záloze běží dál.")
            Assert.True(IO.File.Exists(zaloha))
            Assert.Equal("admin|N", PripojeniPoKonci(program.Databaze))
        End Using
    End Sub

    <Fact>
    Public Sub Konec_ZrusenaSifrovanaZaloha_ProgramSkonci()
        ' No admin password is set here, so no login window appears: clicking Připojit data leads
        ' straight to the main window.
        Dim pripojit = ProgramVProcesu.StredPolozky(New VolbaDatabaze().PřipojitDataToolStripMenuItem)
        Dim konec = ProgramVProcesu.StredPolozky(New Hlavni().KonecToolStripMenuItem)
        Dim sifrovanaZaloha = ProgramVProcesu.StredPrvku(New KonecProgramu().Button3)
        Using program As New ProgramVProcesu()
            program.Spust()
            program.Potvrd("Ryby17")
            program.Potvrd("Ryby17")
            program.Klikni(program.CekejNaOkno("Volba datového úložiště"), pripojit)
            program.Klikni(program.CekejNaOkno("Ryby 17.4"), konec)
            program.Klikni(program.CekejNaOkno("Ukončení programu"), sifrovanaZaloha)
            ' The save dialog is clicked at (5, 5) so the pointer sits in it, and Escape then
            ' reaches it and cancels it. Even though the backup was cancelled, the header check
            ' shows the database still ends encrypted.
            program.Klikni(program.CekejNaOkno("Žáloha databáze"), New Drawing.Point(5, 5))
            program.Stiskni("Escape")
            program.Potvrd("Ryby17")
            Assert.True(program.Proces.WaitForExit(30000), "Program po zrušené záloze běží dál.")
            Assert.Equal("DBSIFRA1", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(program.Databaze), 0, 8))
        End Using
    End Sub

End Class
