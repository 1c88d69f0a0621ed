Imports CrystalDecisions.CrystalReports.Engine
Imports Ryby17

''' <summary>
''' The jobs of the menus Brigády, Povolenky, Úlovky and Platby: each started from the
''' main window's menu, run through the program's own forms, checked in Data17.mdb and in the
''' rows the report window shows.
''' </summary>
Public Class PovolenkyUlovkyPlatbyTests
    Inherits TestProgramu

    ''' <summary>A test that fails with a record form open must not wait for an answer to its "save changes?" question.</summary>
    Public Overrides Sub Dispose()
        ' The base disposal runs inside its own Obsluha, which holds no queued answers, so any
        ' question raised while the test's forms close is taken by that Obsluha rather than
        ' waiting for a user.
        Using New Obsluha()
            MyBase.Dispose()
        End Using
    End Sub

    ''' <summary>A member of the club in 2019.</summary>
    Private Sub Clen(legitimace As Long, jmeno As String, prijmeni As String, Optional skupina As String = "---")
        ' The birth date is always 1 May 1980. Assertions elsewhere expect it as "01.05.1980", for
        ' example in the member label of the brigade form and in the warning that a card number
        ' belongs to a member. The default group "---" keeps a member out of any group filter,
        ' such as "Výbor".
        Proved(Databaze, "INSERT INTO Cleni (Legitimace, Jmeno, Prijmeni, DatumNarozeni, StavClenstvi2019, Skupina2019) VALUES (?, ?, ?, '1980-05-01 00:00:00', 'Člen', ?)", legitimace, jmeno, prijmeni, skupina)
    End Sub

    ''' <summary>Types into a field as a user does: the field takes the focus, then gets its text.</summary>
    Private Shared Sub Napis(pole As Control, text As String)
        ' Setting ActiveControl first lets the form's own focus-entry handling run before the text
        ' changes, in the same order a typing user causes. Forms that validate or look things up
        ' as a field is filled see the field as the current one.
        pole.FindForm().ActiveControl = pole
        pole.Text = text
    End Sub

    ''' <summary>The rows the report window shows now.</summary>
    Private Shared Function Sestava() As DataTable
        ' Reads whatever ReportSource the viewer holds now, so it always reflects the last report
        ' opened. A report opened earlier in the same test is no longer reachable through it. A
        ' source that is not a ReportDocument makes the CType throw.
        Return CType(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource, ReportDocument).Data
    End Function

    ''' <summary>The rows of a query, each as its values joined by "|" (dates and numbers as CStr gives them).</summary>
    Private Function Zaznamy(sql As String, ParamArray hodnoty() As Object) As List(Of String)
        ' Nulls become empty strings, and every other value goes through CStr, so the expected
        ' strings follow the running culture. Dates come out as "06.04.2019", decimals as "2,5"
        ' and Booleans as "True" or "False". Columns are joined in the order the SELECT lists
        ' them.
        Return Radky(Databaze, sql, hodnoty).Select(Function(r) String.Join("|", r.Select(Function(v) If(IsDBNull(v), "", CStr(v))))).ToList()
    End Function

    ''' <summary>A text the report window gave the report as a parameter.</summary>
    Private Shared Function Parametr(nazev As String) As String
        ' Looks the parameter up on the report currently in the viewer, so it must be called after
        ' the filter that produced the report and before another report replaces it.
        Return CStr(CType(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource, ReportDocument).Parametry(nazev))
    End Function

    ''' <summary>One column of a table, each value trimmed.</summary>
    Private Shared Function Sloupec(tabulka As DataTable, nazev As String) As List(Of String)
        ' CStr throws on a DBNull cell, so this helper only suits columns the report always fills.
        ' Trim strips the padding that report columns may carry, so values compare as "101" rather
        ' than with spaces.
        Return tabulka.Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r(nazev)))).ToList()
    End Function

    ''' <summary>The messages shown since the program started (the update and demo messages left out).</summary>
    Private Shared Function Hlaseni(obsluha As Obsluha) As List(Of String)
        ' Exactly two messages are dropped from the front. If the start-up produced a different
        ' number, real messages would be lost or extra ones kept, and every list comparison built
        ' on this helper would shift.
        Return obsluha.Zpravy.Skip(2).ToList()
    End Function

    ' ---------------------------------------------------------------- Brigády

    <Fact>
    Public Sub ZapisBrigad_HodinyPodleLegitimaceDoBrigad()
        Clen(101, "Jan", "Novák")
        ' Each code list gets a single entry, so selecting index 0 in each combo box later picks
        ' exactly these values.
        Proved(Databaze, "INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('Revír'); INSERT INTO CiselnikPrace (Prace) VALUES ('sečení'); INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Hospodář')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZápisBrigádToolStripMenuItem.PerformClick()
            Dim f = Formulare.ZapisBrigadClenu
            f.TextBox1.Text = "101"
            ' The label is filled as soon as the card number is typed: first name, surname and the
            ' birth date from Clen, with no button press needed.
            Assert.Equal("Jan Novák - 01.05.1980", f.lblJmenoClena.Text)
            f.PraceComboBox.SelectedIndex = 0
            f.MistoComboBox.SelectedIndex = 0
            f.KontrolovalComboBox.SelectedIndex = 0
            f.TextBox2.Text = "2,5"
            f.TextBox3.Text = "6.4.2019"
            ' One click of Button1 both validates and saves. The check box text then shows the
            ' saved entry, starting with card number and name.
            f.Button1.PerformClick()
            Assert.StartsWith("101 - Jan Novák", f.TextBoxKontrola.Text)
        End Using
        ' Rok 2019 is not typed anywhere but comes from the program's processing year. FormaPlneni
        ' is stored as "práce" without the test choosing it, and the typed "6.4.2019" is stored as
        ' a full date.
        Assert.Equal({"101|2019|2,5|06.04.2019|práce|Revír|sečení|Hospodář"}, Zaznamy("SELECT IDClena, Rok, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval FROM Brigady"))
    End Sub

    ''' <summary>Two members with brigades in 2019 and their code lists.</summary>
    Private Sub Brigady()
        ' Member 101 is in the group "Výbor" and member 102 is in the age group "Děti". These are
        ' the two facts the group filters below rely on.
        Clen(101, "Jan", "Novák", "Výbor")
        Clen(102, "Petr", "Svoboda")
        Proved(Databaze, "UPDATE Cleni SET VekovaSkupina2019 = 'Děti' WHERE Legitimace = 102")
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Výbor'); INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('Revír'), ('Chata'); " &
               "INSERT INTO CiselnikPrace (Prace) VALUES ('sečení'), ('úklid'); INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Hospodář'), ('Předseda')")
        ' Rows for 2019: 101 has 3 hours of work and 2 hours paid instead, and 102 has 4 hours of
        ' work. The 2018 row of 102, 9 hours, must never appear in a 2019 report, so any total
        ' that includes it shows a year filter failing.
        Proved(Databaze, "INSERT INTO Brigady (IDClena, Rok, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval) VALUES " &
               "(101, 2019, 3, '2019-04-06 00:00:00', 'práce', 'Revír', 'sečení', 'Hospodář'), (101, 2019, 2, '2019-04-07 00:00:00', 'platba', 'Revír', 'sečení', 'Hospodář'), " &
               "(102, 2019, 4, '2019-05-01 00:00:00', 'práce', 'Chata', 'úklid', 'Předseda'), (102, 2018, 9, '2018-05-01 00:00:00', 'práce', 'Chata', 'úklid', 'Předseda')")
    End Sub

    ''' <summary>
    ''' Each filter is tried alone on a freshly opened filter window, so one choice never carries
    ''' over into the next run.
    ''' </summary>
    <Fact>
    Public Sub PrehledBrigad_KazdyFiltrVyberaSveRadky()
        Brigady()
        Using obsluha = Pripoj()
            ' The card numbers of the report's rows and the filter description it prints.
            Dim prehled = Function(volba As Func(Of FiltrBrigad, ComboBox), hodnota As String) As String
                              ' Reopening from the menu gives a filter window in its default state
                              ' before a single combo box is set.
                              Formulare.Hlavni.SestavyPřehleduBrigádToolStripMenuItem.PerformClick()
                              If volba IsNot Nothing Then volba(Formulare.FiltrBrigad).SelectedItem = hodnota
                              Formulare.FiltrBrigad.Button1.PerformClick()
                              ' Card numbers are sorted because only the set of rows matters here.
                              ' The filter description the report receives is appended after " /",
                              ' so one string checks both rows and text.
                              Return String.Join(",", Sloupec(Sestava(), "Legitimace").OrderBy(Function(x) x)) & " /" & Parametr("PopisFiltruBrigad")
                          End Function
            ' With no choice made, all three 2019 rows appear (101 twice, 102 once) and the
            ' description is "vše". The 2018 row stays out.
            Assert.Equal("101,101,102 /vše", prehled(Nothing, Nothing))
            ' Each filtered description ends in ", ", so several conditions can be chained one
            ' after another into the same text.
            Assert.Equal("101 / forma plnění: platba, ", prehled(Function(f) f.ComboBoxForma, "platba"))
            Assert.Equal("102 / místo práce: Chata, ", prehled(Function(f) f.ComboBoxMisto, "Chata"))
            Assert.Equal("101,101 / práce: sečení, ", prehled(Function(f) f.ComboBoxPrace, "sečení"))
            Assert.Equal("102 / kontroloval: Předseda, ", prehled(Function(f) f.ComboBoxKontroloval, "Předseda"))
            ' Group filters work through the member table rather than the brigade rows: both of
            ' 101's rows come out because 101 is in "Výbor".
            Assert.Equal("101,101 / skupina: Výbor, ", prehled(Function(f) f.ComboBoxSkupinaClenu, "Výbor"))
            Assert.Equal("102 / věková skupina: Děti, ", prehled(Function(f) f.ComboBoxVekovaSkupina, "Děti"))
            Assert.Equal("Tiskové sestavy - Sestava přehledu brigád", Formulare.TiskoveSestavy.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The summary opens straight from the menu with no filter window and shows the processing year
    ''' only.
    ''' </summary>
    <Fact>
    Public Sub SumarBrigadDlePracovist_HodinyPraceZaRokPoMistech()
        Brigady()
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaZaPracovištěToolStripMenuItem.PerformClick()
            Dim data = Sestava()
            ' Only work hours of 2019 are summed per place. Chata gets 4 from 102. Revír gets 3
            ' from 101, with the 2-hour "platba" row and the 9-hour 2018 row left out. Places come
            ' alphabetically.
            Assert.Equal({"Chata|4", "Revír|3"}, data.Rows.Cast(Of DataRow)().Select(Function(r) r("Misto") & "|" & r("Hodin")))
        End Using
    End Sub

    ''' <summary>
    ''' Member 103 has no brigade at all, yet still gets a card, so the report lists the members of
    ''' the year rather than those with brigades.
    ''' </summary>
    <Fact>
    Public Sub BrigadniPrukazy_ClenoveRokuPodleSkupiny()
        Brigady()
        Clen(103, "Karel", "Adam")
        Using obsluha = Pripoj()
            Formulare.Hlavni.TiskBrigádníchPrůkazůToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.Button1.PerformClick()
            ' All three members appear in the order of their surnames: Adam, Novák, Svoboda.
            Assert.Equal({"103", "101", "102"}, Sloupec(Sestava(), "Legitimace"))
            Assert.Equal("Tiskové sestavy - Brigádní průkaz", Formulare.TiskoveSestavy.Text)
            Formulare.Hlavni.TiskBrigádníchPrůkazůToolStripMenuItem.PerformClick()
            ' Reopening the filter from the menu resets it before the group is chosen. Only 101 is
            ' in "Výbor".
            Formulare.FiltrPrukazu.ComboBoxSkupinaClenu.SelectedItem = "Výbor"
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal({"101"}, Sloupec(Sestava(), "Legitimace"))
        End Using
    End Sub

    ''' <summary>
    ''' The threshold 3,5 lies between 101's work hours (3) and 102's (4). That makes the effect of
    ''' the check box visible.
    ''' </summary>
    <Fact>
    Public Sub VysokeBrigady_OknoSestavyPouzijeMinimalniPocetHodin()
        Brigady()
        Clen(103, "Karel", "Adam")
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaVysokýchBrigádToolStripMenuItem.PerformClick()
            Formulare.FiltrVysokeBrigady.TextBox1.Text = "3,5"
            Formulare.FiltrVysokeBrigady.Button1.PerformClick()
            ' With the check box left as it opens, only work hours count. 101 has 3, which is
            ' below 3,5, and 102 has 4. Member 103 has no hours and never appears.
            Assert.Equal({"102"}, Sloupec(Sestava(), "Legitimace"))
            Formulare.Hlavni.SestavaVysokýchBrigádToolStripMenuItem.PerformClick()
            Formulare.FiltrVysokeBrigady.TextBox1.Text = "3,5"
            ' With the box cleared, 101's work and paid hours are added together: 3 + 2 = 5. Now
            ' both members pass 3,5. The Hodin column carries that sum.
            Formulare.FiltrVysokeBrigady.CheckBox1.Checked = False
            Formulare.FiltrVysokeBrigady.Button1.PerformClick()
            Assert.Equal({"101|5", "102|4"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) r("Legitimace") & "|" & r("Hodin")).OrderBy(Function(x) x))
        End Using
    End Sub

    ' ---------------------------------------------------------------- Povolenky

    ''' <summary>The code lists of issuing permits and payments for 2019.</summary>
    Private Sub CiselnikyPovolenek()
        ' Two code-list rows share the text "Povolenka host" but belong to different years (800 in
        ' 2019, 700 in 2018). Any amount shown as 800 proves the entry of the processing year was
        ' chosen.
        Proved(Databaze, "INSERT INTO CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Pokladní A'); " &
               "INSERT INTO CiselnikPlatby (TextPopis, Castka, Pohyb, PlatnostRok) VALUES ('Povolenka host', 800, 'Příjem', 2019), ('Vratka', 100, 'Výdej', 2019), ('Povolenka host', 700, 'Příjem', 2018)")
    End Sub

    ''' <summary>
    ''' This test walks one guest permit through the whole issuing path. It loads the holder from
    ''' last year, generates the coupon and document numbers, takes the amount from the code list,
    ''' saves, and prints both the receipt and the permit.
    ''' </summary>
    <Fact>
    Public Sub VydejHostovskePovolenky_DrzitelZLoniPovolenkaPlatbaDokladAPotisk()
        CiselnikyPovolenek()
        ' Karel Host holds a 2018 permit that was returned, and Eva Hostová holds a 2019 one. The
        ' next 2019 coupon number must therefore follow 611011900004.
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Drzitel, Kupon, Legitimace, Adresa, DatumNarozeni, Vraceno, ListekCislo, ListekVydal, ListekPlatnost, PovolenkuVydal, ZMO, Host) VALUES " &
               "(0, 2018, 'Karel Host', '611011800003', 0, 'Brno 1', '1975-03-02 00:00:00', 1, 'L123', 'MÚ Brno', '31.12.2022', 'Pokladní A', 'MO Brno', 1), " &
               "(0, 2019, 'Eva Hostová', '611011900004', 0, 'Jihlava 2', '1990-01-01 00:00:00', 0, 'L9', 'MÚ Jihlava', '1.1.2024', 'Pokladní A', 'MO Jihlava', 1)")
        ' The last saved document number is 201900007, so the generated number must be the next
        ' one, 201900008.
        Proved(Databaze, "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, Doklad) VALUES (0, 2019, 'Povolenka host', 800, 0, '2019-03-01 00:00:00', '201900007')")
        Dim doklad As DataTable = Nothing
        ' The three answers are taken by the questions the program asks during this run, in the
        ' order they come.
        Using obsluha = Pripoj("Yes", "OK", "Yes")
            Formulare.Hlavni.VýdejHostovskéPovolenkyToolStripMenuItem.PerformClick()
            Dim f = Formulare.VydejHostovskePovolenky
            f.ZMinuléhoRokuToolStripMenuItem.PerformClick()
            Dim n = Formulare.NactiHostaPovolenky
            ' Only last year's holders are offered: Karel, not Eva. The grid's new-row placeholder
            ' is skipped.
            Assert.Equal({"Karel Host"}, n.PovolenkyDataGridView.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
            n.PovolenkyDataGridView.CurrentCell = n.PovolenkyDataGridView.Rows(0).Cells(1)
            ' The double-click handler is invoked directly through Obsluha.Udalost with the
            ' current cell set first. It copies the chosen holder into the issuing form.
            Obsluha.Udalost(n, "PovolenkyDataGridView_CellContentDoubleClick", n.PovolenkyDataGridView, New DataGridViewCellEventArgs(1, 0))
            ' The loaded fields are holder, card number 0, address, birth date, organisation,
            ' licence number, licence validity and the licence's issuer. The birth date stored as
            ' 1975-03-02 shows as "02.03.1975".
            Assert.Equal({"Karel Host", "0", "Brno 1", "02.03.1975", "MO Brno", "L123", "31.12.2022", "MÚ Brno"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text, f.TextBox4.Text, f.TextBox5.Text, f.TextBox6.Text, f.TextBox7.Text, f.TextBox8.Text})
            ' Button11 opens a prompt for a code. The registered handler confirms it with that
            ' prompt's Button1, so the generation can go on without a user.
            obsluha.Pri("VlozitMRSKodPovolenky", Sub(m) CType(m, VlozitMRSKodPovolenky).Button1.PerformClick())
            f.Button11.PerformClick()
            ' The coupon is 61101, then the year 19, then a serial number one above the highest
            ' issued for 2019: 00004 + 1 = 00005. Validity spans the whole processing year.
            Assert.Equal({"611011900005", "1.1.2019", "31.12.2019"}, {f.TextBoxKupon1.Text, f.TextBoxPlatiOd1.Text, f.TextBoxPlatiDo1.Text})
            f.ComboBox1.SelectedItem = "Pokladní A"
            f.Button10.PerformClick()
            ' The number is the last saved document 201900007 plus one.
            Assert.Equal("201900008", f.TextBoxDoklad.Text)
            f.ComboBoxText1.SelectedItem = "Povolenka host"
            ' Choosing the text fills the amount from the 2019 code-list row: 800 income, 0
            ' expense. Income is formatted with two decimals.
            Assert.Equal({"800,00", "0"}, {f.TextBoxPrijem1.Text, f.TextBoxVydej1.Text})
            f.TextBoxDatum.Text = "15.4.2019"
            ' The receipt report opens as its own window during the save. The handler keeps its
            ' rows in doklad and closes it, so the click below can return.
            obsluha.Pri("TiskoveSestavy", Sub(t)
                                              doklad = CType(CType(t, TiskoveSestavy).CrystalReportViewer1.ReportSource, ReportDocument).Data
                                              t.Close()
                                          End Sub)
            f.Button7.PerformClick()
            ' Zpravy is counted from the program start, so index 3 is the second message after the
            ' two start-up ones.
            Assert.Equal("Hotovo!", obsluha.Zpravy(3))
            Assert.Equal({"Povolenka host|800"}, doklad.Rows.Cast(Of DataRow)().Select(Function(r) r("TextPopis") & "|" & r("CastkaPrijem")))
            Dim potisk = Formulare.PotiskPovolenek
            Assert.True(potisk.Visible)
            Assert.Equal("611011900005", potisk.LabelKupon1.Text)
            ' Button2 is hidden on the print form when it is opened by a single issue.
            Assert.False(potisk.Button2.Visible)
            obsluha.Pri("TiskoveSestavy", Sub(t)
                                              Assert.Equal("Tiskové sestavy - Potisk povolenky MRS", t.Text)
                                              doklad = CType(CType(t, TiskoveSestavy).CrystalReportViewer1.ReportSource, ReportDocument).Data
                                              t.Close()
                                          End Sub)
            ' Printing opens the MRS permit print. The handler checks its title and keeps its rows
            ' before closing it.
            potisk.Button1.PerformClick()
            Assert.Equal({"611011900005|Karel Host"}, doklad.Rows.Cast(Of DataRow)().Select(Function(r) r("Kupon") & "|" & r("Drzitel")))
        End Using
        ' The new row copies last year's holder data. Vraceno starts False even though the loaded
        ' 2018 permit was returned. Validity dates come from the processing year, the issue date
        ' from the typed date, and Host is True.
        Assert.Equal({"0|2019|Karel Host|611011900005|0|Brno 1|02.03.1975|False|L123|MÚ Brno|31.12.2022|Pokladní A|MO Brno|01.01.2019|31.12.2019|15.04.2019|True"},
                     Zaznamy("SELECT IDClena, Rok, Drzitel, Kupon, Legitimace, Adresa, DatumNarozeni, Vraceno, ListekCislo, ListekVydal, ListekPlatnost, PovolenkuVydal, ZMO, PlatnostOd, PlatnostDo, DatumVydani, Host FROM Povolenky WHERE Kupon = '611011900005'"))
        ' PlatilPrevzal joins card number and holder as "0, Karel Host". Hotovost is False because
        ' the cash box was not touched.
        Assert.Equal({"0|2019|Povolenka host|800|0|15.04.2019|0, Karel Host|False|201900008|Pokladní A"},
                     Zaznamy("SELECT IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni FROM Platby WHERE Doklad = '201900008'"))
    End Sub

    ''' <summary>Permits of 2019: two members' ČRS permits (one report returned) and a guest's MRS permit.</summary>
    Private Sub Povolenky()
        ' This fixture builds on CiselnikyPovolenek, so every test using it also has the 2019
        ' payment code list and the issuer "Pokladní A".
        Clen(101, "Jan", "Novák", "Výbor")
        Clen(102, "Petr", "Svoboda")
        CiselnikyPovolenek()
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Výbor')")
        ' The IDs follow insert order: 113… for 101, 112… for 102, then the guest. Tests that sort
        ' by ID depend on this. Only 102's report is marked returned (Vraceno 1).
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Drzitel, Kupon, Legitimace, Adresa, DatumNarozeni, Vraceno, PovolenkuVydal, ZMO, PlatnostOd, PlatnostDo, DatumVydani, Host) VALUES " &
               "(101, 2019, 'Jan Novák', '113111900011', 101, 'Brno 3', '1980-05-01 00:00:00', 0, 'Pokladní A', 'MO Test', '2019-01-01 00:00:00', '2019-12-31 00:00:00', '2019-01-10 00:00:00', 0), " &
               "(102, 2019, 'Petr Svoboda', '112111900012', 102, 'Brno 4', '1980-05-01 00:00:00', 1, 'Pokladní A', 'MO Test', '2019-01-01 00:00:00', '2019-12-31 00:00:00', '2019-02-10 00:00:00', 0), " &
               "(0, 2019, 'Eva Hostová', '611011900004', 0, 'Jihlava 2', '1990-06-15 00:00:00', 0, 'Pokladní A', 'MO Jihlava', '2019-01-01 00:00:00', '2019-12-31 00:00:00', '2019-03-10 00:00:00', 1)")
        ' The first statement blanks the licence columns of every row. The second sets them back
        ' on the guest row only, so the members never carry licence data.
        Proved(Databaze, "UPDATE Povolenky SET ListekCislo = '', ListekVydal = '', ListekPlatnost = ''; UPDATE Povolenky SET ListekCislo = 'L9', ListekVydal = 'MÚ Jihlava', ListekPlatnost = '1.1.2024' WHERE Host = 1")
    End Sub

    ''' <summary>A catch record of 2019 with only carp in it (every other fish 0, as NoveUlovky saves it).</summary>
    Private Sub Ulovek(idClena As Long, kupon As String, revir As Long, podrevir As Integer, dochazky As Integer, kaprKs As Integer, kaprKg As Single)
        ' Every fish name of NazvyRyb except "docházky" becomes a pair of columns, nameKS and
        ' nameKG. Adding a name to the enum therefore adds columns to this insert too.
        Dim ryby = [Enum].GetNames(GetType(NazvyRyb)).Where(Function(n) n <> "docházky").ToList()
        ' Parameters bind in order: card number, coupon, ground, sub-ground and visits, then the
        ' carp pair, then the same pair again as the totals. Every other fish is the literal 0, 0.
        ' The carp placeholders only appear if the enum holds "Kapr".
        Proved(Databaze, "INSERT INTO Ulovky (Rok, IDClena, Kupon, Revir, Podrevir, Dochazky, " & String.Join(", ", ryby.Select(Function(n) n & "KS, " & n & "KG")) & ", CelkemKS, CelkemKG) " &
               "VALUES (2019, ?, ?, ?, ?, ?, " & String.Join(", ", ryby.Select(Function(n) If(n = "Kapr", "?, ?", "0, 0"))) & ", ?, ?)",
               idClena, kupon, revir, podrevir, dochazky, kaprKs, kaprKg, kaprKs, kaprKg)
    End Sub

    ''' <summary>The permits of Povolenky() with their catch records on two fishing grounds; the guest's record has 3 carp of 0 kg.</summary>
    Private Sub Ulovky()
        Povolenky()
        ' Ground 411001 has no sub-ground (0). Ground 413002 has sub-ground 1, which the sum
        ' report by sub-grounds can separate.
        Proved(Databaze, "INSERT INTO CiselnikReviru (Cislo, Nazev, PodrevirCislo, PodrevirNazev) VALUES (411001, 'Svratka 1', 0, ''), (413002, 'Jihlava 2', 1, 'Jihlava 2a')")
        Ulovek(101, "113111900011", 411001, 0, 4, 2, 5)
        Ulovek(102, "112111900012", 413002, 1, 2, 1, 3)
        ' Three carp with 0 kg is the inconsistency the data check in
        ' ZaznamyUlovku_FiltrUpravaKontrolaDatAInfoPovolenka stops at.
        Ulovek(0, "611011900004", 411001, 0, 1, 3, 0)
    End Sub

    ''' <summary>Types a catch of carp into NoveUlovky as a user fills the report.</summary>
    Private Shared Sub Vykaz(f As NoveUlovky, revir As String, dochazky As String, kaprKs As String, kaprKg As String)
        Napis(f.RevirTextBox, revir)
        ' The sub-ground is always 0 here, so reports typed this way are only valid for grounds
        ' without a sub-ground, like 411001.
        Napis(f.PodrevirTextBox, "0")
        Napis(f.DochazkyTextBox, dochazky)
        Napis(f.KaprKsTextBox, kaprKs)
        Napis(f.KaprKgTextBox, kaprKg)
    End Sub

    <Fact>
    Public Sub VraceniVykazu_UlovkyVracenoAKontrolyRSVeSmycceKuponu()
        Ulovky()
        ' The catch rows of the fixture are removed so only what the form saves is counted. One
        ' warden, number 12, is added for the inspection record.
        Proved(Databaze, "DELETE FROM Ulovky; INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (12, 'Karel Strážný')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.VráceníPovolenkyToolStripMenuItem.PerformClick()
            ' The coupon belongs to member 101. It is typed into the prompt that the menu opens,
            ' and that prompt leads to NoveUlovky.
            Formulare.KuponPovolenky.TextBox1.Text = "113111900011"
            Formulare.KuponPovolenky.Button1.PerformClick()
            Dim f = Formulare.NoveUlovky
            Assert.True(f.Visible)
            Assert.Equal("113111900011", f.LabelKupon.Text)
            Vykaz(f, "411001", "4", "2", "5")
            ' The ground name is looked up from CiselnikReviru as soon as the number is typed.
            Assert.Equal("Svratka 1", f.LabelRevir.Text)
            ' Saving this way marks the permit returned and opens the bulk inspection form for the
            ' same coupon and member.
            f.UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1.PerformClick()
            Dim rs = Formulare.HromadnyZaznamKontrolRS
            Assert.Equal({"113111900011", "101"}, {rs.LabelKupon.Text, rs.LabelIDClena.Text})
            ' "0607" is day and month only. The year comes from the processing year, giving
            ' 06.07.2019.
            rs.TextBoxDatum1.Text = "0607"
            rs.TextBoxRevir1.Text = "411001"
            rs.TextBoxClenRS1.Text = "12"
            Assert.Equal({"06.07.2019", "Svratka 1", "Karel Strážný"}, {rs.LabelDatum1.Text, rs.LabelRevir1.Text, rs.LabelClenRS1.Text})
            ' Saving the inspections returns to the coupon prompt for the next report, which is
            ' the loop the test name refers to.
            rs.Button1.PerformClick()
            Assert.True(Formulare.KuponPovolenky.Visible)
        End Using
        ' The totals equal the carp values because carp is the only fish entered: 2 pieces and 5
        ' kg.
        Assert.Equal({"2019|101|113111900011|411001|0|4|2|5|2|5"}, Zaznamy("SELECT Rok, IDClena, Kupon, Revir, Podrevir, Dochazky, KaprKS, KaprKG, CelkemKS, CelkemKG FROM Ulovky"))
        ' 113… is now returned. 112… was returned already in the fixture. The guest's is still
        ' open.
        Assert.Equal({"113111900011|True", "112111900012|True", "611011900004|False"}, Zaznamy("SELECT Kupon, Vraceno FROM Povolenky ORDER BY ID"))
        Assert.Equal({"101|2019|12|06.07.2019|411001"}, Zaznamy("SELECT IDClena, Rok, CisloRS, Datum, Revir FROM KontrolyRS"))
    End Sub

    <Fact>
    Public Sub VraceniVykazu_DalsiZVykazuBezRSAPrazdnyVykaz()
        Ulovky()
        Proved(Databaze, "DELETE FROM Ulovky")
        Using obsluha = Pripoj("Yes")
            Formulare.Hlavni.VráceníPovolenkyToolStripMenuItem.PerformClick()
            Formulare.KuponPovolenky.TextBox1.Text = "113111900011"
            Formulare.KuponPovolenky.Button1.PerformClick()
            Dim f = Formulare.NoveUlovky
            Vykaz(f, "411001", "4", "2", "5")
            ' Answered with "Yes", this item saves the report but keeps the form on the same
            ' coupon with emptied fish fields. A second report for the same permit can then be
            ' typed.
            f.ToolStripMenuItem1.PerformClick()
            Assert.True(f.Visible)
            Assert.Equal("113111900011", f.LabelKupon.Text)
            Assert.Equal("", f.KaprKsTextBox.Text)
            Vykaz(f, "413002", "1", "1", "3")
            ' Saving without wardens skips the inspection form and goes straight back to the
            ' coupon prompt.
            f.UložitADalšíVýkazBezRS.PerformClick()
            Assert.True(Formulare.KuponPovolenky.Visible)
            Formulare.KuponPovolenky.TextBox1.Text = "611011900004"
            Formulare.KuponPovolenky.Button1.PerformClick()
            ' An empty report marks the guest's permit returned without writing any catch row.
            Formulare.NoveUlovky.PrázdnýVýkazToolStripMenuItem.PerformClick()
            Assert.True(Formulare.KuponPovolenky.Visible)
        End Using
        ' The two reports of the same coupon are separate rows, one per ground, in save order.
        Assert.Equal({"113111900011|411001|2", "113111900011|413002|1"}, Zaznamy("SELECT Kupon, Revir, KaprKS FROM Ulovky ORDER BY ID"))
        Assert.Equal({"113111900011|True", "112111900012|True", "611011900004|True"}, Zaznamy("SELECT Kupon, Vraceno FROM Povolenky ORDER BY ID"))
        ' Neither the second save path nor the empty report writes inspection rows.
        Assert.Empty(Zaznamy("SELECT ID FROM KontrolyRS"))
    End Sub

    <Fact>
    Public Sub VydanePovolenky_FiltrPotiskAAnonymizaceDrzitele()
        Povolenky()
        ' The three answers are taken by the questions in order: the print, the anonymisation and
        ' the save.
        Using obsluha = Pripoj("Yes", "Yes", "OK")
            Formulare.Hlavni.VydanéPovolenkyToolStripMenuItem.PerformClick()
            ' This choice leaves only the guest's permit, as the count of 1 shows.
            Formulare.FiltrPovolenek.RadioButtonA3.Checked = True
            Formulare.FiltrPovolenek.Button1.PerformClick()
            Dim f = Formulare.PovolenkyVydane
            Assert.Equal(1, f.PovolenkyBindingSource.Count)
            Assert.Equal("Eva Hostová", f.DrzitelTextBox.Text)
            f.PotiskPovolenkyToolStripMenuItem.PerformClick()
            Assert.Equal("Tiskové sestavy - Potisk povolenky MRS", Formulare.TiskoveSestavy.Text)
            Assert.Equal({"Eva Hostová"}, Sloupec(Sestava(), "Drzitel"))
            ' Anonymisation only changes the bound row. The save that follows writes it to the
            ' table.
            f.AnonymizaceDržiteleToolStripMenuItem.PerformClick()
            f.PovolenkyBindingNavigatorSaveItem.PerformClick()
            f.FiltrDetailníToolStripMenuItem.PerformClick()
            ' The detail filter matches part of a name: "Svob" finds Petr Svoboda, and only him.
            Formulare.FiltrPovolenekDetailní.TextBoxDrzitel.Text = "Svob"
            Formulare.FiltrPovolenekDetailní.Button1.PerformClick()
            Assert.Equal("Petr Svoboda", Formulare.PovolenkyVydane.DrzitelTextBox.Text)
            Assert.Equal(1, Formulare.PovolenkyVydane.PovolenkyBindingSource.Count)
            ' The main filter item leads back to the same FiltrPovolenek window.
            Formulare.PovolenkyVydane.FiltrHlavníToolStripMenuItem.PerformClick()
            Assert.True(Formulare.FiltrPovolenek.Visible)
        End Using
        ' The name and address become fixed words. The birth date keeps its year but is set to 1
        ' January: 15.06.1990 becomes 01.01.1990.
        Assert.Equal({"Držitel|Trvalé bydliště|01.01.1990"}, Zaznamy("SELECT Drzitel, Adresa, DatumNarozeni FROM Povolenky WHERE Kupon = '611011900004'"))
    End Sub

    <Fact>
    Public Sub VydanePovolenkySestava_PopisZadanyPredSestavou()
        Povolenky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.VydanéPovolenkyToolStripMenuItem1.PerformClick()
            Formulare.FiltrPovolenek.RadioButtonA2.Checked = True
            ' The description window appears while the report is being built. The handler fills
            ' and confirms it so the report can continue.
            obsluha.Pri("ZadejPopisSestavy", Sub(z)
                                                 CType(z, ZadejPopisSestavy).TextBox1.Text = "Členské povolenky 2019"
                                                 CType(z, ZadejPopisSestavy).Button1.PerformClick()
                                             End Sub)
            Formulare.FiltrPovolenek.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Vydané povolenky", Formulare.TiskoveSestavy.Text)
            ' Only the two member permits come out, 112… before 113….
            Assert.Equal({"112111900012", "113111900011"}, Sloupec(Sestava(), "Kupon"))
            ' The typed description reaches the report as its PopisSestavy parameter.
            Assert.Equal("Členské povolenky 2019", Parametr("PopisSestavy"))
        End Using
    End Sub

    <Fact>
    Public Sub NevraceneSumare_PouzePovolenkySNevracenymVykazem()
        Povolenky()
        Using obsluha = Pripoj()
            ' This menu opens the same permit filter, preset to unreturned reports with the return
            ' choice locked.
            Formulare.Hlavni.NevrácenéSumářeÚlovkůADocházekToolStripMenuItem.PerformClick()
            Assert.True(Formulare.FiltrPovolenek.RadioButtonVracene3.Checked)
            Assert.False(Formulare.FiltrPovolenek.GroupBoxVracene.Enabled)
            Formulare.FiltrPovolenek.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Nevrácené sumáře", Formulare.TiskoveSestavy.Text)
            ' 112… is missing because its report was returned. The guest's unreturned permit is
            ' listed together with 101's.
            Assert.Equal({"113111900011", "611011900004"}, Sloupec(Sestava(), "Kupon"))
            Assert.Equal({"NE", "NE"}, Sloupec(Sestava(), "SumarVracen"))
        End Using
    End Sub

    <Fact>
    Public Sub CleniSVydanouPovolenkou_ClenoveSPovolenkouZvolenehoRoku()
        Povolenky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.ČleniSVydanouPovolenkouToolStripMenuItem.PerformClick()
            ' Here the year selector is enabled, unlike when the same filter is opened from the
            ' card print.
            Assert.True(Formulare.FiltrPrukazu.ComboBoxDataZaRok.Enabled)
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Členi s vydanou povolenkou", Formulare.TiskoveSestavy.Text)
            ' Both member permits of 2019 appear with their holders. The guest has no member row
            ' and is not listed.
            Assert.Equal({"101|113111900011", "102|112111900012"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) r("Legitimace") & "|" & r("Kupon")))
            Formulare.Hlavni.ČleniSVydanouPovolenkouToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.ComboBoxSkupinaClenu.SelectedItem = "Výbor"
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal({"101"}, Sloupec(Sestava(), "Legitimace"))
        End Using
    End Sub

    <Fact>
    Public Sub KontrolaPlatebPovolenek_PovolenkyBezPlatbyDrzitele()
        Povolenky()
        ' 101 has a payment with the checked text. 102 has only "Vratka", which is not checked.
        ' The guest has no payment under card number 0.
        Proved(Databaze, "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, Doklad) VALUES (101, 2019, 'Povolenka host', 800, 0, '2019-01-10 00:00:00', '201900003'), (102, 2019, 'Vratka', 0, 100, '2019-02-10 00:00:00', '201900004')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.KontrolaPlatebPovolenekToolStripMenuItem.PerformClick()
            Dim f = Formulare.NastaveniKontrolyPovolenek
            ' By default only "Povolenka host" is checked, so only payments with that text count
            ' as paying for a permit.
            Assert.Equal({"Povolenka host"}, f.CheckedListBox1.CheckedItems.Cast(Of String)())
            f.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Kontrola plateb povolenek", Formulare.TiskoveSestavy.Text)
            ' Those without a counted payment are listed: 102, who has only a "Vratka", and the
            ' guest with none.
            Assert.Equal({"112111900012", "611011900004"}, Sloupec(Sestava(), "Kupon"))
        End Using
    End Sub

    ' ---------------------------------------------------------------- Úlovky

    <Fact>
    Public Sub ZaznamyUlovku_FiltrUpravaKontrolaDatAInfoPovolenka()
        Ulovky()
        Using obsluha = Pripoj()
            ' This menu opens the catch record filter rather than the report entry.
            Formulare.Hlavni.VráceníVýkazuÚlovkůToolStripMenuItem.PerformClick()
            Dim filtr = Formulare.FiltrUlovku
            filtr.RadioButtonB2.Checked = True
            filtr.Button1.PerformClick()
            ' Filtering by ground without picking one is refused with this message and nothing
            ' opens.
            Assert.Equal("Vyberte revír ze seznamu.", obsluha.Zpravy.Last())
            filtr.RadioButtonB1.Checked = True
            filtr.RadioButtonA2.Checked = True
            ' The member list entries start with the card number padded to ten digits, so 101 is
            ' found as "0000000101".
            filtr.ComboBoxClen.SelectedIndex = filtr.ComboBoxClen.Items.Cast(Of String)().ToList().FindIndex(Function(x) x.StartsWith("0000000101"))
            filtr.Button1.PerformClick()
            Dim f = Formulare.ZaznamyUlovku
            Assert.Equal(1, f.UlovkyBindingSource.Count)
            Assert.Equal({"113111900011", "411001", "Svratka 1", "2", "5"}, {f.LabelKupon.Text, f.RevirTextBox.Text, f.LabelRevir.Text, f.KaprKsTextBox.Text, f.KaprKgTextBox.Text})
            Napis(f.DochazkyTextBox, "6")
            Napis(f.KaprKsTextBox, "3")
            Napis(f.KaprKgTextBox, "6,5")
            f.UlovkyBindingNavigatorSaveItem.PerformClick()
            ' The totals are recomputed from the fish on save. Carp is the only fish, so they
            ' equal 3 and 6,5.
            Assert.Equal({"6|3|6,5|3|6,5"}, Zaznamy("SELECT Dochazky, KaprKS, KaprKG, CelkemKS, CelkemKG FROM Ulovky WHERE IDClena = 101"))
            f.FiltrToolStripMenuItem.PerformClick()
            Formulare.FiltrUlovku.RadioButtonC2.Checked = True
            ' C2 lists all three records.
            Formulare.FiltrUlovku.Button1.PerformClick()
            f = Formulare.ZaznamyUlovku
            Assert.Equal(3, f.UlovkyBindingSource.Count)
            f.TestDatToolStripMenuItem.PerformClick()
            ' The check stops at the first inconsistent record and moves the form to it. The
            ' guest's 3 carp with 0 kg is that record.
            Assert.Equal("Nalezena chyba - KS nebo KG u kapra! Prosím, opravte ji!", obsluha.Zpravy.Last())
            Assert.Equal("611011900004", f.LabelKupon.Text)
            ' The holder information for the current record comes as a message.
            f.DržitelPovolenkyToolStripMenuItem.PerformClick()
            Assert.Contains("Držitel : Eva Hostová", obsluha.Zpravy.Last())
            ' Enter moves focus forward from the ground to the sub-ground.
            Obsluha.Udalost(f, "PohybFocusu", f.RevirTextBox, New KeyEventArgs(Keys.Enter))
            Assert.Same(f.PodrevirTextBox, f.ActiveControl)
            ' Down on the last field, OstatniKg, wraps round to the ground. Up on the ground wraps
            ' the other way.
            Obsluha.Udalost(f, "PohybFocusu", f.OstatniKgTextBox, New KeyEventArgs(Keys.Down))
            Assert.Same(f.RevirTextBox, f.ActiveControl)
            Obsluha.Udalost(f, "PohybFocusu", f.RevirTextBox, New KeyEventArgs(Keys.Up))
            Assert.Same(f.OstatniKgTextBox, f.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub SumareUlovku_ZaRevirySPodreviryACelkovy()
        Ulovky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
            ' The default output is one row per record. Ground 411001 appears twice, 2 carp from
            ' 101 and 3 from the guest, not merged into one row.
            Formulare.FiltrTiskSumare.Button1.PerformClick()
            Assert.IsType(Of CRSumarReviru)(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource)
            Assert.Equal({"411001|Svratka 1|2", "413002|Jihlava 2|1", "411001|Svratka 1|3"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) r("Revir") & "|" & r("NazevReviru") & "|" & r("KaprKS")))
            Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
            ' These choices select the report by sub-grounds, limited to the guest's permit.
            Formulare.FiltrTiskSumare.RadioButton2.Checked = True
            Formulare.FiltrTiskSumare.RadioButtonA3.Checked = True
            Formulare.FiltrTiskSumare.Button1.PerformClick()
            Assert.IsType(Of CRSumarPodreviru)(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource)
            Assert.Equal({"611011900004"}, Sloupec(Sestava(), "Kupon"))
            Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskSumare.RadioButton3.Checked = True
            Formulare.FiltrTiskSumare.Button1.PerformClick()
            ' The total report adds up all three records into one row with Revir 0: visits 4 + 2 +
            ' 1 = 7, carp 2 + 1 + 3 = 6, kg 5 + 3 + 0 = 8.
            Assert.Equal({"0|7|6|8"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) r("Revir") & "|" & r("Dochazky") & "|" & r("KaprKS") & "|" & r("KaprKG")))
            Assert.Equal("Sestaveno z dat: povolenky vydané vlatní MO, ", Parametr("NadpisSestavy"))
            ' A second permit for 101 has a different fifth digit in its coupon (…2… instead of
            ' …1…), with one record of its own.
            Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Drzitel, Kupon, Legitimace, Host) VALUES (101, 2019, 'Jan Novák', '113121900013', 101, 0)")
            Ulovek(101, "113121900013", 411001, 0, 1, 1, 2)
            Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskSumare.RadioButtonD3.Checked = True
            Formulare.FiltrTiskSumare.Button1.PerformClick()
            ' With D3 only the new coupon's record comes out.
            Assert.Equal({"113121900013"}, Sloupec(Sestava(), "Kupon"))
        End Using
    End Sub

    <Fact>
    Public Sub MimoradneUlovky_NovyZaznamSLovcemZeSeznamuClenu()
        Clen(101, "Jan", "Novák")
        Using obsluha = Pripoj()
            Formulare.Hlavni.MimořádnéÚlovkyToolStripMenuItem.PerformClick()
            Formulare.FiltrMimoradnychUlovku.Button1.PerformClick()
            Dim f = Formulare.MimoradneUlovky
            ' A new empty record is added before any field is typed, so the typed values go into
            ' it.
            f.BindingNavigatorAddNewItem.PerformClick()
            Napis(f.RybaComboBox, "kapr obecný")
            Napis(f.HmotnostTextBox, "12,5")
            Napis(f.DelkaTextBox, "85")
            Napis(f.RevirTextBox, "411001")
            Napis(f.DatumTextBox, "12.6.2019")
            ' Button1 opens the list of members to pick the angler from. With one member there is
            ' one row.
            f.Button1.PerformClick()
            Dim lovci = Formulare.VlozitLovce.DataGridViewLovec
            Assert.Equal(1, lovci.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            ' Double-clicking the row copies card number and name into the record. The name is
            ' surname first, "Novák Jan".
            Obsluha.Udalost(Formulare.VlozitLovce, "DataGridViewLovec_CellDoubleClick", lovci, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal({"101", "Novák Jan"}, {f.IDClenaLabel1.Text, f.LovecLabel2.Text})
            f.MimoradneUlovkyBindingNavigatorSaveItem.PerformClick()
        End Using
        ' The date typed as "12.6.2019" is stored as 12.06.2019, and the angler's name is stored
        ' as shown on the label.
        Assert.Equal({"101|kapr obecný|12,5|85|Novák Jan|411001|12.06.2019"}, Zaznamy("SELECT IDClena, Ryba, Hmotnost, Delka, Lovec, Revir, Datum FROM MimoradneUlovky"))
    End Sub

    <Fact>
    Public Sub MimoradneUlovky_ZKartyClenaJenJehoUlovky()
        Clen(101, "Jan", "Novák")
        Clen(102, "Petr", "Svoboda")
        ' The member card form appears to need these code lists filled before it opens without
        ' complaint. They are filled here though the test only uses the catches.
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Výbor'); INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (12, 'Karel Strážný'); " &
               "INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('Revír'); INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Hospodář'); INSERT INTO CiselnikPrace (Prace) VALUES ('sečení'); " &
               "INSERT INTO CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Pokladní A'); INSERT INTO CiselnikUrady (Urad) VALUES ('MÚ Brno')")
        Proved(Databaze, "INSERT INTO MimoradneUlovky (IDClena, Ryba, Hmotnost, Delka, Lovec, Revir, Datum) VALUES " &
               "(101, 'kapr obecný', 12.5, 85, 'Novák Jan', 411001, '2019-06-12 00:00:00'), (102, 'štika obecná', 6, 90, 'Svoboda Petr', 413002, '2019-07-01 00:00:00')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.KartyČlenůToolStripMenuItem.PerformClick()
            ' The default member filter shows 101 first, as the label check confirms.
            Formulare.FiltrClenuSmart.Button1.PerformClick()
            Dim karta = Formulare.KartyClenu
            Assert.Equal("101", karta.CisloLegitimaceLabel.Text)
            karta.TabControl1.SelectedTab = karta.TabPage9
            ' Button8 on this tab opens the special catches limited to the current member. 102's
            ' pike is not among them.
            karta.Button8.PerformClick()
            Dim f = Formulare.MimoradneUlovky
            Assert.Equal(1, f.MimoradneUlovkyBindingSource.Count)
            Assert.Equal({"kapr obecný", "Novák Jan"}, {f.RybaComboBox.Text, f.LovecLabel2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub SestavaMimoradnychUlovku_PodleRokuRybyARaviru()
        ' Two 2019 records and one 2018 carp of 101. The 2018 row appears only when all years are
        ' chosen.
        Proved(Databaze, "INSERT INTO MimoradneUlovky (IDClena, Ryba, Hmotnost, Delka, Lovec, Revir, Datum) VALUES " &
               "(101, 'kapr obecný', 12.5, 85, 'Novák Jan', 411001, '2019-06-12 00:00:00'), (0, 'štika obecná', 6, 90, 'Host', 413002, '2019-07-01 00:00:00'), (101, 'kapr obecný', 9, 70, 'Novák Jan', 411001, '2018-06-12 00:00:00')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaMimořádnýchÚlovkůToolStripMenuItem.PerformClick()
            Formulare.FiltrMimoradnychUlovku.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Sestava mimořádných úlovků", Formulare.TiskoveSestavy.Text)
            ' By default only 2019 is shown, carp before pike.
            Assert.Equal({"kapr obecný", "štika obecná"}, Sloupec(Sestava(), "Ryba"))
            Formulare.Hlavni.SestavaMimořádnýchÚlovkůToolStripMenuItem.PerformClick()
            Formulare.FiltrMimoradnychUlovku.ComboBoxRok.SelectedItem = "všechny"
            Formulare.FiltrMimoradnychUlovku.ComboBoxRyba.SelectedItem = "kapr obecný"
            Formulare.FiltrMimoradnychUlovku.CheckBox1.Checked = True
            Formulare.FiltrMimoradnychUlovku.TextBox1.Text = "411001"
            Formulare.FiltrMimoradnychUlovku.Button1.PerformClick()
            ' All years, carp only, ground 411001: the 2018 carp of 9 kg and the 2019 carp of 12,5
            ' kg, the older first.
            Assert.Equal({"9", "12,5"}, Sloupec(Sestava(), "Hmotnost"))
            ' The description lists the fish and the ground. The year choice "všechny" adds
            ' nothing to it.
            Assert.Equal("Sestava: druh ryby kapr obecný, uloveno na revíru 411001", Parametr("PopisSestavy"))
        End Using
    End Sub

    <Fact>
    Public Sub SestavaUlovkuClenu_UlovkyRokuPoClenech()
        Ulovky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaÚlovkůČlenůToolStripMenuItem.PerformClick()
            Assert.IsType(Of CRUlovkyClenu)(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource)
            ' Only members appear, each with the total pieces of their records: 2 for 101 and 1
            ' for 102. The guest's 3 carp are not listed.
            Assert.Equal({"101|Novák Jan|2", "102|Svoboda Petr|1"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) r("Legitimace") & "|" & r("Jmeno") & "|" & r("CelkemKS")))
        End Using
    End Sub

    ' ---------------------------------------------------------------- Platby

    <Fact>
    Public Sub ZaznamyPlateb_NovaPlatbaClenaSCastkouZCiselnikuADoklad()
        Clen(101, "Jan", "Novák")
        CiselnikyPovolenek()
        ' One guest payment exists, so the filtered list starts with one row.
        Proved(Databaze, "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni) VALUES (0, 2019, 'Vratka', 0, 100, '2019-03-01 00:00:00', 'host', 0, '201900001', 'Pokladní A')")
        Dim doklad As DataTable = Nothing
        Using obsluha = Pripoj("Yes", "Yes")
            Formulare.Hlavni.ZáznamyPlatebToolStripMenuItem.PerformClick()
            Formulare.FiltrPlateb.Button1.PerformClick()
            Dim f = Formulare.Platby
            Assert.Equal(1, f.PlatbyBindingSource.Count)
            ' The new record comes first. Button1 then opens member identification for it.
            f.BindingNavigatorAddNewItem.PerformClick()
            f.Button1.PerformClick()
            Dim id = Formulare.IdentifikaceClena
            id.CleniDataGridView.CurrentCell = id.CleniDataGridView.Rows(0).Cells(0)
            ' The handler copies the picked member into the payment.
            Obsluha.Udalost(id, "CleniDataGridView_CellContentDoubleClick", id.CleniDataGridView, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("101", f.IDClenaLabel1.Text)
            Obsluha.Vyber(f.TextPopisComboBox, "Povolenka host")
            ' Button3 fills the amounts from the code-list row of the chosen text for 2019: 800
            ' income.
            f.Button3.PerformClick()
            Assert.Equal({"800,00", "0"}, {f.CastkaPrijemTextBox.Text, f.CastkaVydejTextBox.Text})
            Napis(f.DatumTextBox, "20.4.2019")
            Napis(f.DokladTextBox, "201900002")
            Napis(f.PlatilPrevzalTextBox, "Jan Novák")
            Obsluha.Vyber(f.PokladniComboBox, "Pokladní A")
            ' The record is saved before the receipt is printed, so the print reads a stored row
            ' with its document number.
            f.PlatbyBindingNavigatorSaveItem.PerformClick()
            obsluha.Pri("TiskoveSestavy", Sub(t)
                                              doklad = CType(CType(t, TiskoveSestavy).CrystalReportViewer1.ReportSource, ReportDocument).Data
                                              t.Close()
                                          End Sub)
            ' The receipt opens as a report window. The handler keeps its rows and closes it.
            f.TiskDokladuToolStripMenuItem.PerformClick()
        End Using
        ' Rok is 2019 from the processing year. The typed date "20.4.2019" is stored as
        ' 20.04.2019.
        Assert.Equal({"101|2019|Povolenka host|800|0|20.04.2019|Jan Novák|201900002|Pokladní A"},
                     Zaznamy("SELECT IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Doklad, Pokladni FROM Platby WHERE Doklad = '201900002'"))
        Assert.Equal({"201900002|Povolenka host|800"}, doklad.Rows.Cast(Of DataRow)().Select(Function(r) r("Doklad") & "|" & r("TextPopis") & "|" & r("CastkaPrijem")))
    End Sub

    <Fact>
    Public Sub SestavyPlateb_PrehledAUzaverkaPodleFiltru()
        CiselnikyPovolenek()
        ' Hotovost is 0 for 201900001 and 1 for 201900002. The 2018 row must not appear in 2019
        ' reports.
        Proved(Databaze, "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni) VALUES " &
               "(0, 2019, 'Vratka', 0, 100, '2019-03-01 00:00:00', 'host', 0, '201900001', 'Pokladní A'), (101, 2019, 'Povolenka host', 800, 0, '2019-04-20 00:00:00', 'Novák', 1, '201900002', 'Pokladní A'), " &
               "(101, 2018, 'Povolenka host', 700, 0, '2018-04-20 00:00:00', 'Novák', 0, '201800009', 'Pokladní A')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.TiskovéSestavyToolStripMenuItem2.PerformClick()
            Formulare.FiltrTiskPlateb.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Přehled plateb", Formulare.TiskoveSestavy.Text)
            ' Only 2019 rows appear. Hotovost 0 is printed as "Hotově" and 1 as "Převodem".
            Assert.Equal({"201900001|Hotově", "201900002|Převodem"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) r("Doklad") & "|" & r("ZpusobPlatby")))
            Formulare.Hlavni.TiskovéSestavyToolStripMenuItem2.PerformClick()
            Dim f = Formulare.FiltrTiskPlateb
            ' These choices set the period to April, income only, and the closing report.
            f.RadioButtonA2.Checked = True
            f.ComboBoxMesic.SelectedItem = "duben"
            f.RadioButtonB2.Checked = True
            f.RadioButtonD2.Checked = True
            f.Button1.PerformClick()
            Assert.IsType(Of CRUzaverkaPlateb)(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource)
            ' Only 201900002 is an income in April. 201900001 is an expense dated in March.
            Assert.Equal({"201900002"}, Sloupec(Sestava(), "Doklad"))
            ' The description combines the month and year with "pouze příjmy".
            Assert.Equal("Za období: duben 2019, pouze příjmy", Parametr("PopisSestavy"))
        End Using
    End Sub

    <Fact>
    Public Sub ZaznamPlatbyHosta_PlatbaBezPovolenkyADoklad()
        CiselnikyPovolenek()
        Dim doklad As DataTable = Nothing
        Using obsluha = Pripoj("OK", "Yes")
            Formulare.Hlavni.ZáznamPlatbyHostaToolStripMenuItem.PerformClick()
            Dim f = Formulare.VydejHostovskePovolenky
            ' In this mode the permit parts of the form are hidden and permit printing is off.
            ' Only holder and payment are entered.
            Assert.False(f.GroupBox2.Visible)
            Assert.False(f.GroupBox3.Visible)
            Assert.False(f.CheckBoxPotisk.Checked)
            f.TextBox1.Text = "Karel Host"
            f.TextBox3.Text = "Brno 1"
            f.TextBox4.Text = "2.3.1975"
            f.TextBox5.Text = "MO Brno"
            f.ComboBox1.SelectedItem = "Pokladní A"
            f.TextBoxDoklad.Text = "201900001"
            f.TextBoxDatum.Text = "15.4.2019"
            f.ComboBoxText1.SelectedItem = "Vratka"
            ' Checking CheckBox1 stores Hotovost True, and the receipt then shows "Převodem".
            f.CheckBox1.Checked = True
            obsluha.Pri("TiskoveSestavy", Sub(t)
                                              doklad = CType(CType(t, TiskoveSestavy).CrystalReportViewer1.ReportSource, ReportDocument).Data
                                              t.Close()
                                          End Sub)
            f.Button7.PerformClick()
            ' A successful save closes the form.
            Assert.False(f.Visible)
        End Using
        ' The payer text is card number 0 and the name. Vratka is an expense of 100.
        Assert.Equal({"0|2019|Vratka|0|100|15.04.2019|0, Karel Host|True|201900001|Pokladní A"},
                     Zaznamy("SELECT IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni FROM Platby"))
        ' No permit row is written in this mode.
        Assert.Empty(Zaznamy("SELECT ID FROM Povolenky"))
        Assert.Equal({"Vratka|100|Převodem"}, doklad.Rows.Cast(Of DataRow)().Select(Function(r) r("TextPopis") & "|" & r("CastkaVydej") & "|" & r("ZpusobPlatby")))
    End Sub

    ' ---------------------------------------------------------------- Rules and error paths

    <Fact>
    Public Sub ZapisBrigad_KontrolyPredUlozenimAShodnyZaznam()
        Clen(101, "Jan", "Novák")
        Proved(Databaze, "INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('Revír'); INSERT INTO CiselnikPrace (Prace) VALUES ('sečení'); INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Hospodář')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZápisBrigádToolStripMenuItem.PerformClick()
            Dim f = Formulare.ZapisBrigadClenu
            ' Each click below is expected to produce exactly one message, in this order. The
            ' final list checks all of them.
            f.TextBox1.Text = "999"
            f.Button1.PerformClick()
            f.TextBox1.Text = "101"
            f.Button1.PerformClick()
            f.PraceComboBox.SelectedIndex = 0
            f.MistoComboBox.SelectedIndex = 0
            f.KontrolovalComboBox.SelectedIndex = 0
            ' The work, place and checker are set first, so the next refusal is about the hours.
            f.TextBox2.Text = "0"
            f.Button1.PerformClick()
            f.TextBox2.Text = "3"
            ' April has no 32nd day, so the date is refused as malformed.
            f.TextBox3.Text = "32.4.2019"
            f.Button1.PerformClick()
            f.TextBox3.Text = "6.4.2018"
            ' The year question is answered "Yes", meaning correct it, so nothing is saved for the
            ' 2018 date.
            obsluha.Odpovedi.Enqueue("Yes")
            f.Button1.PerformClick()
            f.TextBox3.Text = "6.4.2019"
            ' A successful save clears the card number, which is why 101 is typed again below.
            f.Button1.PerformClick()
            Assert.Equal("", f.TextBox1.Text)
            f.TextBox1.Text = "101"
            f.TextBox2.Text = "3"
            ' The same card, hours and date as the entry just saved are refused as a duplicate.
            f.Button1.PerformClick()
            Assert.Equal({"Číslo legitimace neodpovídá žádnému členovi! Nelze uložit!",
                          "Je třeba vyplnit všechny údajeo místě práce, popisu práce a osobě, která zodpovídá za správnost!",
                          "Počet hodin musí být větší než nula!",
                          "Špatně zadané datum brigády!",
                          "Rok data brigády neodpovídá aktuálnímu (nastavenému) letopočtu!" & vbCrLf & "Chcete to opravit?",
                          "Zcela shodný záznam o brigádě byl již před chvílí uložen!" & vbCrLf & "Proto ho nelze nyní v této podobě uložit znovu!"}, Hlaseni(obsluha))
        End Using
        ' Only the one valid save reached the table.
        Assert.Equal({"101|3|06.04.2019"}, Zaznamy("SELECT IDClena, Hodiny, Datum FROM Brigady"))
    End Sub

    <Fact>
    Public Sub Filtry_ChybneZadaniHlasiAFiltrZustaneOtevreny()
        CiselnikyPovolenek()
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaVysokýchBrigádToolStripMenuItem.PerformClick()
            ' Each filter below gets one bad value. The filter must stay open with a message, and
            ' no report must open.
            Formulare.FiltrVysokeBrigady.TextBox1.Text = "deset"
            Formulare.FiltrVysokeBrigady.Button1.PerformClick()
            Assert.True(Formulare.FiltrVysokeBrigady.Visible)
            Formulare.Hlavni.VydanéPovolenkyToolStripMenuItem.PerformClick()
            Formulare.FiltrPovolenek.CheckBoxObdobi.Checked = True
            ' Month 13 makes the period date invalid.
            Formulare.FiltrPovolenek.TextBox1.Text = "1.13.2019"
            Formulare.FiltrPovolenek.Button1.PerformClick()
            Assert.True(Formulare.FiltrPovolenek.Visible)
            Formulare.Hlavni.SestavaMimořádnýchÚlovkůToolStripMenuItem.PerformClick()
            ' Asking for a ground while leaving its number empty is refused.
            Formulare.FiltrMimoradnychUlovku.CheckBox1.Checked = True
            Formulare.FiltrMimoradnychUlovku.Button1.PerformClick()
            Assert.True(Formulare.FiltrMimoradnychUlovku.Visible)
            Formulare.Hlavni.ZáznamyPlatebToolStripMenuItem.PerformClick()
            ' February has no 31st day.
            Formulare.FiltrPlateb.TextBox2.Text = "31.2.2019"
            Formulare.FiltrPlateb.Button1.PerformClick()
            Assert.True(Formulare.FiltrPlateb.Visible)
            Formulare.Hlavni.TiskovéSestavyToolStripMenuItem2.PerformClick()
            Formulare.FiltrTiskPlateb.RadioButtonA3.Checked = True
            Formulare.FiltrTiskPlateb.TextBox1.Text = "od jara"
            Formulare.FiltrTiskPlateb.Button1.PerformClick()
            Assert.True(Formulare.FiltrTiskPlateb.Visible)
            Assert.Equal({"Údaj minimální počet brigádních hodin musí být číslo!", "Chybně uvedené datum výdeje povolenky od/do!", "Chyba v údaji Číslo revíru!",
                          "Chybně uvedené datum v některé z kolonek pro nastavení data od/do!", "Chybně zadané datum v rozsahu Za období!"}, Hlaseni(obsluha))
            ' None of the five bad filters opened the report window.
            Assert.False(Formulare.TiskoveSestavy.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub VydejHostovskePovolenky_KontrolyDrziteleKuponuAPlatebALimitDemoverze()
        Povolenky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.VýdejHostovskéPovolenkyToolStripMenuItem.PerformClick()
            Dim f = Formulare.VydejHostovskePovolenky
            ' With no payment saved yet, no last document number exists to continue from.
            f.Button10.PerformClick()
            f.Button7.PerformClick()
            f.ComboBox1.SelectedItem = "Pokladní A"
            f.TextBoxDatum.Text = "15.4.2019"
            f.TextBoxDoklad.Text = "201900001"
            ' A card number that belongs to a member is refused for a guest permit.
            f.TextBox2.Text = "101"
            f.Button7.PerformClick()
            f.TextBox2.Text = ""
            f.Button7.PerformClick()
            f.TextBox1.Text = "Karel Host"
            ' Loading a holder from this year is refused once the name is filled, and its window
            ' stays closed.
            f.ZLetošníhoRokuToolStripMenuItem.PerformClick()
            Assert.False(Formulare.NactiHostaPovolenky.Visible)
            f.TextBox3.Text = "Brno 1"
            f.TextBox4.Text = "2.3.1975"
            f.TextBox5.Text = "MO Brno"
            f.Button7.PerformClick()
            f.TextBox6.Text = "L123"
            ' A licence valid until 1.1.2019 has expired by the time the permit is issued.
            f.TextBox7.Text = "1.1.2019"
            f.TextBox8.Text = "MÚ Brno"
            f.Button7.PerformClick()
            ' A coupon must have twelve digits.
            f.TextBoxKupon1.Text = "12345"
            f.Button7.PerformClick()
            ' The two digits after the first five give the coupon's year. Here 18 is not the
            ' processing year 2019.
            f.TextBoxKupon1.Text = "611011800001"
            f.Button7.PerformClick()
            ' 611011900004 is the guest's permit from the fixture, so it is refused as already
            ' issued.
            f.TextBoxKupon1.Text = "611011900004"
            f.Button7.PerformClick()
            f.TextBoxKupon1.Text = ""
            obsluha.Pri("VlozitMRSKodPovolenky", Sub(m) CType(m, VlozitMRSKodPovolenky).Button1.PerformClick())
            ' Button11 and Button12 generate consecutive numbers for the first and second rows:
            ' 00005, then 00006.
            f.Button11.PerformClick()
            obsluha.Pri("VlozitMRSKodPovolenky", Sub(m) CType(m, VlozitMRSKodPovolenky).Button1.PerformClick())
            f.Button12.PerformClick()
            Assert.Equal({"611011900005", "611011900006"}, {f.TextBoxKupon1.Text, f.TextBoxKupon2.Text})
            f.TextBox7.Text = "31.12.2022"
            f.ComboBoxText1.SelectedItem = "Povolenka host"
            ' Income 800 from the code list plus an expense of 50 breaks the rule that exactly one
            ' of the two is above zero.
            f.TextBoxVydej1.Text = "50"
            f.Button7.PerformClick()
            Assert.Equal({"Nelze načíst naposledy uložené číslo dokladu - nebyl ještě žádný uložen nebo poslední uložený záznam neobsahuje číslo dokladu. Číslo generujte ručně. Doporučený formát je RRRRDDDDD - např. 201500001!",
                          "Je třeba doplnit údaj Povolenku vydal - platby přijal!",
                          "POZOR: Toto číslo legitimace má člen vaší MO Jan Novák, dat.nar. 01.05.1980" & vbCr & "S touto identifikací člena nelze hostovskou povolenku vydat (zapsat)!",
                          "Není uvedeno jméno držitele povolenky!",
                          "Načíst údaje je možné pouze do prázdného fomuláře (části Držitel povolenky)!",
                          "Není uvedeno číslo státního rybářského lístku!",
                          "Nelze vydat povolenku k lovu ryb na státní rybářský lístek s prošlou dobou platnosti!",
                          "Číslo kuponu povolenky na prním řádku musí být dvanáctimístné!",
                          "Rok platnosti kuponu povolenky na prvním řádku neodpovídá letopočtu zpracování!",
                          "POZOR! Povolenka s číslem kuponu 611011900004 již byla vydána držiteli s číslem legitimace 0!",
                          "Byla zjištěna chyba v platbě na 1. řádku!" & vbCr & "Číslo (hodnota platby) jedné z kolonek Příjem nebo Výdej musí být větší než nula a druhé rovno nule!"}, Hlaseni(obsluha))
            ' Every refusal above left the three permits of the fixture unchanged.
            Assert.Equal(3, CInt(Hodnota(Databaze, "SELECT COUNT(*) FROM Povolenky")))
            Assert.Empty(Zaznamy("SELECT ID FROM Platby"))
            ' The demo allows ten permits a year: with ten there, a valid one is not saved.
            Proved(Databaze, "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 7) INSERT INTO Povolenky (Rok, Kupon, Host) SELECT 2019, 'x' || i, 1 FROM n")
            f.TextBoxVydej1.Text = "0"
            f.Button7.PerformClick()
            Assert.Equal("Lituji, ale aplikace běží v režimu demoverze," & vbCrLf & "při kterém můžete vydat nejvýše deset povolenek!" & vbCr & "Nemohu proto založit další záznam vydané povolenky!", obsluha.Zpravy.Last())
            Assert.True(f.Visible)
        End Using
        ' The refused save added nothing, so ten remain.
        Assert.Equal(10, CInt(Hodnota(Databaze, "SELECT COUNT(*) FROM Povolenky")))
        Assert.Empty(Zaznamy("SELECT ID FROM Platby"))
    End Sub

    <Fact>
    Public Sub VraceniVykazu_KontrolyKuponuUlovkuKontrolRSALimitDemoverze()
        Ulovky()
        Proved(Databaze, "DELETE FROM Ulovky; INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (12, 'Karel Strážný')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.VráceníPovolenkyToolStripMenuItem.PerformClick()
            Dim k = Formulare.KuponPovolenky
            ' An empty coupon comes first, then one never issued in 2019.
            k.Button1.PerformClick()
            k.TextBox1.Text = "999999999999"
            k.Button1.PerformClick()
            Assert.True(k.Visible)
            k.TextBox1.Text = "112111900012"
            ' An already returned report gives a warning, but the form still opens for it.
            k.Button1.PerformClick()
            Dim f = Formulare.NoveUlovky
            ' An unknown ground keeps the save item hidden.
            Napis(f.RevirTextBox, "123")
            Assert.False(f.UložitToolStripMenuItem.Visible)
            Vykaz(f, "413002", "1", "2", "")
            ' Zero visits with a catch also hides saving. One visit shows it again.
            Napis(f.DochazkyTextBox, "0")
            Assert.False(f.UložitToolStripMenuItem.Visible)
            Napis(f.DochazkyTextBox, "1")
            Assert.True(f.UložitToolStripMenuItem.Visible)
            ' Two carp with no weight are refused on save, and nothing is written.
            f.UložitToolStripMenuItem.PerformClick()
            Assert.Empty(Zaznamy("SELECT ID FROM Ulovky"))
            Napis(f.KaprKgTextBox, "3")
            f.UložitToolStripMenuItem.PerformClick()
            Dim rs = Formulare.HromadnyZaznamKontrolRS
            ' "3202" is no valid day and month and 513002 is no ground. Both fields are cleared
            ' along with their labels.
            rs.TextBoxDatum1.Text = "3202"
            rs.TextBoxRevir1.Text = "513002"
            Assert.Equal({"", "", "", ""}, {rs.TextBoxDatum1.Text, rs.LabelDatum1.Text, rs.TextBoxRevir1.Text, rs.LabelRevir1.Text})
            rs.TextBoxDatum1.Text = "0607"
            ' A row with a date but no ground or warden cannot be saved, and the form stays.
            rs.Button1.PerformClick()
            Assert.True(rs.Visible)
            rs.TextBoxRevir1.Text = "413002"
            rs.TextBoxClenRS1.Text = "12"
            ' Button2 saves the filled row and clears it for the next one.
            rs.Button2.PerformClick()
            Assert.Equal({"", ""}, {rs.TextBoxDatum1.Text, rs.LabelClenRS1.Text})
            ' Button3 closes the inspections without going back to the coupon prompt.
            rs.Button3.PerformClick()
            Assert.False(k.Visible)
            Assert.Equal({"Zadejte číslo kuponu povolenky!", "Povolenka s číslem kuponu 999999999999 nebyla v roce 2019 vydána!",
                          "POZOR, tato povolenka (výkaz úlovků a docházek) je již označena jako vrácená!", "Chybné údaje u ryby Kapr!",
                          "Není řádně vyplněn 1. řádek záznamu kontroly RS!"}, Hlaseni(obsluha))
            Assert.Equal({"112111900012|413002|2|3"}, Zaznamy("SELECT Kupon, Revir, KaprKS, KaprKG FROM Ulovky"))
            Assert.Equal({"102|12|06.07.2019|413002"}, Zaznamy("SELECT IDClena, CisloRS, Datum, Revir FROM KontrolyRS"))
            ' The demo keeps at most ten catch records a year and then leaves the permit unmarked.
            Proved(Databaze, "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 9) INSERT INTO Ulovky (Rok, Kupon) SELECT 2019, 'x' FROM n")
            Formulare.Hlavni.VráceníPovolenkyToolStripMenuItem.PerformClick()
            Formulare.KuponPovolenky.TextBox1.Text = "113111900011"
            Formulare.KuponPovolenky.Button1.PerformClick()
            Vykaz(Formulare.NoveUlovky, "411001", "4", "2", "5")
            Formulare.NoveUlovky.UložitADalšíVýkazBezRS.PerformClick()
            Assert.Equal("Lituji, ale aplikace běží v režimu demoverze," & vbNewLine & "při kterém můžete uložit nejvýše deset záznamů úlovků!" & vbCr & "Nemohu proto založit další záznam úlovků!", obsluha.Zpravy.Last())
        End Using
        Assert.Equal(10, CInt(Hodnota(Databaze, "SELECT COUNT(*) FROM Ulovky")))
        ' Because the catch was refused, the permit stays unreturned.
        Assert.Equal({"False"}, Zaznamy("SELECT Vraceno FROM Povolenky WHERE Kupon = '113111900011'"))
    End Sub

    <Fact>
    Public Sub FiltrPovolenek_KodKuponuDrzitelObdobiVraceniAVydavatel()
        Povolenky()
        ' The guest permit now has a different issuer, so the issuer filter can leave it out.
        Proved(Databaze, "UPDATE Povolenky SET PovolenkuVydal = 'Pokladní B' WHERE Kupon = '611011900004'")
        Using obsluha = Pripoj()
            Dim vysledky As New List(Of String)
            Dim filtry As New List(Of Action(Of FiltrPovolenek)) From {
                Sub(f)
                    f.RadioButton2.Checked = True
                    ' Member permits with A6 cleared list both member coupons.
                    f.CheckBoxA6.Checked = False
                End Sub,
                Sub(f) f.RadioButton3.Checked = True,
                Sub(f)
                    ' The period from 1 February to 31 March keeps the permits issued on 10
                    ' February (112…) and 10 March (the guest). 113… was issued on 10 January.
                    f.CheckBoxObdobi.Checked = True
                    f.TextBox1.Text = "1.2.2019"
                    f.TextBox2.Text = "31.3.2019"
                End Sub,
                Sub(f) f.RadioButtonVracene2.Checked = True,
                Sub(f)
                    ' Only Pokladní A's permits remain, and the sort choice puts 113… before 112….
                    f.CheckBoxVydane.Checked = True
                    f.ComboBox1.SelectedItem = "Pokladní A"
                    f.RadioButtonRadit3.Checked = True
                End Sub}
            For Each filtr In filtry
                Formulare.Hlavni.VydanéPovolenkyToolStripMenuItem.PerformClick()
                filtr(Formulare.FiltrPovolenek)
                Formulare.FiltrPovolenek.Button1.PerformClick()
                ' The rows are read from the form's data set rather than from a report, because
                ' this filter leads to the record form.
                vysledky.Add(String.Join(",", CType(Formulare.PovolenkyVydane.PovolenkyDataSet, DataSet).Tables("Povolenky").Rows.Cast(Of DataRow)().Select(Function(r) r("Kupon"))))
                ' Closing the form lets the next menu click start from a fresh filter.
                Formulare.PovolenkyVydane.Close()
            Next
            Assert.Equal({"112111900012,113111900011", "113111900011", "112111900012,611011900004", "112111900012", "113111900011,112111900012"}, vysledky)
        End Using
    End Sub

    <Fact>
    Public Sub SumareUlovku_ObdobiDetailniFiltrADrzitelskyFiltrVekoveSkupiny()
        Ulovky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrTiskSumare
            ' January keeps only the permit issued on 10 January, 113….
            f.ComboBoxObdobi.SelectedItem = "leden"
            f.Button1.PerformClick()
            Assert.Equal({"113111900011"}, Sloupec(Sestava(), "Kupon"))
            Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
            f = Formulare.FiltrTiskSumare
            f.TabControl1.SelectedIndex = 1
            f.CheckBox1.Checked = True
            ' "113" is shorter than the five digits the coupon filter needs.
            f.TextBox1.Text = "113"
            f.Button1.PerformClick()
            f.TextBox1.Text = "11311"
            f.CheckBox2.Checked = True
            ' 511001 is no ground in CiselnikReviru.
            f.TextBox2.Text = "511001"
            f.Button1.PerformClick()
            ' The detail filter cannot be combined with data of another organisation, and the
            ' filter stays open.
            f.RadioButtonPovolenky2.Checked = True
            f.Button1.PerformClick()
            Assert.True(f.Visible)
            f.RadioButtonPovolenky1.Checked = True
            f.TextBox2.Text = "411001"
            ' Coupons starting 11311 on ground 411001 give 101's record only.
            f.Button1.PerformClick()
            Assert.Equal({"113111900011"}, Sloupec(Sestava(), "Kupon"))
            ' With 101 adult and 102 a child, the age-group filter can separate them.
            Proved(Databaze, "UPDATE Cleni SET VekovaSkupina2019 = 'Dospělí' WHERE Legitimace = 101; UPDATE Cleni SET VekovaSkupina2019 = 'Děti' WHERE Legitimace = 102")
            For Each celkovy In {False, True}
                Formulare.Hlavni.SumareUlovkuToolStripMenuItem.PerformClick()
                Formulare.FiltrTiskSumare.TabControl1.SelectedIndex = 2
                Formulare.FiltrTiskSumare.RadioButton3.Checked = celkovy
                Formulare.FiltrTiskSumare.RadioButtonDrzitelC4.Checked = True
                Formulare.FiltrTiskSumare.Button1.PerformClick()
                ' In both the per-record and the total report the only row holds 2 carp, which is
                ' 101's catch.
                Assert.Equal({"2"}, Sloupec(Sestava(), "KaprKS"))
            Next
            ' Only the first three messages of the test are compared.
            Assert.Equal({"Je třeba zadat první pětičíslí kupónů!", "Chyba v čísle revíru!", "Detailní filtr povolenek nelze kombinovat s výběrem dat pořízených jinou MO!"}, Hlaseni(obsluha))
        End Using
    End Sub

    <Fact>
    Public Sub ZaznamyUlovku_KontrolaBezChybChybnyRevirInfoBezPovolenkyASmazani()
        Ulovky()
        ' The guest record gets 4 kg, so the first check finds no error. Its coupon is changed to
        ' one never issued.
        Proved(Databaze, "UPDATE Ulovky SET KaprKG = 4, Kupon = '999999999999' WHERE IDClena = 0")
        Using obsluha = Pripoj("OK", "OK", "OK", "Yes", "No")
            Formulare.Hlavni.VráceníVýkazuÚlovkůToolStripMenuItem.PerformClick()
            Formulare.FiltrUlovku.Button1.PerformClick()
            Dim f = Formulare.ZaznamyUlovku
            f.TestDatToolStripMenuItem.PerformClick()
            Napis(f.RevirTextBox, "500000")
            ' An unknown ground disables the navigator until it is corrected.
            Assert.False(f.UlovkyBindingNavigator.Enabled)
            f.TestDatToolStripMenuItem.PerformClick()
            Napis(f.RevirTextBox, "413002")
            Obsluha.Udalost(f, "PohybFocusu", f.RevirTextBox, New KeyEventArgs(Keys.Enter))
            ' The last record is the one with the unknown coupon. The holder item reports that no
            ' permit was found.
            f.BindingNavigatorMoveLastItem.PerformClick()
            f.DržitelPovolenkyToolStripMenuItem.PerformClick()
            ' The answers "Yes" and "No" to the two delete questions let the removal go through,
            ' and the save writes it.
            f.BindingNavigatorDeleteItem.PerformClick()
            f.UlovkyBindingNavigatorSaveItem.PerformClick()
            Assert.Equal({"Hotovo. Žádná (další) chyba nenalezena!", "Nalezena chyba - chybné číslo revíru! Prosím, opravte ji!",
                          "Povolenka s číslem kuponu 999999999999 nebyla v databázi vydaných povolenek na rok 2019 NALEZENA!"}, Hlaseni(obsluha).Take(3))
        End Using
        ' Only the two member records remain.
        Assert.Equal({"112111900012|413002", "113111900011|411001"}, Zaznamy("SELECT Kupon, Revir FROM Ulovky ORDER BY Kupon"))
    End Sub

    <Fact>
    Public Sub Platby_BezCiselnikuRokuNelzeOtevritAClenHostDokladSmazani()
        Clen(101, "Jan", "Novák")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyPlatebToolStripMenuItem.PerformClick()
            Formulare.Hlavni.TiskovéSestavyToolStripMenuItem2.PerformClick()
            ' With no payment code list for the year, neither payment menu opens a window.
            Assert.False(Formulare.FiltrPlateb.Visible Or Formulare.FiltrTiskPlateb.Visible)
            Assert.Equal({"Nemáte naplněný číselník Platby pro tento rok! Nelze pokračovat....", "Nemáte naplněný číselník Platby pro tento rok! Nelze pokračovat...."}, Hlaseni(obsluha))
        End Using
        CiselnikyPovolenek()
        Proved(Databaze, "INSERT INTO Platby (IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni) VALUES " &
               "(101, 2019, 'Vratka', 0, 100, '2019-03-01 00:00:00', 'Novák', 0, '', 'Pokladní A'), (101, 2019, 'Povolenka host', 800, 0, '2019-03-02 00:00:00', 'Novák', 0, '201900002', 'Pokladní A')")
        ' The full message list is compared below, without Hlaseni's Skip(2). The five messages
        ' asserted are all this Obsluha records.
        Using obsluha As New Obsluha("Yes", "OK", "Yes", "No", "Yes")
            Formulare.Hlavni.ZáznamyPlatebToolStripMenuItem.PerformClick()
            Formulare.FiltrPlateb.Button1.PerformClick()
            Dim f = Formulare.Platby
            ' The first record has an empty document number. Printing asks first and then refuses.
            f.TiskDokladuToolStripMenuItem.PerformClick()
            f.Button2.PerformClick()
            ' "---" is no text in the code list, so Button3 leaves both amounts at 0.
            Napis(f.TextPopisComboBox, "---")
            f.Button3.PerformClick()
            f.PlatbyBindingNavigatorSaveItem.PerformClick()
            f.BindingNavigatorMoveLastItem.PerformClick()
            ' The last record, 201900002, is deleted after two confirmations. Closing then asks to
            ' save, and the answer "Yes" writes both changes.
            f.BindingNavigatorDeleteItem.PerformClick()
            f.Close()
            Assert.Equal({"Vytisknout platební doklad č. ?", "Lze vytisknout pouze v případě, kdy je zadáno číslo dokladu!", "Chystáte se odstranit záznam platby! Opravdu odstranit?",
                          "Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", "Byly provedeny změny v datatech. Mám změny uložit?"}, obsluha.Zpravy)
        End Using
        ' What remains is the first row, now with IDClena 0 after Button2, text "---", zero
        ' amounts and Hotovost False.
        Assert.Equal({"0|---|0|0|False"}, Zaznamy("SELECT IDClena, TextPopis, CastkaPrijem, CastkaVydej, Hotovost FROM Platby"))
    End Sub

End Class
