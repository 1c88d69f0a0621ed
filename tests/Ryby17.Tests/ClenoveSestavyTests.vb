Imports Ryby17

''' <summary>
''' The member card's prints and changes and the member reports of Členi › Tiskové sestavy,
''' run through the program's menus and forms; what is checked is the rows in the database
''' and the rows the report window shows.
''' </summary>
Public Class ClenoveSestavyTests
    Inherits TestProgramu

    ''' <summary>
    ''' Questions asked while the forms close get an answer; the dialogs (only hidden after ShowDialog)
    ''' are dropped, so that the next test gets new ones.
    ''' </summary>
    Public Overrides Sub Dispose()
        ' The base disposal runs inside a fresh Obsluha, so message boxes raised while the forms
        ' close are answered instead of waiting for a click that never comes.
        Using New Obsluha()
            MyBase.Dispose()
            ' These run after MyBase.Dispose, so the dialogs are cleared only once the forms that
            ' use them have closed.
            Formulare.NastaveniVekovychSkupin = Nothing
            Formulare.PrenosNastaveniClenu = Nothing
            Formulare.BytVymazan = Nothing
            Formulare.TiskoveSestavy = Nothing
        End Using
    End Sub

    ''' <summary>The code lists that Členi › Karty členů and the member reports check first.</summary>
    Private Sub Ciselniky()
        ' Clen puts every card in the group Senioři by default and some tests use Mládež, so both
        ' groups must exist; each other list gets one row.
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Senioři'), ('Mládež');" &
               "INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (1, 'Jan Strážný');" &
               "INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('Rybník');" &
               "INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Hospodář');" &
               "INSERT INTO CiselnikPrace (Prace) VALUES ('Sekání');" &
               "INSERT INTO CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Pokladní');" &
               "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ Kopřivnice')")
    End Sub

    ''' <summary>A member card with its 2018 and 2019 settings; a birth date of Nothing leaves it empty.</summary>
    Private Sub Clen(legitimace As Long, jmeno As String, prijmeni As String, narozen As String,
                     Optional stav2019 As String = "Člen", Optional skupina2019 As String = "Senioři", Optional vekova2019 As String = "Dospělí",
                     Optional omezeni2019 As String = "Žádné", Optional znamka2019 As Boolean = False, Optional stav2018 As String = "Člen")
        ' The placeholders follow the VALUES order, so stav2018 is bound before stav2019. Every
        ' card gets the same address (Lesní 12, Kopřivnice, 74221), which is why both address
        ' labels in StitkyAdresaALegitimace are equal. A missing birth date is stored as NULL;
        ' otherwise the date gets a " 00:00:00" time, the same form the other inserts use. In this
        ' class the IDClena values of the other tables equal the card's legitimation.
        Proved(Databaze, "INSERT INTO Cleni (Legitimace, TitulPred, Jmeno, Prijmeni, TitulZa, DatumNarozeni, Ulice, CP, Mesto, PSC, Telefon, Email, ClenOdRoku, " &
               "StavClenstvi2018, StavClenstvi2019, Skupina2019, VekovaSkupina2019, BrigadniOmezeni2019, Znamka2019) " &
               "VALUES (?, '', ?, ?, '', ?, 'Lesní', '12', 'Kopřivnice', 74221, '777123456', 'clen@example.cz', 2010, ?, ?, ?, ?, ?, ?)",
               legitimace, jmeno, prijmeni, If(narozen Is Nothing, CObj(DBNull.Value), narozen & " 00:00:00"), stav2018, stav2019, skupina2019, vekova2019, omezeni2019, znamka2019)
    End Sub

    ''' <summary>The rows the report window shows.</summary>
    Private Shared Function Sestava() As DataTable
        ' Late binding through CObj reads the Data property of whatever object the viewer holds as
        ' its report source.
        Return CObj(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource).Data
    End Function

    ''' <summary>One column of the report's rows, as text.</summary>
    Private Shared Function Sloupec(nazev As String) As List(Of String)
        ' Trim removes any padding before comparing. DBNull.ToString gives an empty string, so
        ' NULL cells come out as "".
        Return Sestava().Rows.Cast(Of DataRow)().Select(Function(r) Trim(r(nazev).ToString())).ToList()
    End Function

    ''' <summary>The first value of each row of a query, as text (empty for NULL).</summary>
    Private Function Hodnoty(sql As String) As List(Of String)
        ' Only column 0 is read. SQLite returns a comparison such as "(x IS NOT NULL)" as an
        ' integer, which CStr turns into "1" or "0".
        Return Radky(Databaze, sql).Select(Function(r) If(IsDBNull(r(0)), "", CStr(r(0)))).ToList()
    End Function

    ''' <summary>Členi › Karty členů, then Pokračuj in Filtr smart as it opens (members of 2019).</summary>
    Private Shared Function OtevriKarty() As KartyClenu
        ' The filter form opens from the menu click, and its Button1 accepts the defaults before
        ' the card form is returned.
        Formulare.Hlavni.KartyČlenůToolStripMenuItem.PerformClick()
        Formulare.FiltrClenuSmart.Button1.PerformClick()
        Return Formulare.KartyClenu
    End Function

    ''' <summary>
    ''' Answers every following message box by its text: the answer of the first rule whose text
    ''' the message starts with (rules go in pairs: start of the text, answer), otherwise OK, or No
    ''' where there is no OK. The card's question whether to save its changes, which Mono's bindings
    ''' may raise on a card nobody changed, is so answered whether it comes or not. The texts go to
    ''' Zpravy.
    ''' </summary>
    Private Shared Sub Odpovidej(obsluha As Obsluha, ParamArray pravidla() As String)
        ' Mono's message box keeps its text in the private field msgbox_text, so the text is read
        ' by reflection.
        obsluha.Pri("MessageBoxForm", Sub(okno)
                                          Dim text = CStr(okno.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(okno))
                                          obsluha.Zpravy.Add(text)
                                          Dim tlacitka = okno.Controls.OfType(Of Button)().ToList()
                                          ' This is the fallback: OK where the box has one,
                                          ' otherwise No. For a Yes/No question, No is the answer
                                          ' that changes nothing.
                                          Dim odpoved = If(tlacitka.Any(Function(b) b.Text = "OK"), "OK", "No")
                                          ' The loop steps over the pairs. With an odd count the
                                          ' last element has no answer and is skipped because the
                                          ' loop stops at Length - 2. The first matching prefix
                                          ' wins, so order the more specific prefixes first.
                                          For i = 0 To pravidla.Length - 2 Step 2
                                              If text.StartsWith(pravidla(i)) Then
                                                  odpoved = pravidla(i + 1)
                                                  Exit For
                                              End If
                                          Next
                                          ' The handler is registered again with the same rules
                                          ' before the click, so a box opened by this answer is
                                          ' handled the same way.
                                          Odpovidej(obsluha, pravidla)
                                          ' First throws if the box has no button with the chosen
                                          ' text. A rule whose answer the box does not offer
                                          ' therefore fails the test instead of hanging it.
                                          tlacitka.First(Function(b) b.Text = odpoved).PerformClick()
                                      End Sub)
    End Sub

    ''' <summary>The messages since the start (update check, demo), without the card's question whether to save.</summary>
    Private Shared Function Hlaseni(obsluha As Obsluha) As List(Of String)
        ' Skip(2) drops the two startup messages. Dropping the save question keeps the list the
        ' same whether the bindings raise that question or not.
        Return obsluha.Zpravy.Skip(2).Where(Function(z) Not z.StartsWith("Byly provedeny změny")).ToList()
    End Function

    ' ---------------------------------------------------------------- the member card

    <Fact>
    Public Sub TiskyKarty_UkazujiDataClena_KartaSRocnimiSoucty()
        ' Both members get brigades, permits and catches, so the checks below show that the report
        ' counts only the member the card shows.
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        Clen(102, "Petr", "Svoboda", "1980-01-01")
        Proved(Databaze, "INSERT INTO Brigady (IDClena, Rok, Hodiny, FormaPlneni) VALUES (102, 2019, 4, 'práce'), (102, 2019, 2.5, 'platba'), (102, 2018, 3, 'práce'), (101, 2019, 8, 'práce');" &
               "INSERT INTO Povolenky (IDClena, Rok, Kupon, Vraceno) VALUES (102, 2019, '1000001', 0), (102, 2019, '1000002', 1), (102, 2018, '1000003', 0), (101, 2019, '1000004', 0);" &
               "INSERT INTO Ulovky (IDClena, Rok, Kupon, CelkemKG) VALUES (102, 2019, '1000001', 3.5), (102, 2019, '1000001', 1.5), (101, 2019, '1000004', 9)")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' The card moves from the first member to the second, 102, and every print below must
            ' show only that row.
            karta.BindingNavigatorMoveNextItem.PerformClick()
            ' These four prints differ only in layout. Each must produce exactly one row, for
            ' legitimation 102.
            For Each tisk In {karta.BrigádníPrůkazToolStripMenuItem, karta.ČRSToolStripMenuItem, karta.MRSToolStripMenuItem, karta.NálepkaČlenskéhoPrůkazuToolStripMenuItem}
                tisk.PerformClick()
                Assert.Equal({"102"}, Sloupec("Legitimace"))
            Next
            ' The window title follows the last print made, here the sticker.
            Assert.Equal("Tiskové sestavy - Nálepka členského průkazu", Formulare.TiskoveSestavy.Text)
            karta.KartaČlenaToolStripMenuItem.PerformClick()
            Assert.Equal("Tiskové sestavy - Karta člena", Formulare.TiskoveSestavy.Text)
            Dim r = Sestava().Rows.Cast(Of DataRow)().Single()
            ' For 102 in 2019 the brigades are 4 + 2.5 = 6.5, shown with a decimal comma. In 2018
            ' the brigades are 3. Of the two 2019 permits only 1000001 has Vraceno 0, and the
            ' expected 1 matches that permit. The 2019 catches add up to 3.5 + 1.5 = 5. There are
            ' no 2018 catches, so the value is NULL, shown as "". Member 101's 8 hours and 9 kg
            ' are left out.
            Assert.Equal({"102", "Svoboda", "6,5", "3", "1", "1", "5", "", "0"},
                         {r("Legitimace"), r("Prijmeni"), r("Brigady2019"), r("Brigady2018"), r("Povolenky2019"), r("Povolenky2018"), r("Ulovky2019"), r("Ulovky2018"), r("Povolenky2020")}.Select(Function(v) CStr(If(IsDBNull(v), "", v))))
            ' The user scrolls to the right and clicks a far-right cell, then prints a narrower report.
            Dim mrizka = Formulare.TiskoveSestavy.CrystalReportViewer1.Mrizka
            ' DoEvents lets the grid lay itself out, so the scroll bar has its real range before
            ' it is read.
            Application.DoEvents()
            ' HorizontalScrollBar is not public on DataGridView, so it is read by reflection.
            Dim posuvnik = CType(GetType(DataGridView).GetProperty("HorizontalScrollBar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mrizka), ScrollBar)
            ' A WinForms scroll bar can be moved no further than Maximum - LargeChange + 1. That
            ' value puts the grid at its right edge.
            Dim vpravo = posuvnik.Maximum - posuvnik.LargeChange + 1
            ' Setting Value alone does not raise Scroll, so OnScroll is called first, as a drag of
            ' the thumb would do, and the grid moves its columns.
            GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(posuvnik, {New ScrollEventArgs(ScrollEventType.ThumbPosition, posuvnik.Value, vpravo, ScrollOrientation.HorizontalScroll)})
            posuvnik.Value = vpravo
            ' The current cell is the last column, which the narrower report that follows does not
            ' have.
            mrizka.CurrentCell = mrizka.Rows(0).Cells(mrizka.ColumnCount - 1)
            karta.BýtInformovánToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Assert.Equal("Tiskové sestavy - Být informován", Formulare.TiskoveSestavy.Text)
            ' The grid ends up bound to the new report's table, even though the scroll position
            ' and current cell from the wider report came first.
            Assert.Same(Sestava(), mrizka.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub VekoveSkupinyVsechClenu_PodleRokuNarozeni_KartaUkazeNove()
        ' For 101, born 1950, the age is 69 in 2019 and 75 in 2025, so both years give Důchodci.
        ' For 103, born 2004, the age is 15 in 2019, 16 in 2020 and 19 in 2023, which gives Děti,
        ' Dorost and Dospělí.
        Ciselniky()
        Clen(101, "Jan", "Adam", "1950-05-15")
        Clen(103, "Karel", "Bílý", "2004-03-10")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' The answer must be set up before the dialog is opened, because the start question
            ' comes up while the menu click is still running.
            Odpovidej(obsluha, "Je připraveno spuštění", "Yes")
            obsluha.Pri("NastaveniVekovychSkupin", Sub(f)
                                                       Dim d = CType(f, NastaveniVekovychSkupin)
                                                       ' RadioButton2 is the choice that reaches both
                                                       ' cards, as the database checks below show.
                                                       d.RadioButton2.Checked = True
                                                       d.Button1.PerformClick()
                                                   End Sub)
            karta.VěkovéSkupinyToolStripMenuItem1.PerformClick()
            Assert.Equal({"Důchodci", "Důchodci"}, Hodnoty("SELECT VekovaSkupina2019 FROM Cleni WHERE Legitimace = 101 UNION ALL SELECT VekovaSkupina2025 FROM Cleni WHERE Legitimace = 101"))
            Assert.Equal({"Děti", "Dorost", "Dospělí"}, Hodnoty("SELECT VekovaSkupina2019 FROM Cleni WHERE Legitimace = 103 UNION ALL SELECT VekovaSkupina2020 FROM Cleni WHERE Legitimace = 103 UNION ALL SELECT VekovaSkupina2023 FROM Cleni WHERE Legitimace = 103"))
            Assert.Contains("Hotovo!", obsluha.Zpravy)
            ' The card opens again on the new groups.
            Assert.NotSame(karta, Formulare.KartyClenu)
            ' The second card is 103, and its combo box must show the value the job wrote, not the
            ' Dospělí it was loaded with.
            Formulare.KartyClenu.BindingNavigatorMoveNextItem.PerformClick()
            Assert.Equal("Bílý", Formulare.KartyClenu.PrijmeniTextBox.Text)
            Assert.Equal("Děti", Formulare.KartyClenu.VekovaSkupina2019ComboBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrenosNastaveni_ZLoniDoLetos_PrepiseARazitkuje()
        Ciselniky()
        ' The 2019 state and group start as "---", so the transfer is seen to overwrite them.
        Clen(101, "Jan", "Adam", "1970-05-15", stav2019:="---", skupina2019:="---")
        ' The 2018 state stays the Člen that Clen gives it, so the expected 2019 state is Člen.
        Proved(Databaze, "UPDATE Cleni SET Skupina2018 = 'Mládež', VekovaSkupina2018 = 'Dorost', BrigadniOmezeni2018 = 'Dorost'")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' The card is opened again over all members, through its second filter, before the
            ' transfer runs.
            karta.VšechnyKartyToolStripMenuItem.PerformClick()
            Formulare.FiltrClenuVse.Button1.PerformClick()
            Odpovidej(obsluha, "Je připraven přenos", "Yes")
            ' The dialog is accepted with its defaults, which here carry all four settings from
            ' 2018 into 2019.
            obsluha.Pri("PrenosNastaveniClenu", Sub(f) CType(f, PrenosNastaveniClenu).Button1.PerformClick())
            Formulare.KartyClenu.PřenosNastaveníToolStripMenuItem1.PerformClick()
            Assert.Contains("Hotovo! Nastavení bylo změněno na 1 kartách členů.", obsluha.Zpravy)
        End Using
        ' The last field is 1 only when all four stamps are set and equal, that is, when all four
        ' values were written in one pass.
        Assert.Equal({"Mládež|Dorost|Člen|Dorost|1"}, Hodnoty("SELECT Skupina2019 || '|' || VekovaSkupina2019 || '|' || StavClenstvi2019 || '|' || BrigadniOmezeni2019 || '|' || " &
                                                         "(CasSkupina2019 IS NOT NULL AND CasSkupina2019 = CasVekovaSkupina2019 AND CasSkupina2019 = CasStavClenstvi2019 AND CasSkupina2019 = CasBrigadniOmezeni2019) FROM Cleni"))
    End Sub

    <Fact>
    Public Sub BytInformovan_UkazeUdajeClena()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        Clen(102, "Petr", "Svoboda", "1980-01-01")
        ' Zena = 1 must come out in the report as "Ano".
        Proved(Databaze, "UPDATE Cleni SET Upozorneni = 'Dluží známku', Zena = 1 WHERE Legitimace = 102")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            karta.BindingNavigatorMoveNextItem.PerformClick()
            karta.BýtInformovánToolStripMenuItem.PerformClick()
            Assert.Equal("Tiskové sestavy - Být informován", Formulare.TiskoveSestavy.Text)
            Dim r = Sestava().Rows.Cast(Of DataRow)().Single()
            ' CStr is applied without a DBNull check, so none of these columns may be NULL for
            ' this card.
            Assert.Equal({"102", "Svoboda", "Lesní", "clen@example.cz", "Dluží známku", "Ano", "Člen"},
                         {r("Legitimace"), r("Prijmeni"), r("Ulice"), r("Email"), r("Upozorneni"), r("Zena"), r("StavClenstvi2019")}.Select(Function(v) CStr(v)))
        End Using
    End Sub

    <Fact>
    Public Sub BytVymazan_KartaIFotografieZmizi_PovolenkyAUlovkyBezOsobnichUdaju()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        Clen(102, "Petr", "Svoboda", "1980-06-15")
        ' Each member has permits and an extraordinary catch, so the checks below show that only
        ' the erased member's rows lose their personal data.
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Legitimace, Drzitel, Adresa, DatumNarozeni, Vraceno) VALUES " &
               "(101, 2019, '1000001', 101, 'Jan Adam', 'Lesní 12, Kopřivnice', '1970-05-15 00:00:00', 0), " &
               "(102, 2019, '1000002', 102, 'Petr Svoboda', 'Horní 1, Příbor', '1980-06-15 00:00:00', 0), (102, 2018, '1000003', 102, 'Petr Svoboda', 'Horní 1, Příbor', '1980-06-15 00:00:00', 1);" &
               "INSERT INTO MimoradneUlovky (IDClena, Ryba, Lovec) VALUES (101, 'Kapr', 'Jan Adam'), (102, 'Štika', 'Petr Svoboda')")
        ' The photos are named by legitimation in the Foto folder. 102.jpg must go and 101.jpg
        ' must stay.
        IO.Directory.CreateDirectory(IO.Path.Combine(Slozka, "Foto"))
        For Each leg In {"101", "102"}
            IO.File.WriteAllBytes(IO.Path.Combine(Slozka, "Foto", leg & ".jpg"), {1, 2, 3})
        Next
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' The last card is 102, the member to be erased.
            karta.BindingNavigatorMoveLastItem.PerformClick()
            ' The rules answer the whole chain of questions. "Pozor!" gets No and every other
            ' question gets Yes, so the erasure, the anonymising and the photo removal all go
            ' ahead.
            Odpovidej(obsluha, "Chystáte se odstranit", "Yes", "Pozor!", "No", "Anonymizovat", "Yes", "Je připraveno přepsání", "Yes", "Poslední varování", "Yes", "Byly provedeny změny", "Yes")
            Dim zaznamy = ""
            obsluha.Pri("BytVymazan", Sub(f)
                                          ' The summary labels are read before Button1 is clicked,
                                          ' because the dialog changes state after the click.
                                          zaznamy = CType(f, BytVymazan).LabelClen.Text & vbLf & CType(f, BytVymazan).LabelZaznamy.Text
                                          CType(f, BytVymazan).Button1.PerformClick()
                                      End Sub)
            karta.KartaČlenaToolStripMenuItem1.PerformClick()
            ' LabelZaznamy separates its lines with vbCrLf, while the join with LabelClen uses
            ' vbLf. Member 102 has no brigades and has two permits (2019 and 2018).
            Assert.StartsWith("102 - Petr Svoboda, nar. 15.06.1980" & vbLf & "Brigády: 0" & vbCrLf & "Povolenky: 2", zaznamy)
            Assert.EndsWith("Fotografie: ano", zaznamy)
            Assert.Contains("Fotografie člena byla odstraněna.", obsluha.Zpravy)
        End Using
        ' These checks run after the Using block, so the forms have closed and every change is
        ' written.
        Assert.Equal({"101"}, Hodnoty("SELECT Legitimace FROM Cleni"))
        Assert.True(IO.File.Exists(IO.Path.Combine(Slozka, "Foto", "101.jpg")))
        Assert.False(IO.File.Exists(IO.Path.Combine(Slozka, "Foto", "102.jpg")))
        ' The holder, his address and his birth date (all but the year) are gone from the permits
        ' and the extraordinary catches of the erased member, and only from his.
        Assert.Equal({"101|Jan Adam|Lesní 12, Kopřivnice|1970-05-15 00:00:00", "102|Držitel|Trvalé bydlistě|1980-01-01 00:00:00", "102|Držitel|Trvalé bydlistě|1980-01-01 00:00:00"},
                     Hodnoty("SELECT IDClena || '|' || Drzitel || '|' || Adresa || '|' || DatumNarozeni FROM Povolenky ORDER BY Kupon"))
        ' Ordered by IDClena, 101's catch keeps its name, while 102's catch now says "Lovec".
        Assert.Equal({"Jan Adam", "Lovec"}, Hodnoty("SELECT Lovec FROM MimoradneUlovky ORDER BY IDClena"))
    End Sub

    <Fact>
    Public Sub ObsluhaClenaVSiti_KartaJenHledanehoClena_DalsiVSitiSeVrati()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        Clen(102, "Petr", "Svoboda", "1980-01-01")
        ' Member 103 has ended. He is still found by surname below, so this search does not filter
        ' by membership state.
        Clen(103, "Karel", "Svoboda", "1990-01-01", stav2019:="Ukončil")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ObsluhaČlenaVSítiToolStripMenuItem.PerformClick()
            Formulare.FiltrClenaSit.TextBoxLegitimace.Text = "102"
            Formulare.FiltrClenaSit.Button1.PerformClick()
            Dim karta = Formulare.KartyClenu
            Assert.True(karta.Visible)
            ' A search by legitimation loads only the matching member into the card's binding
            ' source.
            Assert.Equal(1, karta.CleniBindingSource.Count)
            Assert.Equal("102", karta.CisloLegitimaceLabel.Text)

            ' Další v síti hides the card and brings the search back, instead of closing the card.
            karta.DalšíVSítiToolStripMenuItem.PerformClick()
            Assert.False(karta.Visible)
            Formulare.FiltrClenaSit.ComboBoxPrijmeni.Text = "Svoboda"
            Formulare.FiltrClenaSit.Button1.PerformClick()
            ' The surname search returns both Svobodas, 103 (Karel) before 102 (Petr).
            Assert.Equal({"Karel", "Petr"}, CType(Formulare.KartyClenu.KartyClenuDataSet, DataSet).Tables("Cleni").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Jmeno"))))
        End Using
    End Sub

    ' ---------------------------------------------------------------- Členi › Tiskové sestavy

    <Fact>
    Public Sub SeznamyClenu_UkazouVybraneCleny()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        ' 102 is in group Mládež and is still listed, so the default filter takes every group.
        Clen(102, "Petr", "Adam", "1980-01-01", skupina2019:="Mládež")
        Clen(103, "Karel", "Bílý", "1990-01-01", stav2019:="Ukončil")
        Using obsluha = Pripoj()
            Formulare.Hlavni.SeznamyToolStripMenuItem.PerformClick()
            Formulare.FiltrTiskClenu.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Seznam členů", Formulare.TiskoveSestavy.Text)
            ' The ended member 103 is left out. The order Adam before Novák is by surname, not by
            ' legitimation.
            Assert.Equal({"102", "101"}, Sloupec("Legitimace"))
            Assert.Equal({"Petr Adam", "Jan Novák"}, Sloupec("Jmeno"))
        End Using
    End Sub

    <Fact>
    Public Sub NesplnenePovinnosti_NezaplacenaZnamka()
        Ciselniky()
        ' Only 101 has paid the 2019 stamp, so 102 is the only member with an unmet duty.
        Clen(101, "Jan", "Novák", "1970-05-15", znamka2019:=True)
        Clen(102, "Petr", "Adam", "1980-01-01")
        Using obsluha = Pripoj()
            Formulare.Hlavni.NesplněnéPovinnostiToolStripMenuItem.PerformClick()
            Formulare.VolbaNesplnenychPovinnosti.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Nesplněné povinnosti", Formulare.TiskoveSestavy.Text)
            Assert.Equal({"102"}, Sloupec("Legitimace"))
        End Using
    End Sub

    <Fact>
    Public Sub PotiskPrukazuCRSAMRS_ClenoveRoku()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        Clen(102, "Petr", "Adam", "1980-01-01")
        Clen(103, "Karel", "Bílý", "1990-01-01", stav2019:="Ukončil")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ČRSToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Potisk členských průkazů ČRS", Formulare.TiskoveSestavy.Text)
            ' Both prints leave out the ended member 103 and sort by surname, Adam (102) before
            ' Novák (101).
            Assert.Equal({"102", "101"}, Sloupec("Legitimace"))
            Formulare.Hlavni.MRSToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Potisk členských průkazů MRS", Formulare.TiskoveSestavy.Text)
            Assert.Equal({"102", "101"}, Sloupec("Legitimace"))
        End Using
    End Sub

    <Fact>
    Public Sub StitkyAdresaALegitimace()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        Clen(102, "Petr", "Adam", "1980-01-01")
        Using obsluha = Pripoj()
            Formulare.Hlavni.AdresaToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Štítky A4 63 x 39,5 mm - adresa", Formulare.TiskoveSestavy.Text)
            ' The two spaces before the postcode are part of the address the report builds.
            Assert.Equal({"Lesní č.p. 12, Kopřivnice,  74221", "Lesní č.p. 12, Kopřivnice,  74221"}, Sloupec("CelaAdresa"))
            Formulare.Hlavni.LegitimaceJménoToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Štítky A4 63 x 39,5 mm - legitimace, jméno, rok narození", Formulare.TiskoveSestavy.Text)
            ' RokNarozeni is the year part of the birth date, for example 1980 from 1980-01-01.
            Assert.Equal({"102|Petr Adam|1980", "101|Jan Novák|1970"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r("Legitimace"))) & "|" & CStr(r("CeleJmeno")) & "|" & CStr(r("RokNarozeni"))))
        End Using
    End Sub

    <Fact>
    Public Sub VyznamenaniAKarnaOpatreni_ZaRokNeboVse()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        ' The 999 award has no card, and the rows span 2017 to 2019, so both the missing member
        ' and the year filter are covered.
        Proved(Databaze, "INSERT INTO Vyznamenani (IDClena, Vyznamenani, Datum, Duvod) VALUES (101, 'Čestné uznání', '2019-03-01 00:00:00', 'Brigády'), (101, 'Medaile', '2018-03-01 00:00:00', 'Výbor'), (999, 'Plaketa', '2019-05-01 00:00:00', 'Host');" &
               "INSERT INTO KarnaOpatreni (IDClena, Organ, Opatreni, Datum, Duvod) VALUES (101, 'Výbor', 'Důtka', '2019-04-01 00:00:00', 'Lov bez povolenky'), (101, 'Výbor', 'Napomenutí', '2017-04-01 00:00:00', 'Odpadky')")
        Using obsluha = Pripoj()
            Formulare.Hlavni.VyznamenáníAKárnáOpatřeníToolStripMenuItem.PerformClick()
            Formulare.VolbaHodnoceni.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Přehled udělených vyznamenání", Formulare.TiskoveSestavy.Text)
            ' The default choices list awards of every year, ordered by date. The card-less 999
            ' row stays, with an empty member name.
            Assert.Equal({"Medaile|Jan Novák", "Čestné uznání|Jan Novák", "Plaketa|"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Vyznamenani")) & "|" & r("Clen").ToString()))

            Formulare.Hlavni.VyznamenáníAKárnáOpatřeníToolStripMenuItem.PerformClick()
            ' A2 switches to disciplinary measures and B2 limits them to the year, so the 2017
            ' reprimand drops out.
            Formulare.VolbaHodnoceni.RadioButtonA2.Checked = True
            Formulare.VolbaHodnoceni.RadioButtonB2.Checked = True
            Formulare.VolbaHodnoceni.Button1.PerformClick()
            Assert.Equal("Tiskové sestavy - Přehled uložených kárných opatření", Formulare.TiskoveSestavy.Text)
            Assert.Equal({"Důtka"}, Sloupec("Opatreni"))
            ' The heading parameter carries the chosen year, 2019.
            Assert.Equal("Přehled uložených kárných opatření v roce 2019", CObj(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource).Parametry("NadpisSestavy"))
        End Using
    End Sub

    <Fact>
    Public Sub LetosUkoncili_ClenoveLoniKteriLetosNejsou()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        Clen(102, "Petr", "Adam", "1980-01-01", stav2019:="Ukončil")
        ' 103 was an honorary member in 2018 and has no 2019 state ("---"), so he counts as having
        ' ended.
        Clen(103, "Karel", "Bílý", "1990-07-01", stav2019:="---", stav2018:="Čestné")
        ' 104 is Čestné in 2019, so he is still a member and is not listed.
        Clen(104, "Eva", "Černá", "1991-01-01", stav2019:="Čestné")
        ' 105 had already ended in 2018, so he is not listed either.
        Clen(105, "Ivo", "Dvořák", "1992-01-01", stav2019:="Ukončil", stav2018:="Ukončil")
        Using obsluha = Pripoj()
            Formulare.Hlavni.LetosUkončiliToolStripMenuItem.PerformClick()
            Assert.Equal("Tiskové sestavy - Letos ukončili", Formulare.TiskoveSestavy.Text)
            ' Both ages equal 2019 minus the birth year: 2019 - 1980 = 39 and 2019 - 1990 = 29.
            Assert.Equal({"102|Petr Adam|39", "103|Karel Bílý|29"}, Sestava().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Legitimace")) & "|" & CStr(r("Jmeno")) & "|" & CStr(r("Vek"))))
        End Using
    End Sub

    <Fact>
    Public Sub PodkladyNaSchuzi_PoctyClenuPodleSkupin()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        Clen(102, "Petr", "Adam", "1980-01-01")
        Clen(103, "Karel", "Bílý", "2005-01-01", skupina2019:="Mládež", vekova2019:="Děti")
        Clen(104, "Eva", "Černá", "1950-01-01", stav2019:="Čestné", vekova2019:="Důchodci")
        Clen(105, "Ivo", "Dvořák", "1992-01-01", stav2019:="Ukončil")
        Using obsluha = Pripoj()
            Formulare.Hlavni.PodkladyNaSchůziToolStripMenuItem.PerformClick()
            Assert.Equal("Tiskové sestavy - Podklady na schůzi", Formulare.TiskoveSestavy.Text)
            ' The ended member 105 is left out. 101 and 102 share state, group and age group, so
            ' they form one row with 2. Each row holds just these four columns, which is why
            ' String.Join over ItemArray works.
            Assert.Equal({"Čestné|Senioři|Důchodci|1", "Člen|Mládež|Děti|1", "Člen|Senioři|Dospělí|2"},
                         Sestava().Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) CStr(v)))))
        End Using
    End Sub

    ' ---------------------------------------------------------------- rules the jobs rest on

    ''' <summary>Sets the card's age groups by its dialog; the action runs in the dialog as it shows.</summary>
    Private Shared Sub VekoveSkupiny(obsluha As Obsluha, akce As Action(Of NastaveniVekovychSkupin))
        ' The handler must be in place before the menu click, because the dialog shows during that
        ' click.
        obsluha.Pri("NastaveniVekovychSkupin", Sub(f) akce(CType(f, NastaveniVekovychSkupin)))
        Formulare.KartyClenu.VěkovéSkupinyToolStripMenuItem1.PerformClick()
    End Sub

    ' a member moves up in the year he reaches 16, 19 and 61; unticked years and cards without
    ' a birth date keep their groups.
    <Fact>
    Public Sub MezeVekovychSkupin_NezaskrtnutyRokACleniBezDataNarozeni()
        Ciselniky()
        ' Every birth date is 31 December, so a member reaches his age only on the last day of the
        ' year. The expected groups show that the year he reaches the age is what counts. For
        ' 2019, born 2004 gives 15 (Děti), 2003 gives 16 (Dorost), 2001 gives 18 (Dorost), 2000
        ' gives 19 (Dospělí), 1959 gives 60 (Dospělí) and 1958 gives 61 (Důchodci).
        For Each c In {({"101", "2004"}), ({"102", "2003"}), ({"103", "2001"}), ({"104", "2000"}), ({"105", "1959"}), ({"106", "1958"})}
            Clen(CLng(c(0)), "Jan", "Člen" & c(0), c(1) & "-12-31")
        Next
        ' 107 has no birth date, and his 2019 group Dorost must survive the run.
        Clen(107, "Ivo", "Bez data", Nothing, vekova2019:="Dorost")
        Using obsluha = Pripoj()
            OtevriKarty()
            Odpovidej(obsluha, "Je připraveno spuštění", "Yes")
            VekoveSkupiny(obsluha, Sub(d)
                                       d.RadioButton2.Checked = True
                                       ' CheckBox2 is the unticked year. The expected values show
                                       ' that this is 2020, which stays Dospělí on every card.
                                       d.CheckBox2.Checked = False
                                       d.Button1.PerformClick()
                                   End Sub)
            ' The run reports one write error and still assigns the groups of the other cards.
            Assert.Equal(1, obsluha.Zpravy.Where(Function(z) z = "Chyba v zápisu dat!").Count())
        End Using
        ' The 2021 groups are one step further: 2021 - 2004 = 17 is Dorost and 2021 - 1958 = 63 is
        ' Důchodci. 107's 2021 group stays NULL and comes out as "".
        Assert.Equal({"101|Děti|Dospělí|Dorost", "102|Dorost|Dospělí|Dorost", "103|Dorost|Dospělí|Dospělí", "104|Dospělí|Dospělí|Dospělí", "105|Dospělí|Dospělí|Důchodci", "106|Důchodci|Dospělí|Důchodci", "107|Dorost|Dospělí|"},
                     Hodnoty("SELECT Legitimace || '|' || VekovaSkupina2019 || '|' || VekovaSkupina2020 || '|' || IFNULL(VekovaSkupina2021, '') FROM Cleni ORDER BY Legitimace"))
    End Sub

    ' for the card shown only its boxes change, and the database when the card is saved; a limit
    ' that is not a number changes nothing.
    <Fact>
    Public Sub JenTentoClen_ZmeniKartuAzPoUlozeni_ChybnaMezNicNezmeni()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1950-05-15")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            Odpovidej(obsluha, "Je připraveno spuštění", "Yes")
            VekoveSkupiny(obsluha, Sub(d)
                                       ' A limit that is not a number gets an error, and the
                                       ' dialog stays open, so the handler can correct the limit
                                       ' and click again.
                                       d.TextBox3.Text = "x"
                                       d.Button1.PerformClick()
                                       Assert.True(d.Visible)
                                       d.TextBox3.Text = "61"
                                       d.Button1.PerformClick()
                                   End Sub)
            Assert.Contains("Chybně nastavené roky pro přiřazení věkových skupin!", obsluha.Zpravy)
            ' With the default choice only the shown card changes. Born 1950, he is 69 in 2019 and
            ' 75 in 2025, so both boxes show Důchodci.
            Assert.Equal("Důchodci", karta.VekovaSkupina2019ComboBox.Text)
            Assert.Equal("Důchodci", karta.VekovaSkupina2025ComboBox.Text)
            ' The database still holds Dospělí, because the dialog has only changed the card's
            ' boxes.
            Assert.Equal("Dospělí", Hodnota(Databaze, "SELECT VekovaSkupina2019 FROM Cleni"))
            karta.CleniBindingNavigatorSaveItem.PerformClick()
        End Using
        ' After saving, both years and a change stamp are in the database.
        Assert.Equal({"Důchodci|Důchodci|1"}, Hodnoty("SELECT VekovaSkupina2019 || '|' || VekovaSkupina2025 || '|' || (CasVekovaSkupina2019 IS NOT NULL) FROM Cleni"))
    End Sub

    ' only ticked settings go over; an empty source keeps the target, an equal value gets no
    ' new stamp; the same year, no setting ticked or No to the question change nothing.
    <Fact>
    Public Sub PrenosNastaveni_PrazdnyZdrojAStejnaHodnota_ChybnaVolbaNicNezmeni()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15", stav2019:="---", skupina2019:="Senioři", vekova2019:="Dospělí", omezeni2019:="Žádné")
        ' The source 2018 group is NULL, the age group equals the target's, the state differs and
        ' the limit differs.
        Proved(Databaze, "UPDATE Cleni SET Skupina2018 = NULL, VekovaSkupina2018 = 'Dospělí', StavClenstvi2018 = 'Čestné', BrigadniOmezeni2018 = 'Funkcionář'")
        Using obsluha = Pripoj()
            OtevriKarty()
            obsluha.Pri("PrenosNastaveniClenu", Sub(f)
                                                    Dim d = CType(f, PrenosNastaveniClenu)
                                                    ' Choosing 2018 as the target year gives the
                                                    ' same-year error, the first message checked below.
                                                    d.ComboBoxDoRoku.Text = "2018"
                                                    d.Button1.PerformClick()
                                                    d.ComboBoxDoRoku.Text = "2019"
                                                    For Each volba In {d.CheckBox1, d.CheckBox2, d.CheckBox3, d.CheckBox4}
                                                        volba.Checked = False
                                                    Next
                                                    ' With nothing ticked the second error appears and
                                                    ' nothing is written.
                                                    d.Button1.PerformClick()
                                                    ' CheckBox4 stays unticked, so that setting (the
                                                    ' brigade limit, by the result) must not go over.
                                                    For Each volba In {d.CheckBox1, d.CheckBox2, d.CheckBox3}
                                                        volba.Checked = True
                                                    Next
                                                    ' No to the question leaves the values as they were;
                                                    ' the assert checks this at once.
                                                    Odpovidej(obsluha, "Je připraven přenos", "No")
                                                    d.Button1.PerformClick()
                                                    Assert.Equal("Dospělí|Senioři|---", Hodnota(Databaze, "SELECT VekovaSkupina2019 || '|' || Skupina2019 || '|' || StavClenstvi2019 FROM Cleni"))
                                                    ' Yes runs the transfer on the same ticked settings.
                                                    Odpovidej(obsluha, "Je připraven přenos", "Yes")
                                                    d.Button1.PerformClick()
                                                End Sub)
            Formulare.KartyClenu.PřenosNastaveníToolStripMenuItem1.PerformClick()
            Assert.Equal({"Rok, ze kterého se nastavení přenáší, musí být jiný než rok, do kterého se přenáší!", "Vyberte alespoň jedno nastavení, které se má přenést!"}, Hlaseni(obsluha).Take(2))
        End Using
        ' Only the state changes, from "---" to Čestné, and gets a stamp. The NULL source group
        ' leaves Senioři, the equal age group gets no stamp, and the unticked limit keeps Žádné.
        Assert.Equal({"Senioři|Dospělí|Čestné|Žádné|0|0|1|0"}, Hodnoty("SELECT Skupina2019 || '|' || VekovaSkupina2019 || '|' || StavClenstvi2019 || '|' || BrigadniOmezeni2019 || '|' || " &
                                                                  "(CasSkupina2019 IS NOT NULL) || '|' || (CasVekovaSkupina2019 IS NOT NULL) || '|' || (CasStavClenstvi2019 IS NOT NULL) || '|' || (CasBrigadniOmezeni2019 IS NOT NULL) FROM Cleni"))
    End Sub

    ' a card not saved yet cannot be erased; Storno and No to the first question leave the card
    ' and the photo.
    <Fact>
    Public Sub BytVymazan_NeulozenaKarta_StornoANeNicNesmazou()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        IO.Directory.CreateDirectory(IO.Path.Combine(Slozka, "Foto"))
        IO.File.WriteAllBytes(IO.Path.Combine(Slozka, "Foto", "101.jpg"), {1, 2, 3})
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' Button2 closes the dialog without erasing anything.
            obsluha.Pri("BytVymazan", Sub(f) CType(f, BytVymazan).Button2.PerformClick())
            karta.KartaČlenaToolStripMenuItem1.PerformClick()
            ' Button1 is clicked, but No to the first question stops the erasure there.
            Odpovidej(obsluha, "Chystáte se odstranit", "No")
            obsluha.Pri("BytVymazan", Sub(f) CType(f, BytVymazan).Button1.PerformClick())
            karta.KartaČlenaToolStripMenuItem1.PerformClick()
            Assert.Equal(1, karta.CleniBindingSource.Count)

            ' The new card is not saved, so the dialog must refuse it.
            karta.BindingNavigatorAddNewItem.PerformClick()
            Dim stav = ""
            obsluha.Pri("BytVymazan", Sub(f)
                                          ' The label text and the state of Button1 are joined
                                          ' into one string, so a single assert covers both.
                                          stav = CType(f, BytVymazan).LabelClen.Text & "|" & CType(f, BytVymazan).Button1.Enabled
                                          ' Button1 is disabled, so the dialog is closed directly.
                                          f.Close()
                                      End Sub)
            karta.KartaČlenaToolStripMenuItem1.PerformClick()
            Assert.Equal("Aktuální karta člena nemá dokončené založení (uložení), není co vymazat.|False", stav)
        End Using
        Assert.Equal({"101"}, Hodnoty("SELECT Legitimace FROM Cleni"))
        Assert.True(IO.File.Exists(IO.Path.Combine(Slozka, "Foto", "101.jpg")))
    End Sub

    ' Být vymazán › Povolenky a úlovky anonymises the member's permits and extraordinary catches
    ' and keeps his card; No to the last warning keeps everything.
    <Fact>
    Public Sub PovolenkyAUlovky_AnonymizujeBezVymazuKarty()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        Proved(Databaze, "INSERT INTO Povolenky (IDClena, Rok, Kupon, Drzitel, Adresa, DatumNarozeni) VALUES (101, 2019, '1000001', 'Jan Adam', 'Lesní 12, Kopřivnice', '1970-05-15 00:00:00');" &
               "INSERT INTO MimoradneUlovky (IDClena, Ryba, Lovec) VALUES (101, 'Kapr', 'Jan Adam')")
        Using obsluha = Pripoj()
            Dim karta = OtevriKarty()
            ' The first pass goes as far as the last warning and is answered No, so nothing is
            ' overwritten.
            Odpovidej(obsluha, "Je připraveno přepsání", "Yes", "Poslední varování", "No")
            karta.PovolenkyÚlovkyToolStripMenuItem.PerformClick()
            Assert.Equal({"Jan Adam|Jan Adam"}, Hodnoty("SELECT Drzitel || '|' || Lovec FROM Povolenky, MimoradneUlovky"))
            Odpovidej(obsluha, "Je připraveno přepsání", "Yes", "Poslední varování", "Yes")
            karta.PovolenkyÚlovkyToolStripMenuItem.PerformClick()
            Assert.Equal("Anonymizace dokončena!", obsluha.Zpravy.Last())
        End Using
        ' The birth date keeps its year, 1970, and becomes 01-01. Both tables hold one row, so the
        ' cross join yields a single line.
        Assert.Equal({"Držitel|Trvalé bydlistě|1970-01-01 00:00:00|Lovec"}, Hodnoty("SELECT Drzitel || '|' || Adresa || '|' || Povolenky.DatumNarozeni || '|' || Lovec FROM Povolenky, MimoradneUlovky"))
        Assert.Equal({"101"}, Hodnoty("SELECT Legitimace FROM Cleni"))
    End Sub

    ' what the counter filter refuses.
    <Fact>
    Public Sub ObsluhaVSiti_NeplatneANenalezeneZadaniKartuNeotevre()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-05-15")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ObsluhaČlenaVSítiToolStripMenuItem.PerformClick()
            Dim filtr = Formulare.FiltrClenaSit
            ' Four inputs are tried, each with its own error: both fields empty, a legitimation
            ' that is not a number, an unknown legitimation, and an unknown surname.
            For Each zadani In {({"", ""}), ({"12a", ""}), ({"999", ""}), ({"", "Novák"})}
                filtr.TextBoxLegitimace.Text = zadani(0)
                filtr.ComboBoxPrijmeni.Text = zadani(1)
                filtr.Button1.PerformClick()
            Next
            ' Hlaseni drops the startup messages, so exactly these four remain, in the order the
            ' inputs were tried.
            Assert.Equal({"Zadejte číslo legitimace nebo příjmení člena!", "Číslo legitimace musí být číslo!", "Hledané číslo legitimace nebylo nalezeno!", "Hledané příjmení nebylo nalezeno!"}, Hlaseni(obsluha))
            Assert.True(filtr.Visible)
            ' No input may open the card form.
            Assert.False(Application.OpenForms.OfType(Of KartyClenu)().Any())
        End Using
    End Sub

    ' state, group, age group, order and year of the member lists.
    <Fact>
    Public Sub SeznamyClenu_StavSkupinaVekovaSkupinaRazeniARok()
        Ciselniky()
        Clen(101, "Jan", "Novák", "1970-05-15")
        Clen(102, "Petr", "Adam", "2008-01-01", stav2019:="Čestné", skupina2019:="Mládež", vekova2019:="Děti")
        Clen(103, "Karel", "Bílý", "1990-01-01", stav2019:="Ukončil")
        Clen(104, "Eva", "Černá", "2002-01-01", skupina2019:="Mládež", vekova2019:="Dorost")
        Using obsluha = Pripoj()
            ' Each call opens the filter again from the menu. The last call's description shows
            ' that the earlier choices do not carry over.
            Dim seznam = Function(nastav As Action(Of FiltrTiskClenu)) As List(Of String)
                             Formulare.Hlavni.SeznamyToolStripMenuItem.PerformClick()
                             nastav(Formulare.FiltrTiskClenu)
                             Formulare.FiltrTiskClenu.Button1.PerformClick()
                             Return Sloupec("Legitimace")
                         End Function
            ' With the defaults only Člen members are listed, 104 and 101, sorted by surname
            ' (Černá before Novák).
            Assert.Equal({"104", "101"}, seznam(Sub(f) Return))
            ' Index 1 of the state list selects Čestné only, which leaves 102.
            Assert.Equal({"102"}, seznam(Sub(f) f.ComboBoxStav.SelectedIndex = 1))
            Assert.Equal({"102", "104"}, seznam(Sub(f)
                                                    ' Index 2 takes both Člen and Čestné, and the group
                                                    ' narrows them to the two Mládež members.
                                                    f.ComboBoxStav.SelectedIndex = 2
                                                    f.ComboBoxSkupinaClenu.Text = "Mládež"
                                                End Sub))
            Assert.Equal({"102"}, seznam(Sub(f)
                                             f.ComboBoxStav.SelectedIndex = 3
                                             f.ComboBoxVekovaSkupina.Text = "Děti"
                                         End Sub))
            ' Index 3 takes every state, including Ukončil, and sort order 1 sorts by
            ' legitimation.
            Assert.Equal({"101", "102", "103", "104"}, seznam(Sub(f)
                                                                  f.ComboBoxStav.SelectedIndex = 3
                                                                  f.ComboBoxRazeni.SelectedIndex = 1
                                                              End Sub))
            ' Clen gives every card the state Člen for 2018, so all four are listed, sorted by
            ' surname.
            Assert.Equal({"102", "103", "104", "101"}, seznam(Sub(f)
                                                                  f.ComboBoxDataZaRok.Text = "2018"
                                                                  f.TextBoxNadpis.Text = "Členové 2018"
                                                              End Sub))
            Dim parametry = CObj(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource).Parametry
            Assert.Equal("Členové 2018", parametry("NadpisSestavy"))
            ' The description names the year and the default choices of the filter.
            Assert.Equal("Rok 2018, stav členství: Člen, skupina členů: vše, věková skupina: vše", parametry("PopisSestavy"))
        End Using
    End Sub

    ' unpaid stamp (a stamp never set counts as unpaid), brigade hours under the duty of the
    ' member's category (work and payment both count), unreturned catch report of the year.
    <Fact>
    Public Sub NesplnenePovinnosti_ZnamkaBrigadyAVykazy()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-01-01", znamka2019:=True)
        Clen(102, "Jan", "Bílý", "1970-01-01")
        Clen(103, "Jan", "Cibulka", "1970-01-01")
        Clen(104, "Jan", "Dušek", "1970-01-01", stav2019:="Čestné")
        ' A duty of 0 for Osvobozen means 105 meets the brigade duty with no hours.
        Clen(105, "Jan", "Eliáš", "1970-01-01", omezeni2019:="Osvobozen", znamka2019:=True)
        Clen(106, "Jan", "Fiala", "1970-01-01", omezeni2019:="Důchodce", znamka2019:=True)
        Clen(107, "Jan", "Gregor", "1970-01-01", stav2019:="Ukončil")
        ' A NULL stamp on 103 must count as unpaid. The duties are 10 hours for Žádné, 5 for
        ' Důchodce and 0 for Osvobozen.
        Proved(Databaze, "UPDATE Cleni SET Znamka2019 = NULL WHERE Legitimace = 103;" &
               "UPDATE Nastaveni SET Zadne2019 = 10, Duchodce2019 = 5, Osvobozen2019 = 0;" &
               "INSERT INTO Brigady (IDClena, Rok, Hodiny, FormaPlneni) VALUES (101, 2019, 6, 'práce'), (101, 2019, 4, 'práce'), (102, 2019, 4, 'práce'), (103, 2018, 12, 'práce'), (106, 2019, 5, 'platba');" &
               "INSERT INTO Povolenky (IDClena, Rok, Kupon, Vraceno) VALUES (101, 2019, '1000001', 0), (102, 2019, '1000002', 1), (103, 2018, '1000003', 0), (107, 2019, '1000004', 0)")
        Using obsluha = Pripoj()
            Dim podle = Function(volba As Func(Of VolbaNesplnenychPovinnosti, RadioButton)) As DataTable
                              Formulare.Hlavni.NesplněnéPovinnostiToolStripMenuItem.PerformClick()
                              volba(Formulare.VolbaNesplnenychPovinnosti).Checked = True
                              Formulare.VolbaNesplnenychPovinnosti.Button1.PerformClick()
                              Return Sestava()
                          End Function
            podle(Function(f) f.RadioButtonA1)
            ' 102 has an unpaid stamp and 103 a NULL one. 104 (Čestné) and 107 (Ukončil) are not
            ' listed although their stamps are unpaid.
            Assert.Equal({"102", "103"}, Sloupec("Legitimace"))
            ' 101 works 6 + 4 = 10 hours, which meets 10. 102's 4 hours fall short. 103's 12 hours
            ' are from 2018, so he has 0 for 2019. 106 pays 5 hours, which meets the Důchodce duty
            ' of 5, so payment counts.
            Assert.Equal({"102|4|10", "103|0|10"}, podle(Function(f) f.RadioButtonA2).Rows.Cast(Of DataRow)().Select(Function(r) r("Legitimace") & "|" & r("Odpracovano") & "|" & r("Povinnost")))
            ' 102's permit was returned and 103's is from 2018. 107 is listed although he ended,
            ' so this choice does not filter by state.
            Assert.Equal({"101|1", "107|1"}, podle(Function(f) f.RadioButtonA3).Rows.Cast(Of DataRow)().Select(Function(r) r("Legitimace") & "|" & r("NevraceneVykazy")))
            Assert.Equal("Nevrácený výkaz úlovků 2019", CObj(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource).Parametry("ParametrNesplneno"))
        End Using
    End Sub

    ' the group and age-group filters of the card and label prints.
    <Fact>
    Public Sub FiltrPrukazu_SkupinaAVekovaSkupina()
        Ciselniky()
        Clen(101, "Jan", "Adam", "1970-01-01")
        Clen(102, "Petr", "Bílý", "2008-01-01", skupina2019:="Mládež", vekova2019:="Děti")
        Clen(103, "Karel", "Cibulka", "1990-01-01", skupina2019:="Mládež")
        Clen(104, "Eva", "Dušek", "2009-01-01", stav2019:="Ukončil", skupina2019:="Mládež", vekova2019:="Děti")
        Using obsluha = Pripoj()
            Formulare.Hlavni.ČRSToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.ComboBoxSkupinaClenu.Text = "Mládež"
            Formulare.FiltrPrukazu.Button1.PerformClick()
            ' The ended member 104 is left out even though he is in Mládež.
            Assert.Equal({"102", "103"}, Sloupec("Legitimace"))
            Assert.Equal(" skupina: Mládež, ", CObj(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource).Parametry("PopisFiltruBrigad"))
            Formulare.Hlavni.LegitimaceJménoToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.ComboBoxVekovaSkupina.Text = "Děti"
            Formulare.FiltrPrukazu.Button1.PerformClick()
            ' Of the two Děti cards only 102 is current.
            Assert.Equal({"102"}, Sloupec("Legitimace"))
            Formulare.Hlavni.AdresaToolStripMenuItem.PerformClick()
            Formulare.FiltrPrukazu.ComboBoxSkupinaClenu.Text = "Mládež"
            ' 103 has the default age group Dospělí, so he is the only Mládež member who matches.
            Formulare.FiltrPrukazu.ComboBoxVekovaSkupina.Text = "Dospělí"
            Formulare.FiltrPrukazu.Button1.PerformClick()
            Assert.Equal({"103"}, Sloupec("Legitimace"))
        End Using
    End Sub

End Class
