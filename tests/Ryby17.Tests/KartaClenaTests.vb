Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports Ryby17

''' <summary>
''' The member card file and the jobs of the card: Členi › Karty členů through the member
''' filter, the card's record forms, the counter service and the change of the card number, each run
''' through the program's own forms and checked in Data17.mdb, in the report window and in the photo
''' folder.
''' </summary>
Public Class KartaClenaTests
    Inherits TestProgramu

    ''' <summary>
    ''' Questions asked while the forms close get an answer; the dialogs (only hidden after ShowDialog)
    ''' are disposed, so that the next test gets new ones.
    ''' </summary>
    Public Overrides Sub Dispose()
        ' The answerer is created before the base disposal, so every question raised while the
        ' open forms close during MyBase.Dispose is answered instead of waiting for a user; it is
        ' disposed only after the dialog references below are cleared.
        Using New Obsluha()
            MyBase.Dispose()
            ' Each form named in an Obsluha.Pri call or opened through Detail in this file is
            ' reset here, so no later test reuses a hidden instance that still holds an earlier
            ' member's data.
            Formulare.NovaLegitimace = Nothing
            Formulare.BrigadyDetail = Nothing
            Formulare.PovolenkyDetail = Nothing
            Formulare.PlatbyDetail = Nothing
            Formulare.PlatbaNacteniCiselnik = Nothing
            Formulare.UlovkyDetail = Nothing
            Formulare.KarnaOpatreniDetail = Nothing
            Formulare.VyznamenaniDetail = Nothing
            Formulare.PoznamkyDetail = Nothing
            Formulare.ZaznamVraceniVykazuUlovkuDochazek = Nothing
            Formulare.VraceniVykazuUlovku = Nothing
            Formulare.PotiskPovolenek = Nothing
            Formulare.TiskoveSestavy = Nothing
        End Using
    End Sub

    ''' <summary>The code lists the card needs, and the payment price list of 2019.</summary>
    Private Sub Ciselniky(Optional urady As Boolean = True)
        ' The two member groups, the one warden, the place, checker, work and issuer entries are
        ' the values the record forms and the counter service pick by text below; both payment
        ' items are tied to PlatnostRok 2019, which is what the payment tests move to 2018 to
        ' empty the price list for the year.
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Rybáři'), ('Mládež');" &
               "INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (1, 'Jan Strážný');" &
               "INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('Revír 1');" &
               "INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Hospodář');" &
               "INSERT INTO CiselnikPrace (Prace) VALUES ('Sekání trávy');" &
               "INSERT INTO CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Pokladní Eva');" &
               "INSERT INTO CiselnikPlatby (TextPopis, Castka, Pohyb, PlatnostRok) VALUES ('Členský příspěvek', 500, 'Příjem', 2019), ('Vratka', 100, 'Výdej', 2019)")
        ' Passing urady:=False leaves the offices list empty, the one case where opening the card
        ' file only warns and still opens the filter.
        If urady Then Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Frýdek')")
    End Sub

    ''' <summary>A member in 2019 with a valid state fishing licence, a paid stamp for 2018 and no duty restriction.</summary>
    Private Sub Clen(legitimace As Long, jmeno As String, prijmeni As String, Optional stav As String = "Člen")
        ' Only the number, names and 2019 membership state vary; stav fills StavClenstvi2019, and
        ' "Ukončil" keeps a card out of the smart filter. Every Cas* stamp is fixed at 1.1.2019 so
        ' a save can be seen to restamp only the edited fields, and the licence is valid to
        ' 31.12.2099, which the counter test exceeds on purpose. The address and birth date give
        ' the "Lesní 12, Frýdek, 73801" and "15.06.1980" that permits and payments copy.
        Proved(Databaze, "INSERT INTO Cleni (Legitimace, Jmeno, Prijmeni, DatumNarozeni, TitulPred, TitulZa, Ulice, CP, Mesto, PSC, ListekVydal, ListekCislo, ListekPlatnost, " &
               "Skupina2018, VekovaSkupina2018, StavClenstvi2018, BrigadniOmezeni2018, Znamka2018, Skupina2019, VekovaSkupina2019, StavClenstvi2019, BrigadniOmezeni2019, Znamka2019, " &
               "PlatceBrigad, Zena, Znacka, GDPR, GDPRplus, CasJmeno, CasUlice, CasSkupina2019) " &
               "VALUES (?, ?, ?, '1980-06-15 00:00:00', '', '', 'Lesní', '12', 'Frýdek', 73801, 'MěÚ Frýdek', 'A123', '31.12.2099', " &
               "'Rybáři', 'Dospělí', 'Člen', 'Žádné', 1, 'Rybáři', 'Dospělí', ?, 'Žádné', 0, 0, 0, 0, 0, 0, '2019-01-01 00:00:00', '2019-01-01 00:00:00', '2019-01-01 00:00:00')",
               legitimace, jmeno, prijmeni, stav)
    End Sub

    ''' <summary>Členi › Karty členů, then Pokračuj in the smart filter as it opens.</summary>
    Private Shared Function OtevriKarty() As KartyClenu
        ' The menu item opens the smart filter first; its Button1 is pressed straight after, so
        ' this only works when every required code list is filled, otherwise the filter never
        ' opens (see the code list check below).
        Formulare.Hlavni.KartyČlenůToolStripMenuItem.PerformClick()
        ' The card form is read from Formulare only after the filter confirms, because the filter
        ' is what brings the card file up.
        Formulare.FiltrClenuSmart.Button1.PerformClick()
        Return Formulare.KartyClenu
    End Function

    ''' <summary>Types into a field as a user does: the field takes the focus, then gets its text.</summary>
    Private Shared Sub Napis(pole As Control, text As String)
        ' The focus is moved before the text is set, the same order a keyboard user produces.
        pole.Focus()
        pole.Text = text
    End Sub

    ''' <summary>Types into a field and leaves it with Tab.</summary>
    Private Shared Sub NapisADal(pole As Control, text As String)
        Napis(pole, text)
        ' SelectNextControl moves forward to the next tab stop, nested controls included and
        ' wrapping at the end, so the field loses the focus and its Leave and validation handlers
        ' run as after a Tab key.
        pole.FindForm().SelectNextControl(pole, True, True, True, True)
    End Sub

    ''' <summary>Opens a record form from its tab of the card; the action runs in the form once it shows, then the form is closed.</summary>
    Private Shared Sub Detail(obsluha As Obsluha, zalozka As TabPage, tlacitko As Button, formular As String, akce As Action(Of Form))
        ' The action runs inside the record form while the card waits on it, so an exception or
        ' failed Assert there cannot surface directly; it is caught and kept here.
        Dim chyba As Exception = Nothing
        obsluha.Pri(formular, Sub(f)
                                  Try
                                      akce(f)
                                  Catch ex As Exception
                                      chyba = ex
                                  End Try
                                  ' Some actions close the form themselves (the catches form
                                  ' closes on its Button1), so Close is called only while the form
                                  ' is still visible.
                                  If f.Visible Then f.Close()
                              End Sub)
        ' The tab holding the button is selected first: Button.PerformClick raises Click only when
        ' the button can be selected, and a button on a hidden tab page cannot, so the click would
        ' do nothing.
        CType(zalozka.Parent, TabControl).SelectedTab = zalozka
        ' PerformClick returns only after the record form has shown, run the action and closed,
        ' which is why the stored exception can be checked straight after.
        tlacitko.PerformClick()
        ' The kept exception is rethrown with the form's name in front, so a failure names the
        ' record form it happened in.
        If chyba IsNot Nothing Then Throw New InvalidOperationException(formular & ": " & chyba.Message, chyba)
    End Sub

    ''' <summary>Moves a record form to the record of this ID, as a click on its row does.</summary>
    Private Shared Sub Na(zdroj As BindingSource, id As Object)
        ' Find looks the ID up in the ID column of the source's list; the tests pass IDs of rows
        ' they inserted, so 1 and 2 are the first two seeded records of the table.
        zdroj.Position = zdroj.Find("ID", id)
    End Sub

    ''' <summary>The rows of a query, each as its values joined by "|" (dates and numbers as CStr gives them).</summary>
    Private Function Zaznamy(sql As String, ParamArray hodnoty() As Object) As List(Of String)
        ' CStr formats with the current culture, so a date at midnight comes out as date only,
        ' e.g. '1980-06-15 00:00:00' gives "15.06.1980", and 4.5 gives "4,5"; booleans become
        ' "True" or "False". A DBNull becomes an empty string, so a missing value shows as two
        ' pipes side by side, as in "1|100001190001||30.11.2019".
        Return Radky(Databaze, sql, hodnoty).Select(Function(r) String.Join("|", r.Select(Function(v) If(IsDBNull(v), "", CStr(v))))).ToList()
    End Function

    ' ---------------------------------------------------------------- the card file

    <Fact>
    Public Sub NovaKartaSeZalozi_Ulozi_ANajdeSePodlePrijmeniCislaICtecky()
        ' A new card gets its number from the number dialog, is saved with its typed fields,
        ' collects a brigade total, and the card file is then searched by surname, by the reader
        ' box and by card number.
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' With one member in the file the card opens on him, 101.
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            karta.BindingNavigatorAddNewItem.PerformClick()
            ' A new unsaved card has no number yet; the number dialog only opens from a click on
            ' the number label.
            Assert.Equal("", karta.CisloLegitimaceLabel.Text)
            ' The dialog offers the two numbers "1" and "102" on Button3 and Button4; Button4
            ' takes 102, which is one above the highest existing number 101, and Button1 confirms
            ' it.
            obsluha.Pri("NovaLegitimace", Sub(f)
                                              Dim d = CType(f, NovaLegitimace)
                                              Assert.Equal({"1", "102"}, {d.Button3.Text, d.Button4.Text})
                                              d.Button4.PerformClick()
                                              d.Button1.PerformClick()
                                          End Sub)
            ' The label click handler is raised directly by name through the helper, the path that
            ' opens the number dialog registered just above.
            Obsluha.Udalost(karta, "CisloLegitimaceLabel_Click", karta.CisloLegitimaceLabel, EventArgs.Empty)
            Assert.Equal("102", karta.CisloLegitimaceLabel.Text)
            Napis(karta.JmenoTextBox, "Petr")
            Napis(karta.PrijmeniTextBox, "Svoboda")
            Obsluha.Vyber(karta.Skupina2019ComboBox, "Rybáři")
            Napis(karta.DatumNarozeniTextBox, "1.2.1990")
            ' The typed "1.2.1990" is stored as a date, so the saved row reads back as 01.02.1990
            ' next to the seeded 15.06.1980.
            karta.CleniBindingNavigatorSaveItem.PerformClick()
            Assert.Equal({"101|Jan|Novák|15.06.1980", "102|Petr|Svoboda|01.02.1990"}, Zaznamy("SELECT Legitimace, Jmeno, Prijmeni, DatumNarozeni FROM Cleni ORDER BY Legitimace"))
            Assert.Equal("Rybáři", Hodnota(Databaze, "SELECT Skupina2019 FROM Cleni WHERE Legitimace = 102"))
            ' The brigade is added only after the card was saved, so it belongs to the stored
            ' member 102; its 4,5 hours show on the card as "4,50".
            Detail(obsluha, karta.TabPage2, karta.Button1, "BrigadyDetail",
                   Sub(f)
                       Dim d = CType(f, BrigadyDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       NapisADal(d.DatumTextBox, "10.5.2019")
                       Napis(d.HodinyTextBox, "4,5")
                       d.BrigadyBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.Equal("4,50", karta.lblBrigady2019.Text)

            ' The message count is taken here so that the three successful searches below can be
            ' shown to raise no message at all.
            Dim zprav = obsluha.Zpravy.Count
            Obsluha.Vyber(karta.ComboBoxHledejPrijmeni, "Novák")
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            Napis(karta.TextBoxCtecka, "102")
            ' Enter in the reader box jumps to the card whose number was typed and empties the
            ' box, ready for the next read.
            Obsluha.Udalost(karta, "TextBoxCtecka_KeyDown", karta.TextBoxCtecka, New KeyEventArgs(Keys.Enter))
            Assert.Equal("102", karta.CisloLegitimaceLabel.Text)
            Assert.Equal("", karta.TextBoxCtecka.Text)
            Obsluha.Vyber(karta.ComboBoxHledejCisloLegitimace, "101")
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            Assert.Equal(zprav, obsluha.Zpravy.Count)
            ' Setting a text that is not in the list does not fire SelectedIndexChanged, so the
            ' handler is raised by hand; the unknown surname gives a message and the card stays on
            ' 101.
            karta.ComboBoxHledejPrijmeni.Text = "Dvořák"
            Obsluha.Udalost(karta, "ComboBoxHledejPrijmeni_SelectedIndexChanged", karta.ComboBoxHledejPrijmeni, EventArgs.Empty)
            Assert.Equal("Hledané příjmení nebylo nalezeno!", obsluha.Zpravy.Last())
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            karta.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The code lists are checked in a fixed order when the card file is opened: with none filled
    ''' it stops at the member groups; with all but the permit issuers (and offices) filled it stops
    ''' at the permit issuers, which shows that list is checked before offices; with only offices
    ''' empty it merely warns and the smart filter opens.
    ''' </summary>
    <Fact>
    Public Sub KontrolaCiselniku_PrazdnySeznamZastavi_PrazdneUradyJenVaruji()
        Using obsluha = Pripoj()
            Formulare.Hlavni.KartyČlenůToolStripMenuItem.PerformClick()
            Assert.Equal("Nemáte naplněný číselník Skupiny členů! Nelze pokračovat....", obsluha.Zpravy.Last())
            ' A stopping check leaves no filter form among the open forms.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is FiltrClenuSmart)

            Ciselniky(urady:=False)
            Proved(Databaze, "DELETE FROM CiselnikPovolenkuVydal")
            Formulare.Hlavni.KartyČlenůToolStripMenuItem.PerformClick()
            Assert.Equal("Nemáte naplněný číselník Povolenku vydal! Nelze pokračovat....", obsluha.Zpravy.Last())
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is FiltrClenuSmart)

            Proved(Databaze, "INSERT INTO CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Pokladní Eva')")
            Formulare.Hlavni.KartyČlenůToolStripMenuItem.PerformClick()
            Assert.Equal("Nemáte naplněný číselník Úřady! Doporučujeme ho doplnit....", obsluha.Zpravy.Last())
            Assert.True(Formulare.FiltrClenuSmart.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' The demo licence lets a tenth card be saved but refuses an eleventh: nine seeded members
    ''' plus card 110 make ten.
    ''' </summary>
    <Fact>
    Public Sub Demoverze_DesataKartaProjde_JedenactaNe()
        Ciselniky()
        For i = 1 To 9
            Clen(100 + i, "Člen", "Číslo " & i)
        Next
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.BindingNavigatorAddNewItem.PerformClick()
            obsluha.Pri("NovaLegitimace", Sub(f)
                                              Dim d = CType(f, NovaLegitimace)
                                              d.TextBox1.Text = "110"
                                              d.Button1.PerformClick()
                                          End Sub)
            Obsluha.Udalost(karta, "CisloLegitimaceLabel_Click", karta.CisloLegitimaceLabel, EventArgs.Empty)
            Napis(karta.PrijmeniTextBox, "Desátý")
            karta.CleniBindingNavigatorSaveItem.PerformClick()
            Assert.Equal(10L, Hodnota(Databaze, "SELECT COUNT(*) FROM Cleni"))

            ' The eleventh new card is refused before any row is added, so the binding source
            ' still holds ten and the current card stays 110.
            karta.BindingNavigatorAddNewItem.PerformClick()
            Assert.Equal("Lituji, ale v současné chvíli je naplněn licenční počet karet členů!" & vbCr & "Nemohu proto založit další kartu!", obsluha.Zpravy.Last())
            Assert.Equal(10, karta.CleniBindingSource.Count)
            Assert.Equal("110", karta.CisloLegitimaceLabel.Text)
            karta.Close()
        End Using
        ' After the form has closed the table still has ten rows, so the refused attempt left
        ' nothing behind.
        Assert.Equal(10L, Hodnota(Databaze, "SELECT COUNT(*) FROM Cleni"))
    End Sub

    ''' <summary>
    ''' Editing the street and the 2019 group of card 102 restamps only CasUlice and CasSkupina2019;
    ''' CasJmeno of that card and every stamp of card 101 keep 1.1.2019.
    ''' </summary>
    <Fact>
    Public Sub UlozeniZmenyRazitkujeJenZmenenaPole()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        ' The reference time is one second back so that a stamp written in the same second as this
        ' line still counts as newer.
        Dim pred = Date.Now.AddSeconds(-1)
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.BindingNavigatorMoveNextItem.PerformClick()
            Assert.Equal("102", karta.CisloLegitimaceLabel.Text)
            Napis(karta.UliceTextBox, "Polní")
            Obsluha.Vyber(karta.Skupina2019ComboBox, "Mládež")
            karta.CleniBindingNavigatorSaveItem.PerformClick()
            karta.Close()
        End Using
        Dim r = Radky(Databaze, "SELECT Ulice, Skupina2019, CasUlice, CasSkupina2019, CasJmeno FROM Cleni WHERE Legitimace = 102")(0)
        Assert.Equal({"Polní", "Mládež"}, {r(0), r(1)})
        Assert.True(CDate(r(2)) > pred AndAlso CDate(r(3)) > pred)
        Assert.Equal(#1/1/2019#, CDate(r(4)))
        Assert.Equal({"Lesní|01.01.2019|01.01.2019"}, Zaznamy("SELECT Ulice, CasUlice, CasSkupina2019 FROM Cleni WHERE Legitimace = 101"))
    End Sub

    ''' <summary>
    ''' Removing a card asks more than once; the first two attempts are answered so the card stays,
    ''' the third goes through, and then the member's permit holder and extraordinary catch are
    ''' anonymised and the change is saved.
    ''' </summary>
    <Fact>
    Public Sub OdstraneniKarty_DvaDotazy_PakAnonymizaceAUlozeni()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Legitimace, Drzitel, Adresa, DatumNarozeni, Vraceno, Host) VALUES (102, 2019, '100001190002', 102, 'Petr Svoboda', 'Lesní 12, Frýdek', '1980-06-15 00:00:00', 0, 0);" &
               "INSERT INTO MimoradneUlovky (IDClena, Ryba, Lovec) VALUES (102, 'Kapr', 'Petr Svoboda')")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.BindingNavigatorMoveNextItem.PerformClick()
            ' The single "No" answers the first question of the first delete and the card stays.
            obsluha.Odpovedi.Enqueue("No")
            karta.BindingNavigatorDeleteItem.PerformClick()
            ' Two "Yes" answers reach the question whether to cancel the removal; yes cancels it,
            ' so both cards are still there, and the last message is that question.
            obsluha.Odpovedi.Enqueue("Yes") : obsluha.Odpovedi.Enqueue("Yes")
            karta.BindingNavigatorDeleteItem.PerformClick()
            Assert.Equal(2, karta.CleniBindingSource.Count)
            Assert.Equal("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", obsluha.Zpravy.Last())

            ' The eight answers are taken in order by the questions and notices of the third
            ' delete; among them Zpravy(2) says removal is final only on save, Zpravy(3) asks
            ' about anonymising, Zpravy(6) reports it done and Zpravy(7) asks whether to save.
            For Each odpoved In {"Yes", "No", "OK", "Yes", "Yes", "Yes", "OK", "Yes"}
                obsluha.Odpovedi.Enqueue(odpoved)
            Next
            ' Messages are cleared so the indexes below count from this delete only.
            obsluha.Zpravy.Clear()
            karta.BindingNavigatorDeleteItem.PerformClick()
            Assert.Equal(1, karta.CleniBindingSource.Count)
            Assert.StartsWith("Karta člena bude definitivně odstraněna až po uložení karet členů.", obsluha.Zpravy(2))
            Assert.Equal("Anonymizovat držitele povolenk a mimořádných úlovků tohoto člena?", obsluha.Zpravy(3))
            Assert.Equal("Anonymizace dokončena!", obsluha.Zpravy(6))
            Assert.Equal("Byly provedeny změny v datatech. Mám změny uložit?", obsluha.Zpravy(7))
            karta.Close()
        End Using
        ' Card 102 is gone from the table, and its permit now carries the fixed holder, address
        ' and date 01.01.1980 while its catch names "Lovec".
        Assert.Equal({"101"}, Zaznamy("SELECT Legitimace FROM Cleni"))
        Assert.Equal({"Držitel|Trvalé bydlistě|01.01.1980"}, Zaznamy("SELECT Drzitel, Adresa, DatumNarozeni FROM Povolenky"))
        Assert.Equal({"Lovec"}, Zaznamy("SELECT Lovec FROM MimoradneUlovky"))
    End Sub

    ''' <summary>
    ''' After the middle card of three is removed without anonymising or saving, the card file moves
    ''' on to 103, and the brigade form must open for 103, not for the removed 102.
    ''' </summary>
    <Fact>
    Public Sub OdstraneniKartyBezUlozeni_DalsiKartaOtevreSveBrigady()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        Clen(103, "Karel", "Zeman")
        Dim skupina As String = Nothing
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.BindingNavigatorMoveNextItem.PerformClick()
            ' The middle card is removed, the anonymization and the save are declined.
            obsluha.Odpovedi.Enqueue("Yes") : obsluha.Odpovedi.Enqueue("No")
            karta.BindingNavigatorDeleteItem.PerformClick()
            Assert.Equal("103", karta.CisloLegitimaceLabel.Text)
            ' The group title of the brigade form names the member it was opened for, with the
            ' year 2019.
            Detail(obsluha, karta.TabPage2, karta.Button1, "BrigadyDetail", Sub(f) skupina = CType(f, BrigadyDetail).GroupBox1.Text)
            Assert.Equal("Brigády 2019 člena 103,  Karel Zeman, ", skupina)
            karta.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The photo in the Foto folder named by the card number is shown on the card, and the old
    ''' years button fills the history grid from the 2018 columns of the member and the 2018
    ''' brigade, permit and catch rows.
    ''' </summary>
    <Fact>
    Public Sub StarsiRokyNactiData_AFotografieZeSlozkyFoto()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO Brigady (IDClena, Rok, Hodiny, FormaPlneni) VALUES (101, 2018, 4, 'práce'), (101, 2018, 1.5, 'práce');" &
               "INSERT INTO Povolenky (IDClena, Rok, Kupon, Vraceno, Host) VALUES (101, 2018, '100001181111', 0, 0), (101, 2018, '100001181112', 1, 0);" &
               "INSERT INTO Ulovky (Rok, IDClena, Kupon, CelkemKS, CelkemKG) VALUES (2018, 101, '100001181111', 2, 4.5)")
        ' A 40 by 50 bitmap is written as Foto\101.jpg under the program folder, so the picture
        ' box size proves which file was loaded.
        IO.Directory.CreateDirectory(IO.Path.Combine(Slozka, "Foto"))
        Using foto As New Drawing.Bitmap(40, 50)
            foto.Save(IO.Path.Combine(Slozka, "Foto", "101.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Assert.Equal(New Drawing.Size(40, 50), karta.PictureBox1.Image.Size)
            ' The grid is emptied first, so every row read below comes from the button click.
            karta.DataGridViewStaraData.Rows.Clear()
            karta.ButtonData.PerformClick()
            ' Row index 4 holds 2018; its cells are read as strings in column order.
            Dim rok2018 = karta.DataGridViewStaraData.Rows(4).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray()
            ' The brigade hours 4 and 1,5 add up to "5,5" and the catch weight 4,5 is carried
            ' over; "Ano" comes from Znamka2018 being 1.
            Assert.Equal({"2018", "Rybáři", "Dospělí", "Člen", "Žádné", "Ano", "5,5", "1", "4,5"}, rok2018)
            ' All seeded brigades are of 2018, so the 2019 total stays "0,00".
            Assert.Equal("0,00", karta.lblBrigady2019.Text)
            karta.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A card whose 2019 state is "Ukončil" is left out by the smart filter but shown by the
    ''' all-cards filter.
    ''' </summary>
    <Fact>
    Public Sub VsechnyKarty_UkazouIKartyMimoSmartFiltr()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda", "Ukončil")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Assert.Equal(1, karta.CleniBindingSource.Count)
            karta.VšechnyKartyToolStripMenuItem.PerformClick()
            ' The all-cards filter is confirmed with its Button1, and the card form is read again
            ' from Formulare afterwards instead of using the earlier reference.
            Formulare.FiltrClenuVse.Button1.PerformClick()
            karta = Formulare.KartyClenu
            Assert.Equal(2, karta.CleniBindingSource.Count)
            Assert.Equal("Novák", karta.PrijmeniTextBox.Text)
            ' Cards keep the number order, Novák 101 first, so the next card is the ended member
            ' 102.
            karta.BindingNavigatorMoveNextItem.PerformClick()
            Assert.Equal("102", karta.CisloLegitimaceLabel.Text)
            karta.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The number dialog refuses text, zero and a number already given to another member; none is
    ''' written, and the new card stays without a number.
    ''' </summary>
    <Fact>
    Public Sub CisloLegitimace_NeplatneAObsazeneSeNezapise()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.BindingNavigatorAddNewItem.PerformClick()
            For Each cislo In {"abc", "0", "101"}
                ' Each pass registers a fresh dialog action before raising the label click;
                ' Button1 tries the number and Button2 leaves the dialog after the refusal.
                obsluha.Pri("NovaLegitimace", Sub(f)
                                                  Dim d = CType(f, NovaLegitimace)
                                                  d.TextBox1.Text = cislo
                                                  d.Button1.PerformClick()
                                                  d.Button2.PerformClick()
                                              End Sub)
                Obsluha.Udalost(karta, "CisloLegitimaceLabel_Click", karta.CisloLegitimaceLabel, EventArgs.Empty)
            Next
            ' The first two recorded messages come before the dialogs and are skipped; the
            ' remaining three are one refusal per number, the last naming the holder of 101 with
            ' his birth date.
            Assert.Equal({"Údaj musí být celé kladné číslo větší než nula!", "Údaj musí být celé kladné číslo větší než nula!",
                          "Toto číslo legitimace má již přiděleno Jan Novák, dat.nar. 15.06.1980"}, obsluha.Zpravy.Skip(2))
            Assert.Equal("", karta.CisloLegitimaceLabel.Text)
            ' "No" answers the question raised when the unsaved new card is closed, and the table
            ' still holds only card 101.
            obsluha.Odpovedi.Enqueue("No")
            karta.Close()
        End Using
        Assert.Equal({"101"}, Zaznamy("SELECT Legitimace FROM Cleni"))
    End Sub

    ' ---------------------------------------------------------------- the record forms of the card

    <Fact>
    Public Sub Brigady_PridaniZmenaOdstraneni_KartaUkazeSoucet()
        ' Member 101 starts with 2 and 3 hours in 2019; two brigades of 4,5 and 1 are added, the
        ' first record is changed from 2 to 2,5 and the second is removed, so the card shows 2,5 +
        ' 4,5 + 1 = 8,00 while member 102 keeps his 7.
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        Proved(Databaze, "INSERT INTO Brigady (IDClena, Rok, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval) VALUES " &
               "(101, 2019, 2, '2019-04-01 00:00:00', 'práce', '---', '---', '---'), (101, 2019, 3, '2019-04-02 00:00:00', 'práce', '---', '---', '---'), (102, 2019, 7, '2019-04-01 00:00:00', 'práce', '---', '---', '---')")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage2, karta.Button1, "BrigadyDetail",
                   Sub(f)
                       Dim d = CType(f, BrigadyDetail)
                       ' The brigade form lists only the current member's rows of the year, two of
                       ' the three seeded.
                       Assert.Equal(2, d.BrigadyBindingSource.Count)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       NapisADal(d.DatumTextBox, "10.5.2019")
                       NapisADal(d.HodinyTextBox, "4,5")
                       Obsluha.Vyber(d.MistoComboBox, "Revír 1")
                       Obsluha.Vyber(d.PraceComboBox, "Sekání trávy")
                       Obsluha.Vyber(d.KontrolovalComboBox, "Hospodář")
                       d.BindingNavigatorAddNewItem.PerformClick()
                       NapisADal(d.DatumTextBox, "11.5.2019")
                       NapisADal(d.HodinyTextBox, "1")
                       Obsluha.Vyber(d.MistoComboBox, "Revír 1")
                       Obsluha.Vyber(d.PraceComboBox, "Sekání trávy")
                       Obsluha.Vyber(d.KontrolovalComboBox, "Hospodář")
                       d.BrigadyBindingNavigatorSaveItem.PerformClick()
                       ' ID 1 is the 2-hour brigade and ID 2 the 3-hour one, the first two rows
                       ' inserted.
                       Na(d.BrigadyBindingSource, 1)
                       Napis(d.HodinyTextBox, "2,5")
                       d.BrigadyBindingNavigatorSaveItem.PerformClick()
                       Na(d.BrigadyBindingSource, 2)
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.BrigadyBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.Equal("8,00", karta.LabelCelkemHodin.Text)
            Assert.Equal("8,00", karta.lblBrigady2019.Text)
            ' Three brigades of member 101 remain on the card: the changed one and the two new
            ' ones.
            Assert.Equal(3, karta.BrigadyBindingSource.Count)
            karta.Close()
        End Using
        ' The new rows get IDs 4 and 5 because 1 to 3 were used by the seeded rows; each takes the
        ' place, work and checker picked from the code lists, while the changed ID 1 keeps its
        ' "---".
        Assert.Equal({"1|2,5|01.04.2019|práce|---|---|---", "4|4,5|10.05.2019|práce|Revír 1|Sekání trávy|Hospodář", "5|1|11.05.2019|práce|Revír 1|Sekání trávy|Hospodář"},
                     Zaznamy("SELECT ID, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval FROM Brigady WHERE IDClena = 101 AND Rok = 2019 ORDER BY ID"))
        Assert.Equal({"7"}, Zaznamy("SELECT Hodiny FROM Brigady WHERE IDClena = 102"))
    End Sub

    ''' <summary>
    ''' A permit is added through its date buttons and issuer, another is changed and marked
    ''' returned, and a third is removed; the new row takes the holder's number, name, address,
    ''' birth date and licence details from the card.
    ''' </summary>
    <Fact>
    Public Sub Povolenky_PridaniSTlacitkyDat_ZmenaOdstraneni()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Legitimace, Vraceno, Host) VALUES (101, 2019, '100001190001', 101, 0, 0), (101, 2019, '100001190002', 101, 0, 0)")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage3, karta.Button2, "PovolenkyDetail",
                   Sub(f)
                       Dim d = CType(f, PovolenkyDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       ' The new record is placed after the two existing ones, at zero-based
                       ' position 2.
                       Assert.Equal(2, d.PovolenkyBindingSource.Position)
                       NapisADal(d.KuponTextBox, "100001190003")
                       d.Button1.PerformClick()
                       d.Button4.PerformClick()
                       d.Button6.PerformClick()
                       Obsluha.Vyber(d.PovolenkuVydalComboBox, "Pokladní Eva")
                       d.PovolenkyBindingNavigatorSaveItem.PerformClick()
                       Na(d.PovolenkyBindingSource, 1)
                       Obsluha.Vyber(d.PovolenkuVydalComboBox, "Pokladní Eva")
                       d.Button7.PerformClick()
                       d.VracenoCheckBox.Focus()
                       d.VracenoCheckBox.Checked = True
                       d.PovolenkyBindingNavigatorSaveItem.PerformClick()
                       Na(d.PovolenkyBindingSource, 2)
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.PovolenkyBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            ' Of the 2019 permits left, ID 1 is returned and ID 2 removed, so only the new ID 3 is
            ' unreturned: "1".
            Assert.Equal("1", karta.lblNevraceneSumare2019.Text)
            Assert.Equal(2, karta.PovolenkyBindingSource.Count)
            karta.Close()
        End Using
        ' The saved rows show ID 1 ending on 30.11.2019 after Button7 and the new permit running
        ' 01.01.2019 to 31.12.2019 with today's issue date; ID 1 has no start date, shown as an
        ' empty field.
        Assert.Equal({"1|100001190001||30.11.2019||True|Pokladní Eva", "3|100001190003|01.01.2019|31.12.2019|" & Today.ToString("dd.MM.yyyy") & "|False|Pokladní Eva"},
                     Zaznamy("SELECT ID, Kupon, PlatnostOd, PlatnostDo, DatumVydani, Vraceno, PovolenkuVydal FROM Povolenky ORDER BY ID"))
        Assert.Equal({"101|Jan Novák|Lesní 12, Frýdek, 73801|15.06.1980|A123|MěÚ Frýdek|31.12.2099|Demoverze|2019"},
                     Zaznamy("SELECT Legitimace, Drzitel, Adresa, DatumNarozeni, ListekCislo, ListekVydal, ListekPlatnost, ZMO, Rok FROM Povolenky WHERE ID = 3"))
    End Sub

    ''' <summary>
    ''' The demo licence allows ten permits in a year in the whole file, not per member: the ten
    ''' seeded 2019 permits belong to IDClena 999, which is no card, and still block the first
    ''' permit of member 101.
    ''' </summary>
    <Fact>
    Public Sub Demoverze_JedenactouPovolenkuRokuNezalozi()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        For i = 1 To 10
            ' The coupon numbers differ only in their last two digits, "01" to "10".
            Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Vraceno, Host) VALUES (999, 2019, ?, 0, 0)", "1000011900" & i.ToString("00"))
        Next
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage3, karta.Button2, "PovolenkyDetail",
                   Sub(f)
                       Dim d = CType(f, PovolenkyDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       ' The refused new permit leaves the member's list empty.
                       Assert.Equal(0, d.PovolenkyBindingSource.Count)
                   End Sub)
            Assert.StartsWith("Lituji, ale aplikace běží v režimu demoverze,", obsluha.Zpravy.Last())
            karta.Close()
        End Using
        Assert.Equal(10L, Hodnota(Databaze, "SELECT COUNT(*) FROM Povolenky"))
    End Sub

    <Fact>
    Public Sub Platby_ZCiselnikuPlateb_DokladSeUkaze_ZmenaOdstraneni()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, Doklad, Hotovost) VALUES (101, 2019, 'Starý dluh', 50, 0, '2019-01-05 00:00:00', '201900001', 0), (101, 2019, 'Omyl', 10, 0, '2019-01-06 00:00:00', '201900001', 0)")
        Dim doklad As DataTable = Nothing
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage7, karta.Button3, "PlatbyDetail",
                   Sub(f)
                       Dim d = CType(f, PlatbyDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       ' The price list dialog is answered by making the row whose first cell is
                       ' "Členský příspěvek" current and confirming with Button1.
                       obsluha.Pri("PlatbaNacteniCiselnik", Sub(c)
                                                                Dim seznam = CType(c, PlatbaNacteniCiselnik).CiselnikDataGridView
                                                                seznam.CurrentCell = seznam.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "Členský příspěvek").Cells(0)
                                                                CType(c, PlatbaNacteniCiselnik).Button1.PerformClick()
                                                            End Sub)
                       d.Button3.PerformClick()
                       d.Button1.PerformClick()
                       NapisADal(d.DokladTextBox, "201900002")
                       Obsluha.Vyber(d.PokladniComboBox, "Pokladní Eva")
                       d.PlatbyBindingNavigatorSaveItem.PerformClick()
                       ' The queued "Yes" answers the question raised by the receipt print button,
                       ' and the report window registered next hands over the data of the report
                       ' it was given.
                       obsluha.Odpovedi.Enqueue("Yes")
                       obsluha.Pri("TiskoveSestavy", Sub(t)
                                                         doklad = CType(CType(t, TiskoveSestavy).CrystalReportViewer1.ReportSource, ReportDocument).Data
                                                         t.Close()
                                                     End Sub)
                       d.Button4.PerformClick()
                       Na(d.PlatbyBindingSource, 1)
                       Napis(d.CastkaPrijemTextBox, "60")
                       d.PlatbyBindingNavigatorSaveItem.PerformClick()
                       Na(d.PlatbyBindingSource, 2)
                       obsluha.Odpovedi.Enqueue("Yes")
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.PlatbyBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.Equal("560,00", karta.LabelPrijem.Text)
            Assert.Equal(2, karta.PlatbyBindingSource.Count)
            karta.Close()
        End Using
        ' The new payment gets ID 3 and the receipt number typed into the form; the changed first
        ' row keeps its receipt 201900001.
        Assert.Equal({"1|Starý dluh|60|0|201900001", "3|Členský příspěvek|500|0|201900002"},
                     Zaznamy("SELECT ID, TextPopis, CastkaPrijem, CastkaVydej, Doklad FROM Platby ORDER BY ID"))
        ' The payer field is filled from the card as number, name and a trailing comma, the date
        ' is today and the cashier is the one picked.
        Assert.Equal({"101|2019|" & Today.ToString("dd.MM.yyyy") & "|101,  Jan Novák, |Pokladní Eva|True"},
                     Zaznamy("SELECT IDClena, Rok, Datum, PlatilPrevzal, Pokladni, Hotovost FROM Platby WHERE ID = 3"))
        ' The report holds just the one new payment, with its receipt number, text, amount, method
        ' and cashier.
        Assert.Equal(1, doklad.Rows.Count)
        Assert.Equal({"201900002", "Členský příspěvek", "500", "Převodem", "Pokladní Eva"},
                     {CStr(doklad.Rows(0)("Doklad")), CStr(doklad.Rows(0)("TextPopis")), CStr(doklad.Rows(0)("CastkaPrijem")), CStr(doklad.Rows(0)("ZpusobPlatby")), CStr(doklad.Rows(0)("Pokladni"))})
    End Sub

    <Fact>
    Public Sub BezCiselnikuPlatebRokuSePlatbyAniObsluhaNeotevrou()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "UPDATE CiselnikPlatby SET PlatnostRok = 2018")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.TabControl1.SelectedTab = karta.TabPage7
            karta.Button3.PerformClick()
            karta.ObsluhaToolStripMenuItem.PerformClick()
            ' The first two messages come before these clicks; the next two are one refusal each.
            Assert.Equal({"Nemáte naplněný číselník Platby pro tento rok! Nelze pokračovat....", "Nemáte naplněný číselník Platby pro tento rok! Nelze pokračovat...."}, obsluha.Zpravy.Skip(2))
            Assert.True(karta.Visible)
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is PlatbyDetail OrElse TypeOf f Is Ryby17.Obsluha)
            ' A new card without a number yet.
            karta.BindingNavigatorAddNewItem.PerformClick()
            karta.ObsluhaToolStripMenuItem.PerformClick()
            Assert.Equal("Nelze otevřít obsluhu člena, protože nemá dokončené založení (uložení) karty člena!", obsluha.Zpravy.Last())
            karta.Close()
        End Using
    End Sub

    ''' <summary>A catch of 2019 on a permit of the member, as NoveUlovky writes it.</summary>
    Private Sub Ulovek(idClena As Long, kupon As String, kaprKs As Integer, kaprKg As Single)
        ' Every fish name of the NazvyRyb enum except "docházky" gives a KS and a KG column; only
        ' Kapr gets values, and the totals equal the Kapr values.
        Dim sloupce = [Enum].GetNames(GetType(NazvyRyb)).Where(Function(r) r <> "docházky").ToList()
        ' Str always writes the decimal point, so 4.5 goes into the SQL as "4.5" whatever the
        ' culture; the river 471001 and 3 visits are fixed for every row.
        Proved(Databaze, "INSERT INTO Ulovky (Rok, IDClena, Kupon, Revir, Podrevir, Dochazky, " & String.Join(", ", sloupce.Select(Function(r) r & "KS, " & r & "KG")) & ", CelkemKS, CelkemKG) VALUES (2019, ?, ?, 471001, 0, 3, " &
               String.Join(", ", sloupce.Select(Function(r) If(r = "Kapr", kaprKs & ", " & Str(kaprKg), "0, 0"))) & ", ?, ?)", idClena, kupon, kaprKs, kaprKg)
    End Sub

    <Fact>
    Public Sub Ulovky_ZmenaAOdstraneni_KartaUkazeSoucet()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Ulovek(101, "100001191234", 2, 4.5)
        Ulovek(101, "100001191235", 1, 2)
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage8, karta.Button4, "UlovkyDetail",
                   Sub(f)
                       Dim d = CType(f, UlovkyDetail)
                       Na(d.UlovkyBindingSource, 1)
                       NapisADal(d.KaprKSTextBox, "3")
                       NapisADal(d.KaprKGTextBox, "6,5")
                       Napis(d.LinKSTextBox, "1")
                       Napis(d.LinKGTextBox, "0,5")
                       d.UlovkyBindingNavigatorSaveItem.PerformClick()
                       Na(d.UlovkyBindingSource, 2)
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.UlovkyBindingNavigatorSaveItem.PerformClick()
                       d.Button1.PerformClick()
                   End Sub)
            karta.TabControl1.SelectedTab = karta.TabPage8
            ' The totals are read with the catches tab selected; the kilograms show one decimal,
            ' "7,0".
            Assert.Equal({"4", "7,0"}, {karta.LabelCelkemKS.Text, karta.LabelCelkemKG.Text})
            karta.Close()
        End Using
        Assert.Equal({"1|3|6,5|1|0,5|4|7"}, Zaznamy("SELECT ID, KaprKS, KaprKG, LinKS, LinKG, CelkemKS, CelkemKG FROM Ulovky"))
    End Sub

    <Fact>
    Public Sub Ulovky_ChybnyKuponNedovoliFormularZavrit()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Ulovek(101, "100001191234", 2, 4.5)
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage8, karta.Button4, "UlovkyDetail",
                   Sub(f)
                       Dim d = CType(f, UlovkyDetail)
                       Napis(d.KuponTextBox, "1000011812")
                       d.UlovkyBindingNavigatorSaveItem.PerformClick()
                       d.Button1.PerformClick()
                       Assert.True(d.Visible)
                       Napis(d.KuponTextBox, "100011801234")
                       d.UlovkyBindingNavigatorSaveItem.PerformClick()
                       d.Button1.PerformClick()
                       Assert.True(d.Visible)
                       Napis(d.KuponTextBox, "100011901234")
                       d.UlovkyBindingNavigatorSaveItem.PerformClick()
                       d.Button1.PerformClick()
                       Assert.False(d.Visible)
                   End Sub)
            ' Only messages starting "Chyba" are compared, one for each refused coupon; the
            ' accepted third gives none.
            Assert.Equal({"Chyba v čísle kuponu povolenky (číslo musí být 12i místné)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář",
                          "Chyba v čísle kuponu povolenky (neodpovídá rok platnosti)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář"}, obsluha.Zpravy.Where(Function(z) z.StartsWith("Chyba")))
            karta.Close()
        End Using
        Assert.Equal({"100011901234"}, Zaznamy("SELECT Kupon FROM Ulovky"))
    End Sub

    <Fact>
    Public Sub KarnaOpatreni_PridaniBezPlatiDo_ZmenaOdstraneni()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO KarnaOpatreni (IDClena, Organ, Opatreni, Odklad, Datum) VALUES (101, 'Výbor', 'Důtka', 'bez odkladu', '2018-03-01 00:00:00'), (101, 'Výbor', 'Pokuta', '', '2018-04-01 00:00:00')")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage4, karta.Button5, "KarnaOpatreniDetail",
                   Sub(f)
                       Dim d = CType(f, KarnaOpatreniDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       ' All six fields get the focus and the Enter handler in turn, but only four
                       ' get text, so the handler also runs over the empty delay and end date
                       ' fields.
                       For Each pole In {d.OrganTextBox, d.OpatreniTextBox, d.OdkladTextBox, d.DatumTextBox, d.DuvodTextBox, d.PlatiDoTextBox}
                           pole.Focus()
                           If pole Is d.OrganTextBox Then pole.Text = "Kárná komise"
                           If pole Is d.OpatreniTextBox Then pole.Text = "Zákaz lovu"
                           If pole Is d.DatumTextBox Then pole.Text = "1.3.2019"
                           If pole Is d.DuvodTextBox Then pole.Text = "Lov bez povolenky"
                           Obsluha.Udalost(d, "PohybFocusu", pole, New KeyEventArgs(Keys.Enter))
                       Next
                       d.Button1.PerformClick()
                       d.KarnaOpatreniBindingNavigatorSaveItem.PerformClick()
                       Na(d.KarnaOpatreniBindingSource, 1)
                       Napis(d.OpatreniTextBox, "Důtka s výstrahou")
                       d.KarnaOpatreniBindingNavigatorSaveItem.PerformClick()
                       Na(d.KarnaOpatreniBindingSource, 2)
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.KarnaOpatreniBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.Equal(2, karta.KarnaOpatreniBindingSource.Count)
            karta.Close()
        End Using
        ' Both the seeded ID 1 and the new ID 3 read "bez odkladu", and neither has a PlatiDo.
        Assert.Equal({"1|Výbor|Důtka s výstrahou|bez odkladu|01.03.2018||", "3|Kárná komise|Zákaz lovu|bez odkladu|01.03.2019|Lov bez povolenky|"},
                     Zaznamy("SELECT ID, Organ, Opatreni, Odklad, Datum, Duvod, PlatiDo FROM KarnaOpatreni ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub Vyznamenani_PridaniZmenaOdstraneni()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO Vyznamenani (IDClena, Vyznamenani, Datum, Duvod) VALUES (101, 'Čestné uznání', '2018-03-01 00:00:00', 'Brigády'), (101, 'Čestné uznání', '2018-05-01 00:00:00', 'Omyl')")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage5, karta.Button6, "VyznamenaniDetail",
                   Sub(f)
                       Dim d = CType(f, VyznamenaniDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       Obsluha.Vyber(d.VyznamenaniComboBox, "Odznak za dlouholeté členství")
                       NapisADal(d.DatumTextBox, "2.4.2019")
                       Napis(d.DuvodTextBox, "40 let v MO")
                       d.VyznamenaniBindingNavigatorSaveItem.PerformClick()
                       Na(d.VyznamenaniBindingSource, 1)
                       Napis(d.DuvodTextBox, "Brigády na revíru")
                       d.VyznamenaniBindingNavigatorSaveItem.PerformClick()
                       Na(d.VyznamenaniBindingSource, 2)
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.VyznamenaniBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.Equal(2, karta.VyznamenaniBindingSource.Count)
            karta.Close()
        End Using
        Assert.Equal({"1|Čestné uznání|01.03.2018|Brigády na revíru", "3|Odznak za dlouholeté členství|02.04.2019|40 let v MO"},
                     Zaznamy("SELECT ID, Vyznamenani, Datum, Duvod FROM Vyznamenani WHERE IDClena = 101 ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub Poznamky_PridaniZmenaOdstraneni()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO Poznamky (IDClena, Datum, Poznamka) VALUES (101, '2018-03-01 00:00:00', 'Volat ráno'), (101, '2018-05-01 00:00:00', 'Omyl')")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Detail(obsluha, karta.TabPage6, karta.Button7, "PoznamkyDetail",
                   Sub(f)
                       Dim d = CType(f, PoznamkyDetail)
                       d.BindingNavigatorAddNewItem.PerformClick()
                       Napis(d.PoznamkaTextBox, "Nový telefon")
                       d.PoznamkyBindingNavigatorSaveItem.PerformClick()
                       Na(d.PoznamkyBindingSource, 1)
                       Napis(d.PoznamkaTextBox, "Volat večer")
                       d.PoznamkyBindingNavigatorSaveItem.PerformClick()
                       Na(d.PoznamkyBindingSource, 2)
                       d.BindingNavigatorDeleteItem.PerformClick()
                       d.PoznamkyBindingNavigatorSaveItem.PerformClick()
                   End Sub)
            Assert.Equal(2, karta.PoznamkyBindingSource.Count)
            karta.Close()
        End Using
        Assert.Equal({"1|01.03.2018|Volat večer", "3|" & Today.ToString("dd.MM.yyyy") & "|Nový telefon"},
                     Zaznamy("SELECT ID, Datum, Poznamka FROM Poznamky ORDER BY ID"))
    End Sub

    ' ---------------------------------------------------------------- returned reports, Obsluha and new card number

    <Fact>
    Public Sub ZaznamVraceniVykazu_ZatrzenyVykazSeUlozi()
        Ciselniky()
        ' Only 2019 permits count: the two unreturned 2019 coupons give "2" on the card and two
        ' grid rows, and the 2018 coupon is left out of both.
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Legitimace, Vraceno, Host) VALUES (101, 2019, '100001190001', 101, 0, 0), (101, 2019, '100001190002', 101, 0, 0), (101, 2018, '100001180001', 101, 0, 0)")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Assert.Equal("2", karta.lblNevraceneSumare2019.Text)
            obsluha.Pri("ZaznamVraceniVykazuUlovkuDochazek", Sub(f)
                                                                 Dim d = CType(f, ZaznamVraceniVykazuUlovkuDochazek)
                                                                 Dim mrizka = d.PovolenkyDataGridView
                                                                 Assert.Equal(2, mrizka.Rows.Count)
                                                                 ' A click on the tick box of the second permit, as the mouse gives it.
                                                                 Dim bunka = mrizka.GetCellDisplayRectangle(4, 1, False)
                                                                 Dim stisk As New MouseEventArgs(MouseButtons.Left, 1, bunka.X + bunka.Width \ 2, bunka.Y + bunka.Height \ 2, 0)
                                                                 ' The protected DataGridView mouse handlers are
                                                                 ' invoked through reflection in the order a real
                                                                 ' click raises them, so the tick box changes through
                                                                 ' the grid's own mouse handling.
                                                                 For Each udalost In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                                                                     GetType(DataGridView).GetMethod(udalost, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mrizka, {stisk})
                                                                 Next
                                                                 d.PovolenkyBindingNavigatorSaveItem.PerformClick()
                                                             End Sub)
            karta.ZáznamVráceníVýkazuToolStripMenuItem.PerformClick()
            Assert.Equal("1", karta.lblNevraceneSumare2019.Text)
            karta.Close()
        End Using
        ' Only the clicked coupon is saved as returned; the other 2019 coupon and the 2018 one
        ' stay unreturned.
        Assert.Equal({"100001190001|False", "100001190002|True", "100001180001|False"}, Zaznamy("SELECT Kupon, Vraceno FROM Povolenky ORDER BY ID"))
    End Sub

    ''' <summary>Opens the counter service from the card of the member.</summary>
    Private Shared Function OtevriObsluhu(karta As KartyClenu) As Ryby17.Obsluha
        ' The service form is read from Formulare after the click that opens it.
        karta.ObsluhaToolStripMenuItem.PerformClick()
        Return Formulare.Obsluha
    End Function

    <Fact>
    Public Sub Obsluha_PovolenkaPlatbaZnamkaABrigady_DokladAPotisk_KartaSeVrati()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "UPDATE Nastaveni SET Zadne2018 = 10;" &
               "INSERT INTO Brigady (IDClena, Rok, Hodiny, FormaPlneni) VALUES (101, 2018, 4, 'práce');" &
               "INSERT INTO Povolenky (IDClena, Rok, Kupon, Legitimace, Vraceno, Host) VALUES (101, 2018, '100001181111', 101, 0, 0)")
        Dim doklad As DataTable = Nothing
        Dim potisk As String = Nothing
        Using obsluha = Pripoj()
            Dim o = OtevriObsluhu(OtevriKarty())
            Assert.Equal({"Jan Novák", "Lesní 12, Frýdek, 73801", "101"}, {o.LabelClen.Text, o.LabelAdresa.Text, o.LabelLegitimace.Text})
            Assert.Equal({"Členská známka 2019", "Nevrácené výkazy : 100001181111, ", "Chybí hodin brigád - 6"}, {o.LabelZnamka.Text, o.LabelPovolenky.Text, o.LabelBrigady.Text})
            ' The typed coupon fills the validity fields with 1.1.2019 and 31.12.2019.
            Napis(o.TextBoxKupon1, "101011900001")
            Assert.Equal({"1.1.2019", "31.12.2019"}, {o.TextBoxPlatiOd1.Text, o.TextBoxPlatiDo1.Text})
            Obsluha.Vyber(o.ComboBoxText1, "Členský příspěvek")
            Assert.Equal("500,00", o.LabelPrijem.Text)
            Napis(o.TextBoxDoklad, "201900001")
            o.CheckBoxPrispevky.Checked = True
            Napis(o.TextBoxBrigady1, "6")
            Napis(o.TextBoxDatum, "15.3.2019")
            o.ComboBox1.SelectedIndex = 0
            obsluha.Zpravy.Clear()
            ' "OK" closes the done notice and "Yes" answers the print question; after clearing,
            ' exactly these two messages are recorded.
            obsluha.Odpovedi.Enqueue("OK") : obsluha.Odpovedi.Enqueue("Yes")
            obsluha.Pri("TiskoveSestavy", Sub(t)
                                              doklad = CType(CType(t, TiskoveSestavy).CrystalReportViewer1.ReportSource, ReportDocument).Data
                                              t.Close()
                                          End Sub)
            obsluha.Pri("PotiskPovolenek", Sub(p)
                                               potisk = CType(p, PotiskPovolenek).LabelKupon1.Text
                                               CType(p, PotiskPovolenek).Button3.PerformClick()
                                           End Sub)
            o.Button16.PerformClick()
            Assert.Equal({"Hotovo!", "Vytisknout platební doklad č. 201900001?"}, obsluha.Zpravy)
            Assert.Equal("101011900001", potisk)
            Dim karta = Formulare.KartyClenu
            Assert.True(karta.Visible)
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            Assert.True(karta.Znamka2019CheckBox.Checked)
            karta.Close()
        End Using
        Assert.Equal({"101|2019|Jan Novák|101|Lesní 12, Frýdek, 73801|15.06.1980|01.01.2019|31.12.2019|False|A123|MěÚ Frýdek|31.12.2099|Pokladní Eva|15.03.2019|False"},
                     Zaznamy("SELECT IDClena, Rok, Drzitel, Legitimace, Adresa, DatumNarozeni, PlatnostOd, PlatnostDo, Vraceno, ListekCislo, ListekVydal, ListekPlatnost, PovolenkuVydal, DatumVydani, Host FROM Povolenky WHERE Kupon = '101011900001'"))
        ' The 6 missing hours are written as a 2018 brigade of form "platba" next to the 4 worked
        ' hours.
        Assert.Equal({"101|2018|4|práce", "101|2018|6|platba"}, Zaznamy("SELECT IDClena, Rok, Hodiny, FormaPlneni FROM Brigady ORDER BY ID"))
        Assert.Equal({"101|2019|Členský příspěvek|500|0|15.03.2019|101, Jan Novák|False|201900001|Pokladní Eva"},
                     Zaznamy("SELECT IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni FROM Platby"))
        Assert.Equal("True", CStr(Hodnota(Databaze, "SELECT Znamka2019 FROM Cleni")))
        ' The stamp time is written at the save, so it is within the last five minutes.
        Assert.True(CDate(Hodnota(Databaze, "SELECT CasZnamka2019 FROM Cleni")) > Date.Now.AddMinutes(-5))
        Assert.Equal({"201900001|Členský příspěvek|500|Hotově"}, doklad.Rows.Cast(Of DataRow).Select(Function(r) r("Doklad") & "|" & r("TextPopis") & "|" & r("CastkaPrijem") & "|" & r("ZpusobPlatby")))
    End Sub

    <Fact>
    Public Sub Obsluha_Generuj_DuplicitniKupon_ChybiVydal_VraceniVykazu()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Legitimace, Vraceno, Host) VALUES (102, 2019, '101011900007', 102, 0, 0), (101, 2018, '100001181111', 101, 0, 0);" &
               "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Doklad) VALUES (102, 2019, 'Členský příspěvek', 500, 0, '201900007')")
        Using obsluha = Pripoj()
            Dim o = OtevriObsluhu(OtevriKarty())
            ' The "Yes" answers the question raised by Button25 before it writes the number.
            obsluha.Odpovedi.Enqueue("Yes")
            o.Button25.PerformClick()
            Assert.Equal("201900008", o.TextBoxDoklad.Text)

            Napis(o.TextBoxKupon1, "101011900007")
            o.ComboBox1.SelectedIndex = -1
            o.Button16.PerformClick()
            Assert.Equal("Pro uložení záznamů je třeba zvolit (doplnit) údaj Povolenku vydal a platby přijal!", obsluha.Zpravy.Last())
            o.ComboBox1.SelectedIndex = 0
            o.Button16.PerformClick()
            Assert.Equal("POZOR! Povolenka s číslem kuponu 101011900007 již byla vydána držiteli s číslem legitimace 102!", obsluha.Zpravy.Last())
            ' Neither refused save added a permit: the two seeded rows remain.
            Assert.Equal(2L, Hodnota(Databaze, "SELECT COUNT(*) FROM Povolenky"))
            ' Issued on a day after the state licence ends (31.12.2099): refused and nothing saved.
            Napis(o.TextBoxKupon1, "101011900001")
            Napis(o.TextBoxDatum, "1.1.2100")
            o.Button16.PerformClick()
            Assert.Equal("Nelze vydat povolenku k lovu ryb na státní rybářský lístek s prošlou dobou platnosti!", obsluha.Zpravy.Last())
            Assert.Equal(2L, Hodnota(Databaze, "SELECT COUNT(*) FROM Povolenky"))

            ' The first coupon belongs to member 102, so it is refused; the second is the member's
            ' own 2018 coupon and is marked returned.
            obsluha.Pri("VraceniVykazuUlovku", Sub(v)
                                                   Dim d = CType(v, VraceniVykazuUlovku)
                                                   d.TextBox1.Text = "101011900007"
                                                   d.Button1.PerformClick()
                                                   d.TextBox1.Text = "100001181111"
                                                   d.Button1.PerformClick()
                                               End Sub)
            o.Button30.PerformClick()
            Assert.Equal("Povolenky s hledaným číslem kuponu nebyla danému člena vydána!", obsluha.Zpravy.Last())
            ' With the one unreturned coupon returned, the service shows none left.
            Assert.Equal("Nevrácené výkazy - 0", o.LabelPovolenky.Text)
            Assert.Equal("True", CStr(Hodnota(Databaze, "SELECT Vraceno FROM Povolenky WHERE Kupon = '100001181111'")))
            Assert.True(o.Visible)
            ' Button13 leaves the service and the card file is visible again.
            o.Button13.PerformClick()
            Assert.True(Formulare.KartyClenu.Visible)
            Formulare.KartyClenu.Close()
        End Using
        ' None of the attempts saved a 2019 permit for member 101.
        Assert.Equal(0L, Hodnota(Databaze, "SELECT COUNT(*) FROM Povolenky WHERE IDClena = 101 AND Rok = 2019"))
    End Sub

    <Fact>
    Public Sub NovaLegitimace_PreneseZaznamyVsechTabulekIFotografii()
        Ciselniky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        For Each tabulka In {"Brigady", "Ulovky", "Platby", "Poznamky", "KarnaOpatreni", "Vyznamenani"}
            Proved(Databaze, "INSERT INTO " & tabulka & " (IDClena) VALUES (101), (102)")
        Next
        ' The permits are seeded apart because they carry the number twice, in IDClena and in
        ' Legitimace.
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Legitimace, Rok, Kupon) VALUES (101, 101, 2019, '1'), (102, 102, 2019, '2')")
        Dim foto = IO.Path.Combine(Slozka, "Foto")
        IO.Directory.CreateDirectory(foto)
        ' The photo is plain text so its content can be compared after the rename.
        IO.File.WriteAllText(IO.Path.Combine(foto, "101.jpg"), "foto 101")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            obsluha.Pri("NovaLegitimace", Sub(f)
                                              Dim d = CType(f, NovaLegitimace)
                                              ' For a saved card the dialog shows the current
                                              ' number 101 and keeps GroupBox1 hidden.
                                              Assert.Equal("101", d.LabelPuvodniCislo.Text)
                                              Assert.False(d.GroupBox1.Visible)
                                              d.TextBox1.Text = "555"
                                              d.Button1.PerformClick()
                                          End Sub)
            ' Two "Yes" answers confirm the change of number.
            obsluha.Odpovedi.Enqueue("Yes") : obsluha.Odpovedi.Enqueue("Yes")
            Obsluha.Udalost(karta, "CisloLegitimaceLabel_Click", karta.CisloLegitimaceLabel, EventArgs.Empty)
            Assert.Equal("555", karta.CisloLegitimaceLabel.Text)
            Assert.Equal("Změna čísla legitimace ve všech záznamech člena byla dokončena! Včetně převodu souboru fotografie (pokud existovala). ", obsluha.Zpravy.Last())
            karta.Close()
        End Using
        Assert.Equal({"102", "555"}, Zaznamy("SELECT Legitimace FROM Cleni ORDER BY Legitimace"))
        For Each tabulka In {"Brigady", "Ulovky", "Platby", "Poznamky", "KarnaOpatreni", "Vyznamenani"}
            Assert.Equal({"555", "102"}, Zaznamy("SELECT IDClena FROM " & tabulka & " ORDER BY ID"))
        Next
        Assert.Equal({"555|555", "102|102"}, Zaznamy("SELECT IDClena, Legitimace FROM Povolenky ORDER BY ID"))
        ' The photo now lives only under the new number, with its content unchanged.
        Assert.Equal("foto 101", IO.File.ReadAllText(IO.Path.Combine(foto, "555.jpg")))
        Assert.False(IO.File.Exists(IO.Path.Combine(foto, "101.jpg")))
    End Sub

End Class
