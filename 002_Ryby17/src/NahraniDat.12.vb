Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    '==============================DOPLŇ KÁRNÁ OPATŘENÍ==========================
    ''' <summary>
    ''' Adds the external disciplinary measures (all years) that the main database does not have.
    ''' A measure counts as present when IDClena, Opatreni and Datum match.
    ''' </summary>
    Private Sub DoplnKarnaOpatreni()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Kárná opatření - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "KarnaOpatreni"

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is IDClena, Opatreni and Datum. A record differing only in Organ,
                ' Odklad, Duvod or PlatiDo counts as present and is skipped.
                If dsRecords.Tables(SourceTable).Rows(j).Item("IDClena") = dtInsert.Rows(i).Item("IDClena") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Opatreni") = dtInsert.Rows(i).Item("Opatreni") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Datum") = dtInsert.Rows(i).Item("Datum") Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")
                drNew("Organ") = dtInsert.Rows(i).Item("Organ")
                drNew("Opatreni") = dtInsert.Rows(i).Item("Opatreni")
                drNew("Odklad") = dtInsert.Rows(i).Item("Odklad")
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")
                drNew("Duvod") = dtInsert.Rows(i).Item("Duvod")
                drNew("PlatiDo") = dtInsert.Rows(i).Item("PlatiDo")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception

                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Kárná opatření - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ KONTROLY RS=============================
    ''' <summary>
    ''' Adds the external warden inspections of year Letopocet that the main database does not
    ''' have. An inspection counts as present when CisloRS, Datum, Revir and IDClena match.
    ''' </summary>
    Private Sub DoplnKontrolyRS()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Kontroly rybářskou stráží - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "KontrolyRS"

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        ' Both sides are limited to year Letopocet, as in NahrajKontrolyRS. Inspections of other
        ' years are neither compared nor added.
        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable & " WHERE Rok = " & Letopocet, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable & " WHERE Rok = " & Letopocet, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is CisloRS, Datum, Revir and IDClena within year Letopocet.
                If dsRecords.Tables(SourceTable).Rows(j).Item("CisloRS") = dtInsert.Rows(i).Item("CisloRS") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Datum") = dtInsert.Rows(i).Item("Datum") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Revir") = dtInsert.Rows(i).Item("Revir") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("IDClena") = dtInsert.Rows(i).Item("IDClena") Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("CisloRS") = dtInsert.Rows(i).Item("CisloRS")
                ' Rok is set from Letopocet; both SELECTs return only rows of that year.
                drNew("Rok") = Letopocet
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")
                drNew("Revir") = dtInsert.Rows(i).Item("Revir")
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception

                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Kontroly RS " & Letopocet & " - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ MAJETEK=================================
    ''' <summary>
    ''' Adds the external property items that the main database does not have. An item counts as
    ''' present when Nazev and InventarniCislo match.
    ''' </summary>
    Private Sub DoplnMajetek()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Majetek - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "Majetek"

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is Nazev and InventarniCislo. An item differing only in quantity,
                ' price, group, place or person counts as present and is not changed.
                If dsRecords.Tables(SourceTable).Rows(j).Item("Nazev") = dtInsert.Rows(i).Item("Nazev") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("InventarniCislo") = dtInsert.Rows(i).Item("InventarniCislo") Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("Nazev") = dtInsert.Rows(i).Item("Nazev")
                drNew("InventarniCislo") = dtInsert.Rows(i).Item("InventarniCislo")
                drNew("Skupina") = dtInsert.Rows(i).Item("Skupina")
                drNew("DatumPorizeni") = dtInsert.Rows(i).Item("DatumPorizeni")
                drNew("Kusu") = dtInsert.Rows(i).Item("Kusu")
                drNew("MernaJednotka") = dtInsert.Rows(i).Item("MernaJednotka")
                drNew("CenaZaJednotku") = dtInsert.Rows(i).Item("CenaZaJednotku")
                drNew("Osoba") = dtInsert.Rows(i).Item("Osoba")
                drNew("Misto") = dtInsert.Rows(i).Item("Misto")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception

                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Majetek - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ MIMOŘÁDNÉ ÚLOVKY========================
    ''' <summary>
    ''' Adds the external extraordinary catches (all years) that the main database does not have.
    ''' A catch counts as present when IDClena, Ryba, Hmotnost, Delka and Datum match.
    ''' </summary>
    Private Sub DoplnMimoradneUlovky()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Mimořádné úlovky - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "MimoradneUlovky"

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is five columns. A catch differing only in Lovec or Revir counts as
                ' present and is skipped.
                If dsRecords.Tables(SourceTable).Rows(j).Item("IDClena") = dtInsert.Rows(i).Item("IDClena") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Ryba") = dtInsert.Rows(i).Item("Ryba") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Hmotnost") = dtInsert.Rows(i).Item("Hmotnost") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Delka") = dtInsert.Rows(i).Item("Delka") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Datum") = dtInsert.Rows(i).Item("Datum") Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")
                drNew("Ryba") = dtInsert.Rows(i).Item("Ryba")
                drNew("Hmotnost") = dtInsert.Rows(i).Item("Hmotnost")
                drNew("Delka") = dtInsert.Rows(i).Item("Delka")
                drNew("Lovec") = dtInsert.Rows(i).Item("Lovec")
                drNew("Revir") = dtInsert.Rows(i).Item("Revir")
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception

                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Mimořádné úlovky - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ POZNÁMKY================================
    ''' <summary>
    ''' Adds the external notes on member cards that the main database does not have. A note
    ''' counts as present when IDClena, Datum and Poznamka all match.
    ''' </summary>
    Private Sub DoplnPoznamky()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Poznámky k členům - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "Poznamky"

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is all three copied columns, so an edited note text is added as a new
                ' note beside the old one.
                If dsRecords.Tables(SourceTable).Rows(j).Item("IDClena") = dtInsert.Rows(i).Item("IDClena") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Datum") = dtInsert.Rows(i).Item("Datum") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Poznamka") = dtInsert.Rows(i).Item("Poznamka") Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")
                drNew("Poznamka") = dtInsert.Rows(i).Item("Poznamka")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception

                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Poznámky k členům - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ POVOLENKY===============================
    ''' <summary>
    ''' Adds the external fishing permits of year Letopocet that the main database does not have.
    ''' A permit counts as present when IDClena and Kupon match.
    ''' </summary>
    Private Sub DoplnPovolenky()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Povolenky - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "Povolenky"

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        ' Both sides are limited to year Letopocet, as in NahrajPovolenky. Permits of other years
        ' are neither compared nor added.
        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable & " WHERE Rok = " & Letopocet, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable & " WHERE Rok = " & Letopocet, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command for Update; see DoplnPrestupky.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is IDClena and Kupon within year Letopocet. A permit already present is
                ' not changed, so a later return (Vraceno) in the external file is not carried
                ' over.
                If dsRecords.Tables(SourceTable).Rows(j).Item("IDClena") = dtInsert.Rows(i).Item("IDClena") And _
                    dsRecords.Tables(SourceTable).Rows(j).Item("Kupon") = dtInsert.Rows(i).Item("Kupon") Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")
                ' Rok is set from Letopocet; both SELECTs return only rows of that year.
                drNew("Rok") = Letopocet
                drNew("Drzitel") = dtInsert.Rows(i).Item("Drzitel")
                drNew("Kupon") = dtInsert.Rows(i).Item("Kupon")
                drNew("Legitimace") = dtInsert.Rows(i).Item("Legitimace")
                drNew("Adresa") = dtInsert.Rows(i).Item("Adresa")
                drNew("DatumNarozeni") = dtInsert.Rows(i).Item("DatumNarozeni")
                drNew("Vraceno") = dtInsert.Rows(i).Item("Vraceno")
                drNew("ListekCislo") = dtInsert.Rows(i).Item("ListekCislo")
                drNew("ListekVydal") = dtInsert.Rows(i).Item("ListekVydal")
                drNew("ListekPlatnost") = dtInsert.Rows(i).Item("ListekPlatnost")
                drNew("PovolenkuVydal") = dtInsert.Rows(i).Item("PovolenkuVydal")
                drNew("ZMO") = dtInsert.Rows(i).Item("ZMO")
                drNew("PlatnostOd") = dtInsert.Rows(i).Item("PlatnostOd")
                drNew("PlatnostDo") = dtInsert.Rows(i).Item("PlatnostDo")
                drNew("DatumVydani") = dtInsert.Rows(i).Item("DatumVydani")
                drNew("Host") = dtInsert.Rows(i).Item("Host")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception

                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Povolenky " & Letopocet & " - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

End Class
