Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    '==============================DOPLŇ ZÁZNAMY================================
    ''' <summary>
    ''' Adds the external rows of SourceTable that the main database does not have. A row counts as
    ''' present when all its Klic columns match a row there; a present row is skipped, not changed.
    ''' A new row takes the Sloupce columns. Podminka limits both sides alike, so rows outside it are
    ''' neither compared nor added. Popis and PopisVysledku name the table in the progress lines.
    ''' </summary>
    Private Sub DoplnZaznamy(SourceTable As String, Podminka As String, Klic() As String, Sloupce() As String, Popis As String, PopisVysledku As String)

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & Popis & " - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim StrConn As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim cnUK9_exe As New OleDbConnection(StrConn & "Data Source = " & AdresaExternichDat)   'Spojení s externími daty
        Dim cnUK9 As New OleDbConnection(StrConn & "Data Source = " & AdresaDatabaze)           'Spojení s databází

        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable & Podminka, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable & Podminka, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat

        Dim PocetNeznamychZaznamu As Long = 0

        For Each drInsert As DataRow In dtInsert.Rows 'Řádky externích dat
            ' Rows added by this loop count too, so an external duplicate is added once. Every key
            ' column of a row is compared (And, not AndAlso).
            If Not dsRecords.Tables(SourceTable).Rows.Cast(Of DataRow)().Any(Function(drRecord) Klic.Aggregate(True, Function(Shoda, Sloupec) Shoda And StejneHodnoty(drRecord.Item(Sloupec), drInsert.Item(Sloupec)))) Then

                Dim drNew As DataRow = dsRecords.Tables(SourceTable).NewRow()   'Další externí záznam z tabulky
                For Each Sloupec In Sloupce
                    drNew(Sloupec) = drInsert.Item(Sloupec)
                Next

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & PopisVysledku & " - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ KÁRNÁ OPATŘENÍ==========================
    ''' <summary>
    ''' Adds the external disciplinary measures (all years) that the main database does not have.
    ''' A measure counts as present when IDClena, Opatreni and Datum match; one differing only in
    ''' Organ, Odklad, Duvod or PlatiDo is skipped.
    ''' </summary>
    Private Sub DoplnKarnaOpatreni()
        DoplnZaznamy("KarnaOpatreni", "", {"IDClena", "Opatreni", "Datum"},
                     {"IDClena", "Organ", "Opatreni", "Odklad", "Datum", "Duvod", "PlatiDo"}, "Kárná opatření", "Kárná opatření")
    End Sub

    '==============================DOPLŇ KONTROLY RS=============================
    ''' <summary>
    ''' Adds the external warden inspections of year Letopocet that the main database does not
    ''' have. An inspection counts as present when CisloRS, Datum, Revir and IDClena match. Both
    ''' sides are limited to year Letopocet, as in NahrajKontrolyRS.
    ''' </summary>
    Private Sub DoplnKontrolyRS()
        DoplnZaznamy("KontrolyRS", " WHERE Rok = " & Letopocet, {"CisloRS", "Datum", "Revir", "IDClena"},
                     {"CisloRS", "Rok", "Datum", "Revir", "IDClena"}, "Kontroly rybářskou stráží", "Kontroly RS " & Letopocet)
    End Sub

    '==============================DOPLŇ MAJETEK=================================
    ''' <summary>
    ''' Adds the external property items that the main database does not have. An item counts as
    ''' present when Nazev and InventarniCislo match; one differing only in quantity, price, group,
    ''' place or person is not changed.
    ''' </summary>
    Private Sub DoplnMajetek()
        DoplnZaznamy("Majetek", "", {"Nazev", "InventarniCislo"},
                     {"Nazev", "InventarniCislo", "Skupina", "DatumPorizeni", "Kusu", "MernaJednotka", "CenaZaJednotku", "Osoba", "Misto"}, "Majetek", "Majetek")
    End Sub

    '==============================DOPLŇ MIMOŘÁDNÉ ÚLOVKY========================
    ''' <summary>
    ''' Adds the external extraordinary catches (all years) that the main database does not have.
    ''' A catch counts as present when IDClena, Ryba, Hmotnost, Delka and Datum match; one differing
    ''' only in Lovec or Revir is skipped.
    ''' </summary>
    Private Sub DoplnMimoradneUlovky()
        DoplnZaznamy("MimoradneUlovky", "", {"IDClena", "Ryba", "Hmotnost", "Delka", "Datum"},
                     {"IDClena", "Ryba", "Hmotnost", "Delka", "Lovec", "Revir", "Datum"}, "Mimořádné úlovky", "Mimořádné úlovky")
    End Sub

    '==============================DOPLŇ POZNÁMKY================================
    ''' <summary>
    ''' Adds the external notes on member cards that the main database does not have. A note
    ''' counts as present when IDClena, Datum and Poznamka all match, so an edited note text is
    ''' added as a new note beside the old one.
    ''' </summary>
    Private Sub DoplnPoznamky()
        DoplnZaznamy("Poznamky", "", {"IDClena", "Datum", "Poznamka"},
                     {"IDClena", "Datum", "Poznamka"}, "Poznámky k členům", "Poznámky k členům")
    End Sub

    '==============================DOPLŇ POVOLENKY===============================
    ''' <summary>
    ''' Adds the external fishing permits of year Letopocet that the main database does not have.
    ''' A permit counts as present when IDClena and Kupon match. Both sides are limited to year
    ''' Letopocet, as in NahrajPovolenky. A permit already present is not changed, so a later
    ''' return (Vraceno) in the external file is not carried over.
    ''' </summary>
    Private Sub DoplnPovolenky()
        DoplnZaznamy("Povolenky", " WHERE Rok = " & Letopocet, {"IDClena", "Kupon"},
                     {"IDClena", "Rok", "Drzitel", "Kupon", "Legitimace", "Adresa", "DatumNarozeni", "Vraceno", "ListekCislo", "ListekVydal",
                      "ListekPlatnost", "PovolenkuVydal", "ZMO", "PlatnostOd", "PlatnostDo", "DatumVydani", "Host"}, "Povolenky", "Povolenky " & Letopocet)
    End Sub

End Class
