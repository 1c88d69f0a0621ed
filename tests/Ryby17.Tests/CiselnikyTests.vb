Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports Ryby17

''' <summary>
''' The code lists (menu Číselníky): the editors of each list, the copy of the payment list
''' into another year, the RS members behind their filter, the list of fishing grounds and the
''' clean-up of unused entries.
''' </summary>
Public Class CiselnikyTests
    Inherits TestProgramu

    ''' <summary>Closes what the test left open; a list that still asks whether to save its changes gets No.</summary>
    Public Overrides Sub Dispose()
        ' The handler is created before the base disposal runs and is disposed only after it, so
        ' it is already in place while the base class closes whatever the test left open.
        Using obsluha As New Obsluha()
            MyBase.Dispose()
        End Using
    End Sub

    ''' <summary>Types into a field as a user does: the field takes the focus, then gets its text.</summary>
    Private Shared Sub Napis(pole As Control, text As String)
        ' Making the field the form's active control first means the form sees the change come
        ' from the focused field, in the same order as real typing, rather than from a field that
        ' never had the focus.
        pole.FindForm().ActiveControl = pole
        pole.Text = text
    End Sub

    ''' <summary>Selects a row of the grid and presses Delete, as the lists without a delete button remove an entry.</summary>
    Private Shared Sub SmazRadek(mrizka As DataGridView, radek As Integer)
        ' The current cell must lie in the row to be removed, and the row must be selected,
        ' because the grid's Delete handling acts on the selected rows.
        mrizka.CurrentCell = mrizka.Rows(radek).Cells(0)
        mrizka.Rows(radek).Selected = True
        ' ProcessDeleteKey is a non-public instance method of DataGridView, so it is reached
        ' through reflection. Calling it runs the grid's own Delete-key handling, including its
        ' row-deleting events, without sending a real keystroke.
        mrizka.GetType().GetMethod("ProcessDeleteKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mrizka, {Keys.Delete})
    End Sub

    ''' <summary>The first column of the grid as it shows it.</summary>
    Private Shared Function Sloupec(mrizka As DataGridView) As String()
        ' FormattedValue is the text the cell displays, not the bound value. For example, a
        ' numeric RS number comes back as "11", so the result can be compared with plain string
        ' arrays.
        Return mrizka.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).FormattedValue)).ToArray()
    End Function

    Private Function Hodnoty(sql As String) As String()
        ' This reads the first column of every row the query returns, straight from the database.
        ' Sloupec reads the screen instead, and the tests check the two against each other.
        Return Radky(Databaze, sql).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    ''' <summary>
    ''' What a user does in a one-field list: adds three entries and saves (the table then holds the
    ''' three, read by the query), renames the first and saves, removes the second and saves.
    ''' </summary>
    Private Sub Uprav(pole As TextBox, pridat As ToolStripItem, prvni As ToolStripItem, ulozit As ToolStripItem, odstranDruhy As Action, polozky() As String, prejmenovani As String, dotaz As String)
        ' Each entry gets its own new record before its text is typed, and all of them are added
        ' before a single save.
        For Each polozka In polozky
            pridat.PerformClick()
            Napis(pole, polozka)
        Next
        ulozit.PerformClick()
        ' The query orders by ID, so the entries must come back in the order they were typed. For
        ' example, "MěÚ Opava", "MěÚ Krnov", "MěÚ Bruntál" are expected exactly in that order.
        Assert.Equal(polozky, Hodnoty(dotaz))
        ' Moving to the first record makes the rename apply to the first entry that was typed.
        prvni.PerformClick()
        Napis(pole, prejmenovani)
        ulozit.PerformClick()
        ' Removal is passed in because the lists differ. Some have no delete button and use the
        ' grid's Delete key on row 1. Others move from the first record to the next one and use
        ' the navigator's delete. Either way it is the second entry that goes.
        odstranDruhy()
        ' The second save writes only the removal, because the rename was already saved. What
        ' remains is the renamed first entry and the untouched third one.
        ulozit.PerformClick()
    End Sub

    <Fact>
    Public Sub Urady()
        Using Pripoj()
            ' The menu item opens the form, and the test then takes it from Formulare.
            Formulare.Hlavni.ÚřadyToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikUrady
            ' Row index 1 is the second of the three entries.
            Uprav(f.UradTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikUradyBindingNavigatorSaveItem,
                  Sub() SmazRadek(f.CiselnikUradyDataGridView, 1), {"MěÚ Opava", "MěÚ Krnov", "MěÚ Bruntál"}, "Magistrát Opava", "SELECT Urad FROM CiselnikUrady ORDER BY ID")
            ' Closing and reopening makes the grid show what was loaded again, not the list that
            ' was edited in memory.
            f.Close()
            Formulare.Hlavni.ÚřadyToolStripMenuItem.PerformClick()
            Assert.Equal({"Magistrát Opava", "MěÚ Bruntál"}, Sloupec(Formulare.CiselnikUrady.CiselnikUradyDataGridView))
            Formulare.CiselnikUrady.Close()
        End Using
        ' The table is checked again once the Using block has ended, so the saved state is still
        ' there after the form and connection scope are gone.
        Assert.Equal({"Magistrát Opava", "MěÚ Bruntál"}, Hodnoty("SELECT Urad FROM CiselnikUrady ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub BrigadyMistoPrace()
        Using Pripoj()
            ' Same sequence as for the offices, on the list of work places.
            Formulare.Hlavni.BrigádyMístoPráceToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikMistoPrace
            Uprav(f.MistoPraceTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikMistoPraceBindingNavigatorSaveItem,
                  Sub() SmazRadek(f.CiselnikMistoPraceDataGridView, 1), {"Revír 1", "Líheň", "Klubovna"}, "Revír Opava 1", "SELECT MistoPrace FROM CiselnikMistoPrace ORDER BY ID")
            f.Close()
            Formulare.Hlavni.BrigádyMístoPráceToolStripMenuItem.PerformClick()
            Assert.Equal({"Revír Opava 1", "Klubovna"}, Sloupec(Formulare.CiselnikMistoPrace.CiselnikMistoPraceDataGridView))
            Formulare.CiselnikMistoPrace.Close()
        End Using
        Assert.Equal({"Revír Opava 1", "Klubovna"}, Hodnoty("SELECT MistoPrace FROM CiselnikMistoPrace ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub BrigadyKontroloval()
        Using Pripoj()
            ' Same sequence on the list of inspectors; this list is also used by the concurrency
            ' rule further down.
            Formulare.Hlavni.BrigádyKontrolovalToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikBrigadyKontroloval
            Uprav(f.KontrolovalTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikKontrolovalBindingNavigatorSaveItem,
                  Sub() SmazRadek(f.CiselnikKontrolovalDataGridView, 1), {"Novák", "Dvořák", "Černý"}, "Novák Jan", "SELECT Kontroloval FROM CiselnikKontroloval ORDER BY ID")
            f.Close()
            Formulare.Hlavni.BrigádyKontrolovalToolStripMenuItem.PerformClick()
            Assert.Equal({"Novák Jan", "Černý"}, Sloupec(Formulare.CiselnikBrigadyKontroloval.CiselnikKontrolovalDataGridView))
            Formulare.CiselnikBrigadyKontroloval.Close()
        End Using
        Assert.Equal({"Novák Jan", "Černý"}, Hodnoty("SELECT Kontroloval FROM CiselnikKontroloval ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub BrigadyPopisPrace()
        Using Pripoj()
            ' Same sequence on the list of work descriptions.
            Formulare.Hlavni.BrigádPopisPráceToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikPopisPrace
            Uprav(f.PraceTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikPraceBindingNavigatorSaveItem,
                  Sub() SmazRadek(f.CiselnikPraceDataGridView, 1), {"Sečení", "Úklid", "Zarybnění"}, "Sečení trávy", "SELECT Prace FROM CiselnikPrace ORDER BY ID")
            f.Close()
            Formulare.Hlavni.BrigádPopisPráceToolStripMenuItem.PerformClick()
            Assert.Equal({"Sečení trávy", "Zarybnění"}, Sloupec(Formulare.CiselnikPopisPrace.CiselnikPraceDataGridView))
            Formulare.CiselnikPopisPrace.Close()
        End Using
        Assert.Equal({"Sečení trávy", "Zarybnění"}, Hodnoty("SELECT Prace FROM CiselnikPrace ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub PovolenkuVydal()
        Using Pripoj()
            ' Same sequence on the list of who issued a permit.
            Formulare.Hlavni.PovolenkuVydalToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikPovolenkuVydal
            Uprav(f.PovolenkuVydalTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikPovolenkuVydalBindingNavigatorSaveItem,
                  Sub() SmazRadek(f.CiselnikPovolenkuVydalDataGridView, 1), {"Pokladna", "Jednatel", "Hospodář"}, "Pokladna MO", "SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal ORDER BY ID")
            f.Close()
            Formulare.Hlavni.PovolenkuVydalToolStripMenuItem.PerformClick()
            Assert.Equal({"Pokladna MO", "Hospodář"}, Sloupec(Formulare.CiselnikPovolenkuVydal.CiselnikPovolenkuVydalDataGridView))
            Formulare.CiselnikPovolenkuVydal.Close()
        End Using
        Assert.Equal({"Pokladna MO", "Hospodář"}, Hodnoty("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub SkupinyClenu()
        ' Two Yes answers are supplied because removing a member group asks two questions in turn,
        ' and both must be Yes for the removal to happen.
        Using obsluha = Pripoj("Yes", "Yes")
            Formulare.Hlavni.SkupinyČlenůToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikSkupinyClenu
            Uprav(f.SkupinaClenuTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikSkupinyClenuBindingNavigatorSaveItem,
                  Sub()
                      ' In this list, a removal goes through the navigator: move from the first
                      ' record to the second, then press its delete button.
                      f.BindingNavigatorMoveNextItem.PerformClick()
                      f.BindingNavigatorDeleteItem.PerformClick()
                  End Sub, {"Senior", "Junior", "Dospělý"}, "Senioři", "SELECT SkupinaClenu FROM CiselnikSkupinyClenu ORDER BY ID")
            f.Close()
            Formulare.Hlavni.SkupinyČlenůToolStripMenuItem.PerformClick()
            ' Here the reopened grid lists the two names alphabetically, "Dospělý" before
            ' "Senioři", while the table read by ID at the end has them the other way round.
            Assert.Equal({"Dospělý", "Senioři"}, Sloupec(Formulare.CiselnikSkupinyClenu.CiselnikSkupinyClenuDataGridView))
            Formulare.CiselnikSkupinyClenu.Close()
            ' The first two recorded messages are skipped. The next two are the generic question
            ' about removing any list entry, followed by the question specific to member groups.
            Assert.Equal({"Chystáte se odstranit záznam číselníku! Jednou pro vždy. Opravdu odstranit?",
                          "Opravdu chcete tuto skupinu odstranit (smazat) z databáze skupin členů?"}, obsluha.Zpravy.Skip(2).Take(2))
        End Using
        Assert.Equal({"Senioři", "Dospělý"}, Hodnoty("SELECT SkupinaClenu FROM CiselnikSkupinyClenu ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub Platby_ZaznamANovyRok()
        ' Two 2018 entries are seeded so that there is a year to copy from.
        Proved(Databaze, "INSERT INTO CiselnikPlatby (TextPopis, Castka, Pohyb, PlatnostRok) VALUES ('Členský příspěvek', 600, 'Příjem', 2018), ('Zápisné', 1000, 'Příjem', 2018)")
        Using obsluha = Pripoj("Yes")
            Formulare.Hlavni.ToolStripMenuItem1.PerformClick()
            Dim f = Formulare.CiselnikPlateb
            ' The grid is empty even though the table has 2018 rows, because the form shows 2019,
            ' the year its label reports below.
            Assert.Empty(Sloupec(f.CiselnikPlatbyDataGridView))
            For Each polozka In {"Povolenka MP", "Povolenka P"}
                f.BindingNavigatorAddNewItem.PerformClick()
                Napis(f.TextTextBox, polozka)
                ' The payment direction is chosen in its combo box, because it is not typed.
                Obsluha.Vyber(f.PohybComboBox, "Příjem")
                Napis(f.CastkaTextBox, "1500")
            Next
            ' New entries take the year the form shows; both typed payments are saved with 2019.
            Assert.Equal("2019", f.PlatnostRokLabel1.Text)
            f.CiselnikPlatbyBindingNavigatorSaveItem.PerformClick()
            f.PrevodNaNovyRokToolStripMenuItem.PerformClick()
            ' The target year 2019 already holds the two typed entries, so the dialog asks whether
            ' to add only the missing ones, and the single Yes answers that question. Both 2018
            ' entries are missing from 2019, so 2 are copied.
            Formulare.KopieRokuCiselnikuPlateb.Button1.PerformClick()
            Assert.Contains("Do číselníku plateb pro rok 2019 bylo zkopírováno 2 položek.", obsluha.Zpravy)
            ' After the copy, the grid shows all four 2019 entries by name.
            Assert.Equal({"Členský příspěvek", "Povolenka MP", "Povolenka P", "Zápisné"}, Sloupec(Formulare.CiselnikPlateb.CiselnikPlatbyDataGridView))
            Formulare.CiselnikPlateb.Close()
        End Using
        ' The 2018 rows stay where they are. The copies get new IDs after the two typed entries,
        ' with their amounts and direction unchanged and the year set to 2019.
        Assert.Equal({"Členský příspěvek 600 Příjem 2018", "Zápisné 1000 Příjem 2018", "Povolenka MP 1500 Příjem 2019", "Povolenka P 1500 Příjem 2019", "Členský příspěvek 600 Příjem 2019", "Zápisné 1000 Příjem 2019"},
                     Hodnoty("SELECT TextPopis || ' ' || Castka || ' ' || Pohyb || ' ' || PlatnostRok FROM CiselnikPlatby ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub BrigadniZatezAAktivaceFunkci()
        Using Pripoj()
            Formulare.Hlavni.ToolStripMenuItem2.PerformClick()
            Dim f = Formulare.CiselnikBrigadniZatez
            ' Only the 2019 fields are filled. The 2020 field is left untouched and is expected to
            ' read "0" after reopening.
            Napis(f.Zadne2019TextBox, "10")
            Napis(f.Dorost2019TextBox, "4")
            ' The check box takes the focus before it is checked, the same way Napis does for text
            ' fields.
            f.ActiveControl = f.Parametr1CheckBox
            f.Parametr1CheckBox.Checked = True
            ' The flag is set beforehand so that the assertion after the save proves the save
            ' resets it.
            VyhledaniParametru = True
            f.NastaveniBindingNavigatorSaveItem.PerformClick()
            Assert.False(VyhledaniParametru)
            f.Close()
            ' Closing this form disposes it, so reopening it through the menu gives a new instance
            ' that loads from the database.
            Assert.True(f.IsDisposed)
            Formulare.Hlavni.ToolStripMenuItem2.PerformClick()
            Assert.Equal({"10", "0", "4"}, {Formulare.CiselnikBrigadniZatez.Zadne2019TextBox.Text, Formulare.CiselnikBrigadniZatez.Zadne2020TextBox.Text, Formulare.CiselnikBrigadniZatez.Dorost2019TextBox.Text})
            Assert.True(Formulare.CiselnikBrigadniZatez.Parametr1CheckBox.Checked)
            Formulare.CiselnikBrigadniZatez.Close()
        End Using
        ' The settings table is read as a single row; the checked box is stored as 1.
        Assert.Equal({"10 4 1"}, Hodnoty("SELECT Zadne2019 || ' ' || Dorost2019 || ' ' || Parametr1 FROM Nastaveni"))
    End Sub

    <Fact>
    Public Sub ClenoveRS_PresFiltr()
        ' Four members are seeded: 10 differs from the others in Pusobnost, and 9 in its years of
        ' validity.
        Proved(Databaze, "INSERT INTO CiselnikRS (CisloRS, JmenoRS, Pusobnost, PlatiOd, PlatiDo) VALUES (12, 'Novák Jan', 'místní', 2015, 2020), (11, 'Dvořák Petr', 'místní', 2016, 2021), (10, 'Černý Jiří', 'krajská', 2015, 2020), (9, 'Malý Karel', 'místní', 2010, 2015)")
        Using Pripoj()
            Formulare.Hlavni.ČlenovéRSToolStripMenuItem.PerformClick()
            Dim filtr = Formulare.FiltrCiselnikRS
            filtr.RadioButtonA2.Checked = True
            filtr.CheckBox1.Checked = True
            filtr.RadioButtonB2.Checked = True
            ' With these filter choices, the grid then holds only 11 and 12, listed by number even
            ' though 12 was inserted first.
            filtr.Button1.PerformClick()
            Dim f = Formulare.CiselnikRS
            Assert.Equal({"11", "12"}, Sloupec(f.CiselnikRSDataGridView))
            f.BindingNavigatorAddNewItem.PerformClick()
            ' Pusobnost is not typed, yet the final query expects 'místní' for the new member.
            Napis(f.CisloRSTextBox, "13")
            Napis(f.JmenoRSTextBox, "Veselý Tomáš")
            Napis(f.PlatiOdTextBox, "2019")
            Napis(f.PlatiDoTextBox, "2024")
            f.CiselnikRSBindingNavigatorSaveItem.PerformClick()
            f.Close()
        End Using
        Assert.Equal({"13 Veselý Tomáš místní 2019 2024"}, Hodnoty("SELECT CisloRS || ' ' || JmenoRS || ' ' || Pusobnost || ' ' || PlatiOd || ' ' || PlatiDo FROM CiselnikRS WHERE CisloRS = 13"))
    End Sub

    <Fact>
    Public Sub MajetekOdpovedneOsoby()
        Using Pripoj()
            ' The responsible-persons list removes through the navigator like member groups, but
            ' no confirmation answers are supplied here.
            Formulare.Hlavni.OdpovědnéOsobyToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikMajetkuOsoby
            Uprav(f.OsobaTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikMajetekOsobyBindingNavigatorSaveItem,
                  Sub()
                      f.BindingNavigatorMoveNextItem.PerformClick()
                      f.BindingNavigatorDeleteItem.PerformClick()
                  End Sub, {"Hospodář", "Jednatel", "Předseda"}, "Hospodář MO", "SELECT Osoba FROM CiselnikMajetekOsoby ORDER BY ID")
            f.Close()
            Formulare.Hlavni.OdpovědnéOsobyToolStripMenuItem.PerformClick()
            Assert.Equal({"Hospodář MO", "Předseda"}, Sloupec(Formulare.CiselnikMajetkuOsoby.CiselnikMajetekOsobyDataGridView))
            Formulare.CiselnikMajetkuOsoby.Close()
        End Using
        Assert.Equal({"Hospodář MO", "Předseda"}, Hodnoty("SELECT Osoba FROM CiselnikMajetekOsoby ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub MajetekMistaUlozeni()
        Using Pripoj()
            ' Same sequence on the storage places, with removal through the navigator.
            Formulare.Hlavni.MístaUloženíToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikMajetkuMista
            Uprav(f.MistoTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikMajetekMistaBindingNavigatorSaveItem,
                  Sub()
                      f.BindingNavigatorMoveNextItem.PerformClick()
                      f.BindingNavigatorDeleteItem.PerformClick()
                  End Sub, {"Sklad", "Klubovna", "Chata"}, "Sklad u líhně", "SELECT Misto FROM CiselnikMajetekMista ORDER BY ID")
            f.Close()
            Formulare.Hlavni.MístaUloženíToolStripMenuItem.PerformClick()
            Assert.Equal({"Sklad u líhně", "Chata"}, Sloupec(Formulare.CiselnikMajetkuMista.CiselnikMajetekMistaDataGridView))
            Formulare.CiselnikMajetkuMista.Close()
        End Using
        Assert.Equal({"Sklad u líhně", "Chata"}, Hodnoty("SELECT Misto FROM CiselnikMajetekMista ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub MajetekSkupiny()
        Using Pripoj()
            ' Same sequence on the asset groups, with removal through the navigator.
            Formulare.Hlavni.SkupinyMajetkuToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikMajetekSkupiny
            Uprav(f.SkupinaTextBox, f.BindingNavigatorAddNewItem, f.BindingNavigatorMoveFirstItem, f.CiselnikMajetekSkupinyBindingNavigatorSaveItem,
                  Sub()
                      f.BindingNavigatorMoveNextItem.PerformClick()
                      f.BindingNavigatorDeleteItem.PerformClick()
                  End Sub, {"Lodě", "Sítě", "Nářadí"}, "Čluny", "SELECT Skupina FROM CiselnikMajetekSkupiny ORDER BY ID")
            f.Close()
            Formulare.Hlavni.SkupinyMajetkuToolStripMenuItem.PerformClick()
            Assert.Equal({"Čluny", "Nářadí"}, Sloupec(Formulare.CiselnikMajetekSkupiny.CiselnikMajetekSkupinyDataGridView))
            Formulare.CiselnikMajetekSkupiny.Close()
        End Using
        Assert.Equal({"Čluny", "Nářadí"}, Hodnoty("SELECT Skupina FROM CiselnikMajetekSkupiny ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub Reviry_SestavaSeznamuReviru()
        ' The rows are seeded out of order: 471002 first, then 471001 with subarea 2 before
        ' subarea 1.
        Proved(Databaze, "INSERT INTO CiselnikReviru (Cislo, Nazev, PodrevirCislo, PodrevirNazev, Hospodar) VALUES (471002, 'Opava 2', 1, 'Opava 2A', 'Novák'), (471001, 'Opava 1', 2, 'Opava 1B', 'Dvořák'), (471001, 'Opava 1', 1, 'Opava 1A', 'Dvořák')")
        Using Pripoj()
            Formulare.Hlavni.RevíryToolStripMenuItem.PerformClick()
            ' This menu item opens the report window instead of an editor, and the test takes the
            ' report from the viewer's source.
            Dim sestava = CType(Formulare.TiskoveSestavy.CrystalReportViewer1.ReportSource, ReportDocument)
            ' The report data comes back ordered by ground number and then subarea. For example,
            ' 471001 Opava 1A precedes 471001 Opava 1B, although 1B was inserted first.
            Assert.Equal({"471001 Opava 1A", "471001 Opava 1B", "471002 Opava 2A"}, sestava.Data.Rows.Cast(Of DataRow)().Select(Function(r) r("Cislo").ToString() & " " & r("PodrevirNazev").ToString()))
            Formulare.TiskoveSestavy.Close()
        End Using
    End Sub

    <Fact>
    Public Sub VycistitCiselniky_OdstraniJenNepouzite()
        ' In every list, the third entry is used in a data table and the others are not. Offices
        ' have two used entries: 'MěÚ C' appears in the members table and 'MěÚ D' in the permits
        ' table.
        Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ A'), ('MěÚ B'), ('MěÚ C'), ('MěÚ D');" &
                         "INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('K1'), ('K2'), ('K3');" &
                         "INSERT INTO CiselnikMistoPrace (MistoPrace) VALUES ('M1'), ('M2'), ('M3');" &
                         "INSERT INTO CiselnikPrace (Prace) VALUES ('P1'), ('P2'), ('P3');" &
                         "INSERT INTO CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('V1'), ('V2'), ('V3');" &
                         "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('S1'), ('S2'), ('S3');" &
                         "INSERT INTO CiselnikPlatby (TextPopis, PlatnostRok) VALUES ('T1', 2019), ('T2', 2019), ('T3', 2019);" &
                         "INSERT INTO CiselnikRS (CisloRS, JmenoRS) VALUES (1, 'R1'), (2, 'R2'), (3, 'R3');" &
                         "INSERT INTO CiselnikMajetekOsoby (Osoba) VALUES ('O1'), ('O2'), ('O3');" &
                         "INSERT INTO CiselnikMajetekMista (Misto) VALUES ('L1'), ('L2'), ('L3');" &
                         "INSERT INTO CiselnikMajetekSkupiny (Skupina) VALUES ('G1'), ('G2'), ('G3');" &
                         "INSERT INTO Cleni (Legitimace, Prijmeni, ListekVydal, Skupina2016) VALUES (1, 'Novák', 'MěÚ C', 'S3');" &
                         "INSERT INTO Povolenky (Kupon, ListekVydal, PovolenkuVydal) VALUES ('1', 'MěÚ D', 'V3');" &
                         "INSERT INTO Brigady (Kontroloval, Misto, Prace) VALUES ('K3', 'M3', 'P3');" &
                         "INSERT INTO Platby (TextPopis) VALUES ('T3');" &
                         "INSERT INTO KontrolyRS (CisloRS) VALUES (3);" &
                         "INSERT INTO Majetek (Osoba, Misto, Skupina) VALUES ('O3', 'L3', 'G3')")
        ' There are 23 answers. One goes to the question asked before the per-entry questions, and
        ' 22 go to the unused entries: 2 in the offices list and 2 in each of the other ten lists.
        Using obsluha = Pripoj(Enumerable.Repeat("Yes", 23).ToArray())
            Formulare.Hlavni.VyčistitČíselníkyToolStripMenuItem.PerformClick()
            Dim f = Formulare.CisteniCiselniku
            ' There are eleven boxes, one for each list, and all of them are checked.
            For Each volba In {f.CheckBox1, f.CheckBox2, f.CheckBox3, f.CheckBox4, f.CheckBox5, f.CheckBox6, f.CheckBox7, f.CheckBox8, f.CheckBox9, f.CheckBox10, f.CheckBox11}
                volba.Checked = True
            Next
            f.Button1.PerformClick()
            Assert.Equal("Čištění vybraných číselníků dokončeno!", obsluha.Zpravy.Last())
            ' 26 messages are expected: the three that come before the per-entry questions (as in
            ' the last test), the 22 questions, and the closing message.
            Assert.Equal(26, obsluha.Zpravy.Count)
        End Using
        ' Both used offices survive, even though they are used in different tables.
        Assert.Equal({"MěÚ C", "MěÚ D"}, Hodnoty("SELECT Urad FROM CiselnikUrady"))
        ' One entry survives per list, the used one. For the RS list, this is number 3, which is
        ' referenced by KontrolyRS.
        Assert.Equal({"K3", "M3", "P3", "V3", "S3", "T3", "3", "O3", "L3", "G3"},
                     Hodnoty("SELECT Kontroloval FROM CiselnikKontroloval UNION ALL SELECT MistoPrace FROM CiselnikMistoPrace UNION ALL SELECT Prace FROM CiselnikPrace UNION ALL " &
                             "SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal UNION ALL SELECT SkupinaClenu FROM CiselnikSkupinyClenu UNION ALL SELECT TextPopis FROM CiselnikPlatby UNION ALL " &
                             "SELECT CisloRS FROM CiselnikRS UNION ALL SELECT Osoba FROM CiselnikMajetekOsoby UNION ALL SELECT Misto FROM CiselnikMajetekMista UNION ALL SELECT Skupina FROM CiselnikMajetekSkupiny"))
    End Sub

    ' ----- The rules these jobs rest on -----

    <Fact>
    Public Sub UlozeniPoZmeneJinymUzivatelem_AnoPrepiseNeVratiStavDatabaze()
        ' Two rows are seeded. The first save in this test is answered Yes, and the second No.
        Proved(Databaze, "INSERT INTO CiselnikKontroloval (Kontroloval) VALUES ('Novák'), ('Dvořák')")
        Using obsluha = Pripoj("Yes", "No")
            Formulare.Hlavni.BrigádyKontrolovalToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikBrigadyKontroloval
            ' The row is changed in the database after the form has loaded it, which is what
            ' another user's edit looks like.
            Proved(Databaze, "UPDATE CiselnikKontroloval SET Kontroloval = 'Novák st.' WHERE ID = 1")
            Napis(f.KontrolovalTextBox, "Novák ml.")
            f.CiselnikKontrolovalBindingNavigatorSaveItem.PerformClick()
            ' After Yes, the user's value overwrites the other user's change.
            Assert.Equal("Novák ml.", Hodnota(Databaze, "SELECT Kontroloval FROM CiselnikKontroloval WHERE ID = 1"))
            f.BindingNavigatorMoveNextItem.PerformClick()
            Proved(Databaze, "UPDATE CiselnikKontroloval SET Kontroloval = 'Dvořák st.' WHERE ID = 2")
            Napis(f.KontrolovalTextBox, "Dvořák ml.")
            f.CiselnikKontrolovalBindingNavigatorSaveItem.PerformClick()
            ' After No, the database keeps the other user's value.
            Assert.Equal("Dvořák st.", Hodnota(Databaze, "SELECT Kontroloval FROM CiselnikKontroloval WHERE ID = 2"))
            ' The form is reloaded, so the field shows the database value and the user's edit is
            ' lost.
            Assert.Equal("Dvořák st.", f.KontrolovalTextBox.Text)
            ' Each question shows three lines: the current database state, the original value, and
            ' the requested value. After No, a message reports that the save was cancelled.
            Assert.Equal({"Aktuální stav databáze: 1 Novák st. " & vbCrLf & "Původní data v databázi: 1 Novák " & vbCrLf & "Požadovaná změna: 1 Novák ml. " & vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?",
                          "Aktuální stav databáze: 2 Dvořák st. " & vbCrLf & "Původní data v databázi: 2 Dvořák " & vbCrLf & "Požadovaná změna: 2 Dvořák ml. " & vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?",
                          "Uložení dta bylo zrušeno!"}, obsluha.Zpravy.Skip(2))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ZmenyPredPosunemVNavigatoruSeUlozi()
        Proved(Databaze, "INSERT INTO CiselnikPrace (Prace) VALUES ('Sečení'), ('Úklid')")
        Using Pripoj()
            Formulare.Hlavni.BrigádPopisPráceToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikPopisPrace
            ' The edit is not saved before moving on to the next record.
            Napis(f.PraceTextBox, "Sečení trávy")
            f.BindingNavigatorMoveNextItem.PerformClick()
            Napis(f.PraceTextBox, "Úklid břehů")
            f.BindingNavigatorMovePreviousItem.PerformClick()
            ' Going back shows the first edit still held in memory, and the single save below
            ' writes both rows.
            Assert.Equal("Sečení trávy", f.PraceTextBox.Text)
            f.CiselnikPraceBindingNavigatorSaveItem.PerformClick()
            f.Close()
        End Using
        Assert.Equal({"Sečení trávy", "Úklid břehů"}, Hodnoty("SELECT Prace FROM CiselnikPrace ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub PrazdnePoleCislaJeBezHodnoty_OknoSeZavre()
        Using Pripoj()
            Formulare.Hlavni.ČlenovéRSToolStripMenuItem.PerformClick()
            Formulare.FiltrCiselnikRS.Button1.PerformClick()
            Dim rs = Formulare.CiselnikRS
            rs.BindingNavigatorAddNewItem.PerformClick()
            Napis(rs.CisloRSTextBox, "7")
            Napis(rs.JmenoRSTextBox, "Kříž Pavel")
            Napis(rs.PlatiOdTextBox, "2019")
            ' An empty number field must be stored as no value rather than rejected, so the save
            ' goes through.
            Napis(rs.PlatiDoTextBox, "")
            rs.CiselnikRSBindingNavigatorSaveItem.PerformClick()
            rs.Close()
            ' The form is expected to close and be disposed, so nothing about the empty field
            ' stops it from closing.
            Assert.True(rs.IsDisposed)
            Formulare.Hlavni.ToolStripMenuItem1.PerformClick()
            Dim platby = Formulare.CiselnikPlateb
            platby.BindingNavigatorAddNewItem.PerformClick()
            Napis(platby.TextTextBox, "Dar")
            ' The same rule applies to the payment amount.
            Napis(platby.CastkaTextBox, "")
            platby.CiselnikPlatbyBindingNavigatorSaveItem.PerformClick()
            platby.Close()
            Assert.True(platby.IsDisposed)
        End Using
        ' Both empty fields end up as NULL, read back as DBNull.Value.
        Assert.Equal(DBNull.Value, Hodnota(Databaze, "SELECT PlatiDo FROM CiselnikRS WHERE CisloRS = 7"))
        Assert.Equal(DBNull.Value, Hodnota(Databaze, "SELECT Castka FROM CiselnikPlatby WHERE TextPopis = 'Dar'"))
    End Sub

    <Fact>
    Public Sub ZavreniSNeulozenouZmenou_AnoUlozi_NeZahodi()
        Proved(Databaze, "INSERT INTO CiselnikMajetekSkupiny (Skupina) VALUES ('Lodě')")
        ' The first close is answered Yes and the second No.
        Using obsluha = Pripoj("Yes", "No")
            Formulare.Hlavni.SkupinyMajetkuToolStripMenuItem.PerformClick()
            ' The text is changed and the form is closed without saving, so the form itself asks
            ' whether to save.
            Napis(Formulare.CiselnikMajetekSkupiny.SkupinaTextBox, "Čluny")
            Formulare.CiselnikMajetekSkupiny.Close()
            Formulare.Hlavni.SkupinyMajetkuToolStripMenuItem.PerformClick()
            Napis(Formulare.CiselnikMajetekSkupiny.SkupinaTextBox, "Sítě")
            Formulare.CiselnikMajetekSkupiny.Close()
            ' Both closes ask the same question.
            Assert.Equal({"Byly provedeny změny v datatech. Mám změny uložit?", "Byly provedeny změny v datatech. Mám změny uložit?"}, obsluha.Zpravy.Skip(2))
        End Using
        ' Yes saved 'Čluny', and No discarded 'Sítě', so the only row holds the first change.
        Assert.Equal({"Čluny"}, Hodnoty("SELECT Skupina FROM CiselnikMajetekSkupiny"))
    End Sub

    <Fact>
    Public Sub SkupinaClenu_PouzitouVKteremkoliRoceNelzeOdstranit_NeOdstraneniZrusi()
        ' 'Junior' is used only in the 2014 group column, which is enough to block its removal.
        Proved(Databaze, "INSERT INTO CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Dospělý'), ('Junior');" &
                         "INSERT INTO Cleni (Legitimace, Prijmeni, Skupina2014) VALUES (1, 'Novák', 'Junior')")
        ' The answers are consumed in this order: Yes to remove Junior, then OK to the refusal; No
        ' to remove Dospělý; then Yes and No for the second attempt on Dospělý.
        Using obsluha = Pripoj("Yes", "OK", "No", "Yes", "No")
            Formulare.Hlavni.SkupinyČlenůToolStripMenuItem.PerformClick()
            Dim f = Formulare.CiselnikSkupinyClenu
            f.BindingNavigatorMoveLastItem.PerformClick()
            ' Junior is refused after the generic question, because a member uses it.
            f.BindingNavigatorDeleteItem.PerformClick()
            f.BindingNavigatorMoveFirstItem.PerformClick()
            ' The generic question is answered No, so nothing happens.
            f.BindingNavigatorDeleteItem.PerformClick()
            ' The generic question is answered Yes, but the question specific to groups is
            ' answered No, so the removal is cancelled again.
            f.BindingNavigatorDeleteItem.PerformClick()
            Assert.Equal({"Dospělý", "Junior"}, Sloupec(f.CiselnikSkupinyClenuDataGridView))
            Assert.Equal({"Chystáte se odstranit záznam číselníku! Jednou pro vždy. Opravdu odstranit?",
                          "Tato skupina je použita nejméně u jednoho člena. Nelze ji proto odstranit!",
                          "Chystáte se odstranit záznam číselníku! Jednou pro vždy. Opravdu odstranit?",
                          "Chystáte se odstranit záznam číselníku! Jednou pro vždy. Opravdu odstranit?",
                          "Opravdu chcete tuto skupinu odstranit (smazat) z databáze skupin členů?"}, obsluha.Zpravy.Skip(2))
            f.Close()
        End Using
        ' COUNT returns a 64-bit number, hence the Long literal.
        Assert.Equal(2L, Hodnota(Databaze, "SELECT COUNT(*) FROM CiselnikSkupinyClenu"))
    End Sub

    <Fact>
    Public Sub KopieCiselnikuPlateb_StejnyRokPrazdnyZdrojADoplneniJenChybejicich()
        ' 2017 has two entries and 2019 has one, 'Zápisné' with a different amount. Nothing is
        ' seeded for 2018.
        Proved(Databaze, "INSERT INTO CiselnikPlatby (TextPopis, Castka, Pohyb, PlatnostRok) VALUES ('Zápisné', 1000, 'Příjem', 2017), ('Zápisné', 1200, 'Příjem', 2019), ('Povolenka', 800, 'Příjem', 2017)")
        Using obsluha = Pripoj("OK", "OK", "No", "Yes")
            Formulare.Hlavni.ToolStripMenuItem1.PerformClick()
            Formulare.CiselnikPlateb.PrevodNaNovyRokToolStripMenuItem.PerformClick()
            Dim k = Formulare.KopieRokuCiselnikuPlateb
            ' Copying 2019 into 2019, the year the payment list shows, is refused with the first
            ' message.
            k.ComboBoxZRoku.Text = "2019"
            k.Button1.PerformClick()
            ' An empty source year is refused with the second message.
            k.ComboBoxZRoku.Text = "2018"
            k.Button1.PerformClick()
            k.ComboBoxZRoku.Text = "2017"
            ' The first attempt from 2017 gets No to the question about adding only missing
            ' entries, so nothing is copied.
            k.Button1.PerformClick()
            ' The second attempt gets Yes, so only 'Povolenka' is copied. 'Zápisné' already exists
            ' in 2019 and keeps its 1200.
            k.Button1.PerformClick()
            Assert.Equal({"Rok, ze kterého se číselník plateb kopíruje, musí být jiný než rok, do kterého se kopíruje!",
                          "Číselník plateb pro rok 2018 je prázdný, není co kopírovat!",
                          "Číselník plateb pro rok 2019 již obsahuje 1 položek!" & vbCr & "Mám do něj doplnit pouze ty položky z roku 2017, které v něm chybějí?",
                          "Číselník plateb pro rok 2019 již obsahuje 1 položek!" & vbCr & "Mám do něj doplnit pouze ty položky z roku 2017, které v něm chybějí?",
                          "Do číselníku plateb pro rok 2019 bylo zkopírováno 1 položek."}, obsluha.Zpravy.Skip(2).Take(5))
            Formulare.CiselnikPlateb.Close()
        End Using
        Assert.Equal({"Povolenka 800", "Zápisné 1200"}, Hodnoty("SELECT TextPopis || ' ' || Castka FROM CiselnikPlatby WHERE PlatnostRok = 2019 ORDER BY TextPopis"))
    End Sub

    <Fact>
    Public Sub VycisteniCiselniku_NeZachovaPolozku_NezaskrtnutyCiselnikZustane()
        ' 'MěÚ A' is unused, while 'MěÚ B' is used by a permit. The responsible person 'O1' is
        ' unused too, but only the offices list is checked.
        Proved(Databaze, "INSERT INTO CiselnikUrady (Urad) VALUES ('MěÚ A'), ('MěÚ B');" &
                         "INSERT INTO Povolenky (Kupon, ListekVydal) VALUES ('1', 'MěÚ B');" &
                         "INSERT INTO CiselnikMajetekOsoby (Osoba) VALUES ('O1')")
        Using obsluha = Pripoj("Yes", "No")
            Formulare.Hlavni.VyčistitČíselníkyToolStripMenuItem.PerformClick()
            Formulare.CisteniCiselniku.CheckBox1.Checked = True
            ' The Yes goes to the question before the entries, and the No goes to 'MěÚ A'. No
            ' question is asked for 'MěÚ B', because it is used.
            Formulare.CisteniCiselniku.Button1.PerformClick()
            Assert.Equal({"Údaj MěÚ A z číselníku Úřady nebyl zatím použit!" & vbCrLf & "Chcete ho odstranit z číselníku Úřady?", "Čištění vybraných číselníků dokončeno!"}, obsluha.Zpravy.Skip(3))
        End Using
        ' With No, the unused office is kept.
        Assert.Equal({"MěÚ A", "MěÚ B"}, Hodnoty("SELECT Urad FROM CiselnikUrady"))
        ' An unchecked list is left alone, even if its entries are unused.
        Assert.Equal({"O1"}, Hodnoty("SELECT Osoba FROM CiselnikMajetekOsoby"))
    End Sub
End Class
