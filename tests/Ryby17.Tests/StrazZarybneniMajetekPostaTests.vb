Imports Ryby17
Imports System.Data
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The fishing guard, stocking, asset, post, barcode and login jobs, each started from the
''' main window's menu of a program connected as a user connects it, on data typed into its forms.
''' </summary>
Public Class StrazZarybneniMajetekPostaTests
    Inherits TestProgramu

    ''' <summary>
    ''' Each member gets the fixed birth date 1980-05-01. The check-record test shows it as
    ''' 01.05.1980. The group goes into the 2019 column, and Dospělí is the default.
    ''' </summary>
    Private Sub Clen(legitimace As Long, jmeno As String, prijmeni As String, Optional skupina As String = "Dospělí")
        Proved(Databaze, "INSERT INTO Cleni (Legitimace, Jmeno, Prijmeni, DatumNarozeni, Ulice, CP, Mesto, PSC, Skupina2019, StavClenstvi2019) VALUES (?, ?, ?, '1980-05-01 00:00:00', 'Rybní', '5', 'Kolín', 28002, ?, 'Člen')", legitimace, jmeno, prijmeni, skupina)
    End Sub

    Private Sub Revir(cislo As Long, nazev As String)
        ' Every district is inserted with PodrevirCislo 1. The stocking plan and stocking tests
        ' rely on that first sub-district.
        Proved(Databaze, "INSERT INTO CiselnikReviru (Cislo, Nazev, PodrevirCislo) VALUES (?, ?, 1)", cislo, nazev)
    End Sub

    Private Sub Straz(cislo As Long, jmeno As String, pusobnost As String, od As Integer, doRoku As Integer)
        ' PlatiOd and PlatiDo are years. The guard report test uses them to split guards: 42
        ' (2018–2020) is valid in 2019, while 9 (2010–2015) is not.
        Proved(Databaze, "INSERT INTO CiselnikRS (CisloRS, JmenoRS, Pusobnost, PlatiOd, PlatiDo) VALUES (?, ?, ?, ?, ?)", cislo, jmeno, pusobnost, od, doRoku)
    End Sub

    ''' <summary>The rows of a query, each as its values joined by "|" (dates as yyyy-MM-dd).</summary>
    Private Function Data(sql As String) As List(Of String)
        ' Each row's values pass through Text, so dates, DBNull and numbers compare as plain
        ' strings, for example "2019-06-12" or an empty field.
        Return Radky(Databaze, sql).Select(Function(r) String.Join("|", r.Select(AddressOf Text))).ToList()
    End Function

    ''' <summary>
    ''' Dates are shortened to yyyy-MM-dd and DBNull becomes "". CStr follows the current culture,
    ''' which is why the expected decimals carry a comma, so 375.5 reads "375,5", and why flags read
    ''' "True" and "False".
    ''' </summary>
    Private Shared Function Text(v As Object) As String
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd")
        Return If(IsDBNull(v), "", CStr(v))
    End Function

    ''' <summary>The report the report window shows.</summary>
    Private Shared Function Sestava() As ReportDocument
        ' The report is taken from what the viewer of the TiskoveSestavy default instance holds.
        ' It therefore reflects the most recent print job, even after the Using has ended.
        Return CType(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource, ReportDocument)
    End Function

    ''' <summary>The shown rows of the report, the named columns joined by "|".</summary>
    Private Shared Function Ukazuje(ParamArray sloupce() As String) As List(Of String)
        ' Columns are read by name from the report's data rows, in the order given. For example,
        ' Ukazuje("CisloRS", "JmenoRS") yields "42|Karel Strážný".
        Return Sestava().Data.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", sloupce.Select(Function(s) Text(r(s))))).ToList()
    End Function

    ''' <summary>Double-clicks a row of a grid, as the mouse does.</summary>
    Private Shared Sub Dvojklik(mrizka As DataGridView, radek As Integer)
        ' The current cell is moved to the row first, so a handler that reads the grid's current
        ' row sees the same row as the event arguments.
        mrizka.CurrentCell = mrizka.Rows(radek).Cells(0)
        ' OnCellDoubleClick is protected, so it is found through reflection with NonPublic and
        ' Instance. Calling it raises CellDoubleClick just as a real double-click would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mrizka, {New DataGridViewCellEventArgs(0, radek)})
    End Sub

    ''' <summary>
    ''' Each character adds its code plus its 1-based position, and the sum is then multiplied by 31
    ''' and 113 is added. For "ab": (97 + 1) + (98 + 2) = 198, 198 × 31 + 113 = 6251. The asserts
    ''' compare this with the stored Heslo.
    ''' </summary>
    Private Shared Function HashHesla(heslo As String) As Long
        Dim soucet As Long = 0
        For i = 1 To heslo.Length
            soucet += Asc(heslo(i - 1)) + i
        Next
        Return soucet * 31 + 113
    End Function

    ' ---------------------------------------------------------------- Rybářská stráž

    <Fact>
    Public Sub ZaznamKontrolyRSSDoplnenymiUdaji()
        Clen(123, "Jan", "Novák")
        Revir(411001, "Labe 1")
        Straz(42, "Karel Strážný", "místní", 2018, 2020)
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyKontrolToolStripMenuItem.PerformClick()
            Formulare.FiltrKontrolRS.Button1.PerformClick()
            Dim z = Formulare.ZaznamyKontrolRS
            z.BindingNavigatorAddNewItem.PerformClick()
            z.DatumTextBox.Text = "12.6.2019"
            ' Doplnit údaj opens NajdiCisloIDRS. Each combo choice followed by its button fills
            ' one field of the new record: the district, the guard and the member.
            z.DoplnUdajToolStripMenuItem.PerformClick()
            Dim n = Formulare.NajdiCisloIDRS
            n.ComboBoxRevir.SelectedIndex = 0 : n.Button1.PerformClick()
            n.ComboBoxClenRS.SelectedIndex = 0 : n.Button2.PerformClick()
            ' Member index 1 is the entry that gives "Jan Novák" in the label assert below.
            n.ComboBoxClenMO.SelectedIndex = 1 : n.Button3.PerformClick()
            n.Close()
            z.InfoToolStripMenuItem.PerformClick()
            Assert.Equal({"Karel Strážný", "Labe 1", "Jan Novák, 01.05.1980"}, {z.LabelClenRS.Text, z.LabelRevirNazev.Text, z.LabelIDClena.Text})
            z.KontrolyRSBindingNavigatorSaveItem.PerformClick()
            ' Skip(2) drops the update-check and demo messages from connecting. An empty join
            ' means that saving raised no further message.
            Assert.Equal("", String.Join("/", obsluha.Zpravy.Skip(2)))
            z.Close()
        End Using
        ' Rok is 2019, the demo's working year, and the date is stored as 2019-06-12 from the
        ' typed 12.6.2019.
        Assert.Equal({"123|2019|42|411001|2019-06-12"}, Data("SELECT IDClena, Rok, CisloRS, Revir, Datum FROM KontrolyRS"))
    End Sub

    <Fact>
    Public Sub FiltrKontrolVybiraRokStrazceAOdmitaChybneCislo()
        Clen(123, "Jan", "Novák")
        Straz(42, "Karel Strážný", "místní", 2018, 2020)
        Straz(7, "Petr Hlídač", "krajská", 2010, 2025)
        Proved(Databaze, "INSERT INTO KontrolyRS (IDClena, Rok, CisloRS, Datum, Revir) VALUES (123, 2019, 42, '2019-05-01 00:00:00', 411001), (123, 2019, 7, '2019-05-02 00:00:00', 411001), (123, 2018, 42, '2018-05-01 00:00:00', 411001)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyKontrolToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrKontrolRS
            f.CheckBox1.Checked = True
            ' "Labe" is not a district number, so the filter reports the error and stays open
            ' instead of showing records.
            f.TextBox1.Text = "Labe"
            f.Button1.PerformClick()
            Assert.Equal("Chyba v čísle revíru!", obsluha.Zpravy.Last())
            Assert.True(f.Visible)
            f.CheckBox1.Checked = False
            ' Guards are listed as a 10-digit zero-padded number followed by the name, so 42 is
            ' "0000000042 Karel Strážný". Choosing a guard ticks CheckBox2 by itself.
            f.ComboBoxClenRS.SelectedIndex = f.ComboBoxClenRS.Items.IndexOf("0000000042 Karel Strážný")
            Assert.True(f.CheckBox2.Checked)
            f.Button1.PerformClick()
            Dim z = Formulare.ZaznamyKontrolRS
            ' Of the three checks, two belong to guard 42. Only the one from 2019 is left, dated
            ' 2019-05-01.
            Assert.Equal(1, z.KontrolyRSBindingSource.Count)
            Assert.Equal("2019-05-01", Text(CType(z.KontrolyRSBindingSource.Current, DataRowView)("Datum")))
            z.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ZaznamPrestupkuSIdentifikaciClenaATiskem()
        Clen(123, "Jan", "Novák")
        Clen(200, "Eva", "Malá")
        Using obsluha = Pripoj()
            Formulare.Hlavni.PřestupkyToolStripMenuItem.PerformClick()
            Formulare.FiltrPrestupku.Button4.PerformClick()
            Dim z = Formulare.ZaznamyPrestupku
            z.BindingNavigatorAddNewItem.PerformClick()
            z.OsobaTextBox.Text = "Jan Novák"
            z.DatumTextBox.Text = "14.7.2019"
            z.HodinaTextBox.Text = "10:30"
            z.MistoTextBox.Text = "Labe u jezu"
            z.PopisTextBox.Text = "Lov bez povolenky"
            ' Button1 opens IdentifikaceClena. Double-clicking row 1 fills IDClena, and the label
            ' assert ties that row to member 123.
            z.Button1.PerformClick()
            Dvojklik(Formulare.IdentifikaceClena.CleniDataGridView, 1)
            Assert.Equal("123", z.IDClenaLabel1.Text)
            z.PrestupkyBindingNavigatorSaveItem.PerformClick()
            z.TiskToolStripMenuItem.PerformClick()
            Assert.Equal("Tiskové sestavy - Přestupek", Formulare.TiskoveSestavy.Text)
            ' Printing the saved offence fills the report with one row. Hodina and Místo are
            ' checked in the table below instead.
            Assert.Equal({"123|Jan Novák|2019-07-14|Lov bez povolenky"}, Ukazuje("IDClena", "Osoba", "Datum", "Popis"))
            Assert.Equal("", String.Join("/", obsluha.Zpravy.Skip(2)))
            z.Close()
        End Using
        Assert.Equal({"123|Jan Novák|2019-07-14|10:30|Labe u jezu"}, Data("SELECT IDClena, Osoba, Datum, Hodina, Misto FROM Prestupky"))
    End Sub

    <Fact>
    Public Sub FiltrPrestupkuPodleClenaJmenaARoku()
        Clen(123, "Jan", "Novák")
        Clen(200, "Eva", "Malá")
        Proved(Databaze, "INSERT INTO Prestupky (IDClena, Osoba, Datum) VALUES (123, 'Jan Novák', '2019-07-14 00:00:00'), (200, 'Eva Malá', '2019-03-01 00:00:00'), (123, 'Jan Novák', '2018-01-05 00:00:00'), (0, 'Host O''Neill', '2019-08-01 00:00:00')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.PřestupkyToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrPrestupku
            ' The year combo starts at the working year, 2019.
            Assert.Equal("2019", f.ComboBoxZaRok.Text)
            f.Button3.PerformClick()
            Dvojklik(Formulare.IdentifikaceClena.CleniDataGridView, 1)
            f.RadioButtonB3.Checked = True
            ' For member 123, the 2019 filter keeps 2019-07-14 and drops 2018-01-05, which gives
            ' 1.
            f.Button4.PerformClick()
            Assert.Equal(1, Formulare.ZaznamyPrestupku.PrestupkyBindingSource.Count)
            Formulare.ZaznamyPrestupku.FiltrToolStripMenuItem.PerformClick()
            ' f is fetched again from Formulare, since the filter form was closed and reopened
            ' through the menu.
            f = Formulare.FiltrPrestupku
            f.RadioButtonB2.Checked = True
            ' The apostrophe in O'Neill puts the text filter to the test with a quote. The
            ' inserted row escapes it as O''Neill in SQL.
            f.TextBox1.Text = "O'Neill"
            f.Button4.PerformClick()
            Assert.Equal("Host O'Neill", CType(Formulare.ZaznamyPrestupku.PrestupkyBindingSource.Current, DataRowView)("Osoba"))
            Formulare.ZaznamyPrestupku.FiltrToolStripMenuItem.PerformClick()
            Formulare.FiltrPrestupku.ComboBoxZaRok.Text = "vše"
            Formulare.FiltrPrestupku.RadioButtonC2.Checked = True
            Formulare.FiltrPrestupku.Button4.PerformClick()
            ' With the year set to "vše" and RadioButtonC2 chosen, all four inserted offences are
            ' shown.
            Assert.Equal(4, Formulare.ZaznamyPrestupku.PrestupkyBindingSource.Count)
            Formulare.ZaznamyPrestupku.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SestavaClenuRSMistniSPlatnymOdznakem()
        Straz(42, "Karel Strážný", "místní", 2018, 2020)
        Straz(7, "Petr Hlídač", "krajská", 2010, 2025)
        Straz(9, "Old Hlídač", "místní", 2010, 2015)
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaČlenůRSToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrTiskClenoveRS
            f.RadioButtonA2.Checked = True
            f.CheckBox1.Checked = True
            f.Button1.PerformClick()
        End Using
        Assert.Equal("Tiskové sestavy - Sestava členů RS", Formulare.TiskoveSestavy.Text)
        ' Guard 7 drops out on Působnost (krajská) and guard 9 on validity, since it ended in
        ' 2015. That leaves only 42.
        Assert.Equal({"42|Karel Strážný"}, Ukazuje("CisloRS", "JmenoRS"))
        Assert.Equal("Působnost: místní, v roce 2019 s platným odznakem RS", Sestava().Parametry("PopisSestavy"))
    End Sub

    <Fact>
    Public Sub StatistikaKontrolPocitaKontrolyKazdehoStrazce()
        Revir(411001, "Labe 1")
        Straz(42, "Karel Strážný", "místní", 2018, 2020)
        Straz(7, "Petr Hlídač", "krajská", 2010, 2025)
        Proved(Databaze, "INSERT INTO KontrolyRS (IDClena, Rok, CisloRS, Datum, Revir) VALUES (123, 2019, 42, '2019-05-01 00:00:00', 411001), (124, 2019, 42, '2019-05-02 00:00:00', 411002), (123, 2019, 7, '2019-06-02 00:00:00', 411001), (123, 2018, 7, '2018-06-02 00:00:00', 411001)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.StatistikckéSestavyToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskStatistikaRS.Button1.PerformClick()
            ' The report rows are counted per guard number. Guard 7's 2018 check is not counted,
            ' which gives 42 → 2 and 7 → 1.
            Dim podleStrazce = Ukazuje("CisloRS").GroupBy(Function(c) c).ToDictionary(Function(g) g.Key, Function(g) g.Count())
            Assert.Equal(New Dictionary(Of String, Integer) From {{"42", 2}, {"7", 1}}, podleStrazce)
            Assert.Equal("Bez rozlišení revíru kontrol", Sestava().Parametry("PopisSestavy"))

            Formulare.Hlavni.StatistikckéSestavyToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrTiskStatistikaRS
            f.CheckBox1.Checked = True
            f.Button1.PerformClick()
            ' With the district filter on but no number entered, the report is refused with this
            ' message.
            Assert.Equal("Nebylo uvedeno číslo revíru!", obsluha.Zpravy.Last())
            f.TextBox1.Text = "411001"
            ' Typing the number looks up its name in CiselnikReviru straight away.
            Assert.Equal("Labe 1", f.LabelRevir.Text)
            f.Button1.PerformClick()
        End Using
        ' Guard 42's check on district 411002 now drops out, leaving one row for each guard.
        ' 411002 was counted above even though it is not in CiselnikReviru.
        Assert.Equal({"7", "42"}, Ukazuje("CisloRS").OrderBy(Function(c) CInt(c)))
        Assert.Equal("Pouze na revíru 411001 Labe 1", Sestava().Parametry("PopisSestavy"))
    End Sub

    <Fact>
    Public Sub StatistikaKontrolClenuMO()
        Clen(123, "Jan", "Novák")
        Clen(200, "Eva", "Malá")
        Proved(Databaze, "INSERT INTO KontrolyRS (IDClena, Rok, CisloRS, Datum, Revir) VALUES (123, 2019, 42, '2019-05-01 00:00:00', 411001), (123, 2019, 7, '2019-06-02 00:00:00', 411001), (200, 2019, 7, '2019-06-03 00:00:00', 411001), (200, 2018, 7, '2018-06-03 00:00:00', 411001), (0, 2019, 7, '2019-06-03 00:00:00', 411001)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.SestavaStatistikyKontrolČlenůToolStripMenuItem.PerformClick()
        End Using
        ' Member 123 has two 2019 checks and member 200 has one, since the 2018 check is left out.
        ' The row with IDClena 0 matches no member and does not appear.
        Assert.Equal({"200|Malá Eva|1", "123|Novák Jan|2"}, Ukazuje("Legitimace", "Jmeno", "PocetKontrol"))
    End Sub

    ' ---------------------------------------------------------------- Zarybnění

    <Fact>
    Public Sub ZarybnovaciPlanKopieZMinulehoRokuZaznamATisk()
        Revir(411001, "Labe 1")
        Proved(Databaze, "INSERT INTO ZarybnovaciPlan (Rok, Revir, Podrevir, Ryba, Vek, RybaKS) VALUES (2018, 411001, 1, 'Kapr', '2', 800), (2018, 411001, 1, 'Stika', '1', 50)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZarybňovacíPlánToolStripMenuItem.PerformClick()
            Formulare.FiltrZarybnovaciPlan.Button1.PerformClick()
            Dim z = Formulare.ZarybnovaciPlan
            ' The 2019 plan starts empty, which is the case where copying from 2018 is allowed.
            Assert.Equal(0, z.ZarybnovaciPlanBindingSource.Count)
            ' Two Yes answers are queued. One of them answers the question asserted below, which
            ' counts the two 2018 rows.
            obsluha.Odpovedi.Enqueue("Yes") : obsluha.Odpovedi.Enqueue("Yes")
            z.NačístkopieToolStripMenuItem.PerformClick()
            Assert.Equal("Bude přeneseno 2 záznamů plánů zarybnění. Pokračovat?", obsluha.Zpravy.Last())
            Assert.Equal(2, z.ZarybnovaciPlanBindingSource.Count)
            z.BindingNavigatorAddNewItem.PerformClick()
            z.RevirTextBox.Text = "411001"
            z.PodrevirTextBox.Text = "2"
            z.RybaComboBox.Text = "Lin"
            z.VekComboBox.Text = "3"
            z.RybaKSTextBox.Text = "300"
            z.ZarybnovaciPlanBindingNavigatorSaveItem.PerformClick()
            z.TiskToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskZarybnovaciPlan.Button1.PerformClick()
            z.Close()
        End Using
        ' The copies keep the district, sub-district, species, age and count, and only Rok becomes
        ' 2019. The 2018 rows stay in place.
        Assert.Equal({"2018|411001|1|Kapr|2|800", "2018|411001|1|Stika|1|50", "2019|411001|1|Kapr|2|800", "2019|411001|1|Stika|1|50", "2019|411001|2|Lin|3|300"},
                     Data("SELECT Rok, Revir, Podrevir, Ryba, Vek, RybaKS FROM ZarybnovaciPlan ORDER BY Rok, Podrevir, Ryba"))
        Assert.Equal("Tiskové sestavy - Zarybňovací plán", Formulare.TiskoveSestavy.Text)
        ' The report shows only the 2019 rows, with the district name added from CiselnikReviru.
        Assert.Equal({"411001|Labe 1|1|Kapr|800", "411001|Labe 1|1|Stika|50", "411001|Labe 1|2|Lin|300"}, Ukazuje("Revir", "NazevReviru", "Podrevir", "Ryba", "RybaKS"))
    End Sub

    <Fact>
    Public Sub KopiePlanuJenDoPrazdnehoRokuAZRokuSDaty()
        Proved(Databaze, "INSERT INTO ZarybnovaciPlan (Rok, Revir, Podrevir, Ryba, Vek, RybaKS) VALUES (2019, 411001, 1, 'Kapr', '2', 800)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZarybňovacíPlánToolStripMenuItem.PerformClick()
            Formulare.FiltrZarybnovaciPlan.Button1.PerformClick()
            Formulare.ZarybnovaciPlan.NačístkopieToolStripMenuItem.PerformClick()
            ' 2019 already holds a row for 411001, so copying is refused.
            Assert.StartsWith("Kopírovat data zarybňovacích plánů z minulého roku lze pouze", obsluha.Zpravy.Last())
            Formulare.ZarybnovaciPlan.FiltrToolStripMenuItem.PerformClick()
            Formulare.FiltrZarybnovaciPlan.CheckBox1.Checked = True
            ' District 411002 has no 2019 rows, so copying is offered. But 2018 has nothing for
            ' it, which gives the "nebyly nalezeny" message, and the count stays at 1.
            Formulare.FiltrZarybnovaciPlan.TextBox1.Text = "411002"
            Formulare.FiltrZarybnovaciPlan.Button1.PerformClick()
            obsluha.Odpovedi.Enqueue("Yes")
            Formulare.ZarybnovaciPlan.NačístkopieToolStripMenuItem.PerformClick()
            Assert.Equal("Pro rok 2018 nebyly nalezeny žádné záznamy zarybňovacích plánů!", obsluha.Zpravy.Last())
            Formulare.ZarybnovaciPlan.Close()
        End Using
        Assert.Equal(1L, Hodnota(Databaze, "SELECT COUNT(*) FROM ZarybnovaciPlan"))
    End Sub

    <Fact>
    Public Sub NasazeniRybZaznamATisk()
        Revir(411001, "Labe 1")
        Using obsluha = Pripoj()
            Formulare.Hlavni.NasazeníRybToolStripMenuItem.PerformClick()
            Formulare.FiltrZarybnovaciPlan.Button1.PerformClick()
            Dim z = Formulare.ZaznamyZarybneni
            z.BindingNavigatorAddNewItem.PerformClick()
            z.DatumTextBox.Text = "20.4.2019"
            z.RevirTextBox.Text = "411001"
            z.PodrevirTextBox.Text = "1"
            z.RybaComboBox.Text = "Kapr"
            z.VekComboBox.Text = "2"
            z.RybaKSTextBox.Text = "750"
            ' The weight is typed with a decimal comma, and the saved value reads back as 375,5.
            z.RybaKGTextBox.Text = "375,5"
            z.RybaCenaTextBox.Text = "30000"
            z.ZarybneniBindingNavigatorSaveItem.PerformClick()
            z.TiskToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskZarybnění.Button1.PerformClick()
            Assert.Equal("", String.Join("/", obsluha.Zpravy.Skip(2)))
            z.Close()
        End Using
        ' Rok comes out as 2019, the working year, alongside the date 2019-04-20.
        Assert.Equal({"2019|2019-04-20|411001|1|Kapr|2|750|375,5|30000"}, Data("SELECT Rok, Datum, Revir, Podrevir, Ryba, Vek, RybaKS, RybaKG, RybaCena FROM Zarybneni"))
        Assert.Equal("Tiskové sestavy - Nasazení ryb", Formulare.TiskoveSestavy.Text)
        Assert.Equal({"2019-04-20|411001|Labe 1|Kapr|750|375,5"}, Ukazuje("Datum", "Revir", "NazevReviru", "Ryba", "RybaKS", "RybaKG"))
    End Sub

    <Fact>
    Public Sub PrehledHospodareniPlanNasazeniAUlovky()
        Revir(411001, "Labe 1")
        Proved(Databaze, "INSERT INTO ZarybnovaciPlan (Rok, Revir, Podrevir, Ryba, Vek, RybaKS) VALUES (2019, 411001, 1, 'Kapr', '2', 800)")
        Proved(Databaze, "INSERT INTO Zarybneni (Rok, Revir, Podrevir, Ryba, Vek, RybaKS, RybaKG, RybaCena, Datum) VALUES (2019, 411001, 1, 'Kapr', '2', 750, 375.5, 30000, '2019-04-20 00:00:00')")
        Proved(Databaze, "INSERT INTO Ulovky (IDClena, Rok, Kupon, Revir, Podrevir, KaprKS, KaprKG) VALUES (123, 2019, 'K1', 411001, 1, 12, 30.5)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.PřehledHospodařeníToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskZarybnovaciPlan.Button1.PerformClick()
        End Using
        Assert.Equal("Tiskové sestavy - Přehled hospodaření", Formulare.TiskoveSestavy.Text)
        ' Each species is given on one row, combining the plan (800), the stocking (750 pcs, 375,5
        ' kg, 30000) and the catch taken from Ulovky's KaprKS and KaprKG (12 pcs, 30,5 kg).
        Assert.Equal({"411001|Labe 1|Kapr|800|750|375,5|30000|12|30,5"}, Ukazuje("Revir", "NazevReviru", "Ryba", "PlanKS", "NasazenoKS", "NasazenoKG", "NasazenoCena", "UlovenoKS", "UlovenoKG"))
    End Sub

    ' ---------------------------------------------------------------- Majetek

    <Fact>
    Public Sub ZaznamMajetkuAHledaniPodleNazvu()
        ' The groups, persons and places lists must all be filled before the asset forms open, as
        ' the next test shows.
        Proved(Databaze, "INSERT INTO CiselnikMajetekSkupiny (Skupina) VALUES ('Lodě'); INSERT INTO CiselnikMajetekOsoby (Osoba) VALUES ('Hospodář'); INSERT INTO CiselnikMajetekMista (Misto) VALUES ('Klubovna'), ('Sklad')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyMajetkuToolStripMenuItem1.PerformClick()
            Formulare.FiltrMajetku.Button1.PerformClick()
            Dim z = Formulare.ZaznamyMajetku
            z.BindingNavigatorAddNewItem.PerformClick()
            z.NazevTextBox.Text = "Pramice"
            z.InventarniCisloTextBox.Text = "INV-7"
            z.SkupinaComboBox.Text = "Lodě"
            z.DatumPorizeniTextBox.Text = "3.3.2019"
            z.KusuTextBox.Text = "2"
            z.MernaJednotkaComboBox.Text = "ks"
            z.CenaZaJednotkuTextBox.Text = "12500"
            z.MistoComboBox.Text = "Sklad"
            z.OsobaComboBox.Text = "Hospodář"
            z.MajetekBindingNavigatorSaveItem.PerformClick()
            Assert.Equal("", String.Join("/", obsluha.Zpravy.Skip(2)))
            z.Close()
        End Using
        ' The typed 3.3.2019 is stored as 2019-03-03, and each combo's text is saved as entered.
        Assert.Equal({"Pramice|INV-7|Lodě|2019-03-03|2|ks|12500|Sklad|Hospodář"}, Data("SELECT Nazev, InventarniCislo, Skupina, DatumPorizeni, Kusu, MernaJednotka, CenaZaJednotku, Misto, Osoba FROM Majetek"))
    End Sub

    <Fact>
    Public Sub MajetekVyzadujeVsechnyTriCiselniky()
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyMajetkuToolStripMenuItem1.PerformClick()
            ' Each click fills one more list and then tries again. Each refusal names the next
            ' empty list, in the order groups, persons, places, and the print menu checks the same
            ' lists.
            Proved(Databaze, "INSERT INTO CiselnikMajetekSkupiny (Skupina) VALUES ('Lodě')")
            Formulare.Hlavni.ZáznamyMajetkuToolStripMenuItem1.PerformClick()
            Proved(Databaze, "INSERT INTO CiselnikMajetekOsoby (Osoba) VALUES ('Hospodář')")
            Formulare.Hlavni.TiskovéSestavyMajetkuToolStripMenuItem.PerformClick()
            Assert.Equal({"Nemáte naplněný číselník Majetek - Skupiny majetku! Nelze pokračovat....",
                          "Nemáte naplněný číselník Majetek - Odpovědné osoby! Nelze pokračovat....",
                          "Nemáte naplněný číselník Majetek - Místa uložení! Nelze pokračovat...."}, obsluha.Zpravy.Skip(2))
            ' None of the refused clicks leaves either asset filter form open.
            Assert.False(Application.OpenForms.OfType(Of FiltrMajetku).Any() OrElse Application.OpenForms.OfType(Of FiltrTiskMajetku).Any())
        End Using
    End Sub

    <Fact>
    Public Sub SestavyMajetkuFiltrOsobyAVolbaSestavy()
        Proved(Databaze, "INSERT INTO CiselnikMajetekSkupiny (Skupina) VALUES ('Lodě'), ('Sítě'); INSERT INTO CiselnikMajetekOsoby (Osoba) VALUES ('Hospodář'), ('Předseda'); INSERT INTO CiselnikMajetekMista (Misto) VALUES ('Sklad')")
        Proved(Databaze, "INSERT INTO Majetek (Nazev, InventarniCislo, Skupina, Osoba, Misto, Kusu) VALUES ('Pramice', 'INV-7', 'Lodě', 'Hospodář', 'Sklad', 2), ('Vezírek', 'INV-8', 'Sítě', 'Předseda', 'Sklad', 1), ('Kánoe', 'INV-9', 'Lodě', 'Předseda', 'Sklad', 1)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.TiskovéSestavyMajetkuToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrTiskMajetku
            f.RadioButtonA2.Checked = True
            f.CheckBox1.Checked = True
            f.OsobaComboBox.Text = "Předseda"
            f.RadioButtonB2.Checked = True
            f.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Úplná sestava majetku", Formulare.TiskoveSestavy.Text)
            ' Filtering on the person Předseda keeps two of the three assets. Pramice belongs to
            ' Hospodář.
            Assert.Equal({"Kánoe|INV-9", "Vezírek|INV-8"}, Ukazuje("Nazev", "InventarniCislo"))
            Assert.Equal("Odpovědná osoba: Předseda", Sestava().Parametry("PopisSestavy"))
            Formulare.Hlavni.TiskovéSestavyMajetkuToolStripMenuItem.PerformClick()
            f = Formulare.FiltrTiskMajetku
            f.RadioButtonA3.Checked = True
            f.Button1.PerformClick()
        End Using
        Assert.Equal("Tiskové sestavy - Karty majetku", Formulare.TiskoveSestavy.Text)
        ' The cards report is filtered again from a fresh choice and holds all three assets.
        Assert.Equal(3, Sestava().Data.Rows.Count)
    End Sub

    ' ---------------------------------------------------------------- Pošta

    <Fact>
    Public Sub KnihaPostyZaznamyAVlozeniAdresyAObsahu()
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyPoštyToolStripMenuItem.PerformClick()
            Formulare.FiltrPosty.ProsinecToolStripMenuItem.PerformClick()
            Formulare.FiltrPosty.TextBox1.Text = "1.1.2019"
            Formulare.FiltrPosty.Button1.PerformClick()
            Dim k = Formulare.KnihaPosty
            k.BindingNavigatorAddNewItem.PerformClick()
            k.DorucenoTextBox.Text = "5.2.2019"
            k.Adresa1TextBox.Text = "Rybářský svaz"
            k.Adresa2TextBox.Text = "Žitná 25"
            k.Adresa3TextBox.Text = "Praha 1"
            k.PSCTextBox.Text = "11000"
            k.ObsahTextBox.Text = "Známky na rok 2019"
            k.ZpusobDoruceniComboBox.Text = "Doporučeně"
            ' The expected rows show TerminVyrizeni equal to the delivery date only for this
            ' record, which used Button1. The later record leaves it empty.
            k.Button1.PerformClick()
            k.PostaBindingNavigatorSaveItem.PerformClick()
            k.BindingNavigatorAddNewItem.PerformClick()
            k.DorucenoTextBox.Text = "9.3.2019"
            ' The handlers are registered just before each menu click. Double-clicking row 0
            ' copies the first record's address and content into the new one.
            obsluha.Pri("VložitAdresuDoZaznamu", Sub(okno) Dvojklik(CType(okno, VložitAdresuDoZaznamu).PostaDataGridView, 0))
            k.VložitAdresuToolStripMenuItem.PerformClick()
            obsluha.Pri("VlozitObsahDoZaznamu", Sub(okno) Dvojklik(CType(okno, VlozitObsahDoZaznamu).PostaDataGridView, 0))
            k.VložitObsahToolStripMenuItem.PerformClick()
            k.OdeslanaRadioButton.Checked = True
            k.PostaBindingNavigatorSaveItem.PerformClick()
            k.PostaBindingSource.MoveFirst()
            k.PostaBindingSource.MoveLast()
            ' With no message past the two from connecting, saving both records and moving between
            ' them raised nothing.
            Assert.Equal("", String.Join("/", obsluha.Zpravy.Skip(2)))
            k.Close()
        End Using
        Assert.Equal({"2019-02-05|True|False|Rybářský svaz|Žitná 25|Praha 1|11000|Známky na rok 2019|Doporučeně|2019-02-05|2019",
                      "2019-03-09|False|True|Rybářský svaz|Žitná 25|Praha 1|11000|Známky na rok 2019|Obyčejně||2019"},
                     Data("SELECT Doruceno, Dorucena, Odeslana, Adresa1, Adresa2, Adresa3, PSC, Obsah, ZpusobDoruceni, TerminVyrizeni, RokSkartace FROM Posta ORDER BY Doruceno"))
    End Sub

    <Fact>
    Public Sub FiltrPostyDruhObdobiATextAChybneDatum()
        Proved(Databaze, "INSERT INTO Posta (Doruceno, Dorucena, Odeslana, Adresa1, Obsah) VALUES ('2019-02-05 00:00:00', 1, 0, 'Rybářský svaz', 'Známky'), ('2019-03-09 00:00:00', 0, 1, 'Obecní úřad', 'Žádost'), ('2019-07-01 00:00:00', 1, 0, 'Obecní úřad', 'Odpověď')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZáznamyPoštyToolStripMenuItem.PerformClick()
            Dim f = Formulare.FiltrPosty
            ' 31.2.2019 is not a date, so the filter refuses it.
            f.TextBox1.Text = "31.2.2019"
            f.Button1.PerformClick()
            Assert.Equal("Chybě zadané datum rozsahu výběru (filtru) pošty!", obsluha.Zpravy.Last())
            f.ČtvrtletíToolStripMenuItem.PerformClick()
            f.RadioButton3.Checked = True
            f.CheckBox1.Checked = True
            f.Button1.PerformClick()
            ' Ticking the text filter with an empty search text is refused.
            Assert.Equal("Pokud aktivujete filtrování textu v poště, pak musíte zadat hledaný text!", obsluha.Zpravy.Last())
            f.TextBox3.Text = "úřad"
            f.Button1.PerformClick()
            ' Of the two Obecní úřad records, only 2019-03-09 falls in the first quarter. The one
            ' from 2019-07-01 does not.
            Assert.Equal(1, Formulare.KnihaPosty.PostaBindingSource.Count)
            Formulare.KnihaPosty.FiltrToolStripMenuItem.PerformClick()
            f = Formulare.FiltrPosty
            f.TextBox1.Text = "1.1.2019"
            f.TextBox2.Text = "31.12.2019"
            f.RadioButton1.Checked = True
            f.Button1.PerformClick()
            ' Over the whole of 2019, two of the three records pass with RadioButton1 chosen.
            Assert.Equal(2, Formulare.KnihaPosty.PostaBindingSource.Count)
            Formulare.KnihaPosty.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TiskovaSestavaPostyZaCtvrtleti()
        Proved(Databaze, "INSERT INTO Posta (Doruceno, Dorucena, Odeslana, Adresa1, Obsah, ZpusobDoruceni, Postovne) VALUES ('2019-02-05 00:00:00', 1, 0, 'Rybářský svaz', 'Známky', 'Obyčejně', 0), ('2019-03-09 00:00:00', 0, 1, 'Obecní úřad', 'Žádost', 'Doporučeně', 45), ('2019-07-01 00:00:00', 1, 0, 'Obecní úřad', 'Odpověď', 'Obyčejně', 0)")
        Using obsluha = Pripoj()
            Formulare.Hlavni.TiskováSestavaPoštyToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskKnihaPosty.ČtvrtletíToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskKnihaPosty.RadioButton3.Checked = True
            Formulare.FiltrTiskKnihaPosty.Button1.PerformClick()
        End Using
        Assert.Equal("Tiskové sestavy - Kniha pošty", Formulare.TiskoveSestavy.Text)
        Assert.Equal({"2019-02-05|Doručená|Rybářský svaz|0", "2019-03-09|Odeslaná|Obecní úřad|45"}, Ukazuje("Doruceno", "Druh", "Adresa1", "Postovne"))
        ' The quarter sets the range from 1.1.2019 to 31.3.2019, so the July record is left out.
        ' The Druh column shows Doručená or Odeslaná according to the flags.
        Assert.Equal("Kniha pošty za období od 1.1.2019 do 31.3.2019", Sestava().Parametry("NadpisSestavy"))
    End Sub

    <Fact>
    Public Sub ObalkaZKnihyPostySeZpatecniAdresouABezNi()
        Proved(Databaze, "INSERT INTO Posta (Doruceno, Dorucena, Odeslana, Adresa1, Adresa2, Adresa3, Adresa4, PSC) VALUES ('2019-02-05 00:00:00', 1, 0, 'Rybářský svaz', 'Žitná 25', 'Praha 1', '', '11000')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ZpátečníAdresaToolStripMenuItem.PerformClick()
            Formulare.ZpatecniAdresa.TextBox1.Text = "MO Kolín" & vbCrLf & "Rybní 5" & vbCrLf & "280 02 Kolín"
            Formulare.ZpatecniAdresa.Button1.PerformClick()
            ' The return address is saved in ZpetnaAdresa, as the last assert reads, and
            ' VolbaObalky shows it again below.
            Assert.Equal("Uloženo!", obsluha.Zpravy.Last())
            Formulare.Hlavni.ZáznamyPoštyToolStripMenuItem.PerformClick()
            Formulare.FiltrPosty.TextBox1.Text = "1.1.2019"
            Formulare.FiltrPosty.TextBox2.Text = "31.12.2019"
            Formulare.FiltrPosty.Button1.PerformClick()
            Formulare.KnihaPosty.TisknoutAdresuToolStripMenuItem.PerformClick()
            Dim v = Formulare.VolbaObalky
            Assert.Equal("MO Kolín" & vbCrLf & "Rybní 5" & vbCrLf & "280 02 Kolín", v.TextBox1.Text)
            v.RadioButtonC5.Checked = True
            v.CheckBox1.Checked = True
            v.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Obálka C5 (162 x 229 mm)", Formulare.TiskoveSestavy.Text)
            ' The delivery address joins Adresa1–Adresa4 and the PSC with CRLF, so the empty
            ' Adresa4 leaves a blank line before 11000.
            Assert.Equal({"Rybářský svaz" & vbCrLf & "Žitná 25" & vbCrLf & "Praha 1" & vbCrLf & vbCrLf & "11000"}, Ukazuje("AdresaDoruceni"))
            Assert.Equal("MO Kolín" & vbCrLf & "Rybní 5" & vbCrLf & "280 02 Kolín", Sestava().Parametry("AdresaZpatecni"))
            Formulare.KnihaPosty.TisknoutAdresuToolStripMenuItem.PerformClick()
            Formulare.VolbaObalky.CheckBox1.Checked = False
            Formulare.VolbaObalky.Button1.PerformClick()
            Formulare.KnihaPosty.Close()
        End Using
        ' The second envelope, printed without the return-address box ticked and without choosing
        ' C5 again, comes out as DL with an empty return address.
        Assert.Equal("Tiskové sestavy - Obálka DL (110 x 220 mm)", Formulare.TiskoveSestavy.Text)
        Assert.Equal("", Sestava().Parametry("AdresaZpatecni"))
        Assert.Equal("MO Kolín" & vbCrLf & "Rybní 5" & vbCrLf & "280 02 Kolín", Hodnota(Databaze, "SELECT Adresa FROM ZpetnaAdresa"))
    End Sub

    ' ---------------------------------------------------------------- Čárový kód

    Private Shared Function PrectiKod(soubor As String) As String
        Using obrazek As New Bitmap(soubor)
            ' ZXing's Decode returns Nothing when no code is found. Reading Text then throws, so
            ' an unreadable image fails the test.
            Return New ZXing.BarcodeReader().Decode(obrazek).Text
        End Using
    End Function

    <Fact>
    Public Sub CaroveKodyKuponuPovolenek()
        Dim barCode = IO.Path.Combine(Slozka, "BarCode")
        IO.Directory.CreateDirectory(barCode)
        ' An old file is placed in BarCode beforehand. The final file list shows that generating
        ' clears it, while the refused run leaves it in place.
        IO.File.WriteAllText(IO.Path.Combine(barCode, "stary.jpg"), "x")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ÍslaKuponůPovolenekToolStripMenuItem.PerformClick()
            Dim f = Formulare.CarovyKodPovolenky
            f.ComboBox2.Text = "3 - Územní"
            f.TextBox1.Text = ""
            Assert.Equal("Doplňte počáteční číslo!", f.LabelKupon.Text)
            ' With no start number, Button1 creates nothing, and the folder still holds only
            ' stary.jpg.
            f.Button1.PerformClick()
            Assert.Equal({"stary.jpg"}, IO.Directory.GetFiles(barCode).Select(AddressOf IO.Path.GetFileName))
            f.TextBox1.Text = "5"
            f.ComboBox6.Text = "3"
            f.ButtonVloz1.PerformClick()
            f.Button4.PerformClick()
            f.Button1.PerformClick()
        End Using
        ' The codes end in 00005 to 00007, taken from start number 5 and count 3. Each is saved as
        ' a JPEG named after the code.
        Dim kody = {"031011900005", "031011900006", "031011900007"}
        Assert.Equal(kody.Select(Function(k) k & ".jpg"), IO.Directory.GetFiles(barCode).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(s) s))
        Assert.Equal(kody, kody.Select(Function(k) PrectiKod(IO.Path.Combine(barCode, k & ".jpg"))))
        Assert.Equal("Tiskové sestavy - Štítky - čárové kódy kuponů povolenek", Formulare.TiskoveSestavy.Text)
        Assert.Equal(kody, Ukazuje("Kupon"))
        ' Every report row carries the barcode image as bytes.
        Assert.True(Sestava().Data.Rows.Cast(Of DataRow)().All(Function(r) TypeOf r("CarovyKod") Is Byte()))
        Assert.Equal("ÚS Praha - Územní", Sestava().Parametry("NadpisBarCode"))
    End Sub

    <Fact>
    Public Sub CaroveKodyCiselLegitimaci()
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Dospělí'), ('Mládež')")
        Clen(101, "A", "A") : Clen(105, "B", "B") : Clen(107, "C", "C") : Clen(110, "D", "D") : Clen(300, "E", "E", "Mládež")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ČíslaLegitimacíToolStripMenuItem.PerformClick()
            Dim f = Formulare.CarovyKodPrukazky
            f.ComboBoxOdCisla.Text = "105"
            f.ComboBoxPocetStitku.Text = "4"
            ' Four labels are asked for from 105, but only 105, 107 and 110 appear. Member 300,
            ' the only one in the Mládež group, is not among them.
            f.Button1.PerformClick()
        End Using
        Dim barCode = IO.Path.Combine(Slozka, "BarCode")
        Assert.Equal({"105.jpg", "107.jpg", "110.jpg"}, IO.Directory.GetFiles(barCode).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(s) s))
        Assert.Equal({"105", "107", "110"}, {"105", "107", "110"}.Select(Function(k) PrectiKod(IO.Path.Combine(barCode, k & ".jpg"))))
        Assert.Equal("Tiskové sestavy - Štítky - čárové kódy čísel legitimací", Formulare.TiskoveSestavy.Text)
        Assert.Equal({"105", "107", "110"}, Ukazuje("Legitimace"))
    End Sub

    ' ---------------------------------------------------------------- Přihlášení

    ''' <summary>Connects with password login on; the first login of admin sets the password.</summary>
    Private Function PripojSPrihlasenim() As Obsluha
        ' This follows the first-login path of Prihlaseni_PrvniPrihlaseniVyzadaNoveHeslo with only
        ' the good password. The returned Obsluha is left undisposed for the caller's Using.
        Proved(Databaze, "UPDATE Uzivatele SET P2 = 1 WHERE Uzivatel = 'admin'")
        Dim obsluha As New Obsluha("OK", "OK", Databaze)
        obsluha.Pri("OveritUzivatele", Sub(okno) Obsluha.Udalost(okno, "PohybFocusu", CType(okno, OveritUzivatele).TextBox1, New KeyEventArgs(Keys.Enter)))
        obsluha.Pri("NastavitNoveHeslo", Sub(okno)
                                             Dim h = CType(okno, NastavitNoveHeslo)
                                             h.TextBox2.Text = "rybar123" : h.TextBox3.Text = "rybar123"
                                             h.Button1.PerformClick()
                                         End Sub)
        Formulare.VolbaDatabaze.Show()
        Formulare.VolbaDatabaze.RadioButton2.Checked = True
        Formulare.VolbaDatabaze.PřipojitDataToolStripMenuItem.PerformClick()
        Return obsluha
    End Function

    <Fact>
    Public Sub ZmenaVlastnihoHesla()
        Using obsluha = PripojSPrihlasenim()
            ' The stored Heslo equals HashHesla of the password typed in the form.
            Assert.Equal(HashHesla("rybar123"), Hodnota(Databaze, "SELECT Heslo FROM Uzivatele WHERE Uzivatel = 'admin'"))
            obsluha.Pri("NastavitNoveHeslo", Sub(okno)
                                                 Dim h = CType(okno, NastavitNoveHeslo)
                                                 Assert.Equal("admin", h.LabelUzivatel.Text)
                                                 h.TextBox2.Text = "kaprik77" : h.TextBox3.Text = "kaprik77"
                                                 h.Button1.PerformClick()
                                             End Sub)
            Formulare.Hlavni.ZměnaHeslaToolStripMenuItem.PerformClick()
            Assert.Equal("Při příštím příhlášení se přihlašte novým heslem!", obsluha.Zpravy.Last())
        End Using
        Assert.Equal(HashHesla("kaprik77"), Hodnota(Databaze, "SELECT Heslo FROM Uzivatele WHERE Uzivatel = 'admin'"))
    End Sub

    <Fact>
    Public Sub NoveHesloMusiSouhlasitAMitSestZnaku()
        Using obsluha = PripojSPrihlasenim()
            obsluha.Pri("NastavitNoveHeslo", Sub(okno)
                                                 Dim h = CType(okno, NastavitNoveHeslo)
                                                 h.TextBox2.Text = "kaprik77" : h.TextBox3.Text = "kaprik78"
                                                 h.Button1.PerformClick()
                                                 ' A mismatch clears both boxes. " kapr " has four
                                                 ' characters once the spaces are trimmed, below the
                                                 ' six required, and Button2 closes the form without
                                                 ' saving.
                                                 Assert.Equal("", h.TextBox2.Text & h.TextBox3.Text)
                                                 h.TextBox2.Text = " kapr " : h.TextBox3.Text = " kapr "
                                                 h.Button1.PerformClick()
                                                 h.Button2.PerformClick()
                                             End Sub)
            Formulare.Hlavni.ZměnaHeslaToolStripMenuItem.PerformClick()
            ' Only the last two messages are compared, the mismatch one and the length one.
            Assert.Equal({"Nové heslo a potvrzení hesla se neshodují!", "Heslo musí být dlouhé nejméně 6 znaků!" & vbCrLf & "(na začátku a na konci nesmí obsahovat mezery)"}, obsluha.Zpravy.Skip(obsluha.Zpravy.Count - 2))
        End Using
        Assert.Equal(HashHesla("rybar123"), Hodnota(Databaze, "SELECT Heslo FROM Uzivatele WHERE Uzivatel = 'admin'"))
    End Sub

    <Fact>
    Public Sub ZmenaHeslaBezPrihlaseniNicNeulozi()
        Using obsluha = Pripoj()
            obsluha.Pri("NastavitNoveHeslo", Sub(okno)
                                                 Dim h = CType(okno, NastavitNoveHeslo)
                                                 h.TextBox2.Text = "kaprik77" : h.TextBox3.Text = "kaprik77"
                                                 h.Button1.PerformClick()
                                             End Sub)
            Formulare.Hlavni.ZměnaHeslaToolStripMenuItem.PerformClick()
            ' Without a login, no user is known, so saving fails and admin's Heslo stays 0.
            Assert.StartsWith("Nepodařilo se uložit změnu hesla!", obsluha.Zpravy.Last())
        End Using
        Assert.Equal(0L, Hodnota(Databaze, "SELECT Heslo FROM Uzivatele WHERE Uzivatel = 'admin'"))
    End Sub

    <Fact>
    Public Sub EditaceUzivateluSpravcemANoveHeslo()
        Using obsluha = PripojSPrihlasenim()
            Formulare.Hlavni.EditaceUživatelůToolStripMenuItem.PerformClick()
            Dim e = Formulare.EditaceUzivatelu
            e.BindingNavigatorAddNewItem.PerformClick()
            e.UzivatelTextBox.Text = "pokladni"
            e.PopisUzivateleTextBox.Text = "Pokladní"
            e.BindingNavigatorAddNewItem.PerformClick()
            e.UzivatelTextBox.Text = "hospodar"
            e.PopisUzivateleTextBox.Text = "Hospodář"
            e.P1CheckBox.Checked = True
            e.UzivateleBindingNavigatorSaveItem.PerformClick()
            ' Find gives each new user's position, so the check box is read for that record.
            e.UzivateleBindingSource.Position = e.UzivateleBindingSource.Find("Uzivatel", "hospodar")
            Assert.True(e.P1CheckBox.Checked)
            e.UzivateleBindingSource.Position = e.UzivateleBindingSource.Find("Uzivatel", "pokladni")
            Assert.False(e.P1CheckBox.Checked)
            obsluha.Odpovedi.Enqueue("Yes")
            obsluha.Pri("NastavitNoveHeslo", Sub(okno)
                                                 Dim h = CType(okno, NastavitNoveHeslo)
                                                 h.TextBox2.Text = "penize1" : h.TextBox3.Text = "penize1"
                                                 h.Button1.PerformClick()
                                             End Sub)
            ' With pokladni current, Button1 asks a question, answered Yes, and then sets that
            ' user's password. Hospodar never gets one, so its Heslo stays 0.
            e.Button1.PerformClick()
        End Using
        Assert.Equal({"admin|Správce|" & HashHesla("rybar123") & "|True", "hospodar|Hospodář|0|True", "pokladni|Pokladní|" & HashHesla("penize1") & "|False"},
                     Data("SELECT Uzivatel, PopisUzivatele, Heslo, P1 FROM Uzivatele ORDER BY Uzivatel"))
    End Sub

    <Fact>
    Public Sub JenSpravceEdituje()
        Proved(Databaze, "INSERT INTO Uzivatele (Uzivatel, PopisUzivatele, Heslo, P1) VALUES ('pokladni', 'Pokladní', ?, 0)", HashHesla("penize1"))
        Proved(Databaze, "UPDATE Uzivatele SET P2 = 1 WHERE Uzivatel = 'admin'")
        Dim obsluha As New Obsluha("OK", "OK", Databaze)
        obsluha.Pri("OveritUzivatele", Sub(okno)
                                           Dim p = CType(okno, OveritUzivatele)
                                           ' A non-admin user logs in here, so both admin-only
                                           ' menus below refuse with messages.
                                           p.ComboBox1.Text = "pokladni"
                                           p.TextBox1.Text = "penize1"
                                           Obsluha.Udalost(p, "PohybFocusu", p.TextBox1, New KeyEventArgs(Keys.Enter))
                                       End Sub)
        Using obsluha
            Formulare.VolbaDatabaze.Show()
            Formulare.VolbaDatabaze.RadioButton2.Checked = True
            Formulare.VolbaDatabaze.PřipojitDataToolStripMenuItem.PerformClick()
            Formulare.Hlavni.EditaceUživatelůToolStripMenuItem.PerformClick()
            Formulare.Hlavni.DeaktivaceAktivacePřihlášeníHeslemToolStripMenuItem.PerformClick()
            Assert.Equal({"Právo nahlížet a editovat záznamy uživatelů má pouze uživatel admin!", "Nastavení této funkce může provést pouze uživatel skupiny správce (admin)!"}, obsluha.Zpravy.Skip(2))
        End Using
        Assert.False(Application.OpenForms.OfType(Of EditaceUzivatelu).Any())
        ' P2 is still set, because the refused toggle changed nothing.
        Assert.True(CBool(Hodnota(Databaze, "SELECT P2 FROM Uzivatele WHERE Uzivatel = 'admin'")))
    End Sub

    <Fact>
    Public Sub StatistikaPripojeni()
        Dim pred40 = Date.Now.AddDays(-40).ToString("yyyy-MM-dd HH:mm:ss"), pred29 = Date.Now.AddDays(-29).ToString("yyyy-MM-dd HH:mm:ss"), dnes = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Proved(Databaze, "INSERT INTO Pripojeni (Uzivatel, Datum, Pripojen) VALUES ('admin', ?, 'N'), ('pokladni', ?, 'A'), ('admin', ?, 'A')", pred40, pred29, dnes)
        ' Spravce is cleared in case a login in an earlier test of this process left it as 'A'.
        Spravce = ChrW(0)
        Using obsluha = Pripoj()
            Formulare.Hlavni.PřehledPřihlášeníToolStripMenuItem.PerformClick()
            ' The report lists the records newest first: today, then 29 days ago, then 40 days
            ' ago.
            Assert.Equal({"admin|A", "pokladni|A", "admin|N"}, Ukazuje("Uzivatel", "Pripojen"))
            obsluha.Odpovedi.Enqueue("Yes")
            Formulare.Hlavni.OdstranitStatistikuStarýchPřipojeníToolStripMenuItem.PerformClick()
            Formulare.Hlavni.UVšechPřihlášeníNastavitOdhlášenToolStripMenuItem.PerformClick()
            ' Index 2 is the question answered Yes and index 3 is its result. Index 4 is the
            ' logout-all result.
            Assert.Equal("Hotovo!", obsluha.Zpravy(3))
            Assert.StartsWith("HOTOVO! U všech záznamů připojení uživatelů, kromě vás (neověřený)", obsluha.Zpravy(4))
        End Using
        ' The 40-day-old record is removed and the 29-day-old one kept. Both remaining records end
        ' with the flag N.
        Assert.Equal({"pokladni|N", "admin|N"}, Data("SELECT Uzivatel, Pripojen FROM Pripojeni ORDER BY Datum"))
    End Sub

    <Fact>
    Public Sub PrihlasovaniHeslemVypnoutAZapnout()
        Spravce = ChrW(0)
        ' The answers go in pairs. Yes and OK switch login on. No leaves it on. Yes and OK switch
        ' it off.
        Using obsluha = Pripoj("Yes", "OK", "No", "Yes", "OK")
            Formulare.Hlavni.DeaktivaceAktivacePřihlášeníHeslemToolStripMenuItem.PerformClick()
            Assert.True(CBool(Hodnota(Databaze, "SELECT P2 FROM Uzivatele WHERE Uzivatel = 'admin'")))
            Formulare.Hlavni.DeaktivaceAktivacePřihlášeníHeslemToolStripMenuItem.PerformClick()
            Assert.True(CBool(Hodnota(Databaze, "SELECT P2 FROM Uzivatele WHERE Uzivatel = 'admin'")))
            Formulare.Hlavni.DeaktivaceAktivacePřihlášeníHeslemToolStripMenuItem.PerformClick()
            Assert.Equal({"Přihlašování heslem je deaktivované. Chcete ho aktivovat?", "Změna nastavení se projeví při následujícím spuštění programu!",
                          "Přihlašování heslem je aktivované. Chcete ho deaktivovat?", "Přihlašování heslem je aktivované. Chcete ho deaktivovat?",
                          "Změna nastavení se projeví při následujícím spuštění programu!"}, obsluha.Zpravy.Skip(2))
        End Using
        ' P2 changes in the database straight away, even though the message says the setting takes
        ' effect at the next start.
        Assert.False(CBool(Hodnota(Databaze, "SELECT P2 FROM Uzivatele WHERE Uzivatel = 'admin'")))
    End Sub

End Class
