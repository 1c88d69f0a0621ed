Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    '==============================DOPLŇ PŘESTUPKY===============================
    Private Sub DoplnPrestupky()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Přestupky - probíhá načítání ..."
        ' Refresh repaints now. The import runs on the UI thread, so without it this line would
        ' appear only after the whole import ends.
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "Prestupky"

        ' Jet 4.0 provider, which loads only in a 32-bit process. Fill and Update open and close
        ' these connections themselves, so they are never opened explicitly here.
        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"

        sourcepath = "Data Source = " & AdresaExternichDat
        destpath = "Data Source = " & AdresaDatabaze

        cnUK9_exe.ConnectionString = StrConn & sourcepath          'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath              'Spojení s databází

        Dim daRecords As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9)
        Dim dsRecords As New DataSet                            'Databázová data
        ' Filled under the name SourceTable because Update(dsRecords, SourceTable) looks the table
        ' up by that name. A different name here would make every Update fail.
        daRecords.Fill(dsRecords, SourceTable)
        Dim daInsert As New OleDbDataAdapter("SELECT * FROM " & SourceTable, cnUK9_exe)
        Dim dtInsert As New DataTable                           'Externí data
        daInsert.Fill(dtInsert)
        ' Never used by name, but creating it attaches to daRecords and supplies the INSERT
        ' command that Update needs. Without it every Update throws inside the Try, so no row is
        ' added or counted.
        Dim cb As New OleDbCommandBuilder(daRecords)            'Úprava databázových dat
        Dim drNew As DataRow                                    'Další externí záznam z tabulky

        Dim PocetNeznamychZaznamu As Long = 0

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            ' Scans the destination table, which also holds rows added earlier in this loop. So a
            ' key repeated inside the external table is inserted only once. Cost grows as external
            ' rows times destination rows.
            For j = 0 To dsRecords.Tables(SourceTable).Rows.Count - 1
                ' The key is IDClena, Datum and Misto. A record that differs only in Hodina, Popis
                ' or the settlement fields counts as present and is not copied. And does not
                ' short-circuit, so all three comparisons always run.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("IDClena"), dtInsert.Rows(i).Item("IDClena")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Datum"), dtInsert.Rows(i).Item("Datum")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Misto"), dtInsert.Rows(i).Item("Misto")) Then

                    k = 1
                    Exit For
                End If
            Next


            ' k stays 0 only when no destination row matched the key.
            If k = 0 Then

                ' Only the columns listed below are copied; any other destination column keeps its
                ' default value in the new row.
                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")
                drNew("Osoba") = dtInsert.Rows(i).Item("Osoba")
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")
                drNew("Hodina") = dtInsert.Rows(i).Item("Hodina")
                drNew("Misto") = dtInsert.Rows(i).Item("Misto")
                drNew("Popis") = dtInsert.Rows(i).Item("Popis")

                drNew("SetreniNaMiste") = dtInsert.Rows(i).Item("SetreniNaMiste")
                drNew("DatumProjednani") = dtInsert.Rows(i).Item("DatumProjednani")
                drNew("ReseniPoProjednani") = dtInsert.Rows(i).Item("ReseniPoProjednani")


                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    ' Each new row is written at once, so rows saved before a later failure stay
                    ' in the database. The counter rises only when Update returns without an
                    ' exception.
                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        ' Counts only rows whose Update succeeded. Rows skipped as already present, or whose write
        ' failed, are not included.
        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Přestupky - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ ÚLOVKY==================================
    Private Sub DoplnUlovky()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Úlovky - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long                 'Definice proměnných
        Dim StrConn As String, sourcepath As String, destpath As String 'Pomocné proměnné pro načtení
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection 'Připojení k databázím
        Dim daRecords As OleDbDataAdapter, dsRecords As DataSet 'Data dle zadané tabulky
        Dim daInsert As OleDbDataAdapter, dtInsert As DataTable 'Externí data k nahrání
        Dim cb As OleDbCommandBuilder                       'Úprava databázových dat
        Dim dcColumn As DataColumn                          'Sloupec tabulek
        Dim drNew As DataRow                                'Další externí záznam z tabulky
        Dim PocetNeznamychZaznamu As Long = 0

        StrConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        sourcepath = "Data Source = " & AdresaExternichDat  'Cesta k databázi s externí databázi
        destpath = "Data Source = " & AdresaDatabaze            'Cesta k vnitřní databázi

        cnUK9_exe.ConnectionString = StrConn & sourcepath       'Spojení s externími daty
        cnUK9.ConnectionString = StrConn & destpath             'Spojení s databází

        ' Both sides are filtered to the same year, so only this year's catches are compared and
        ' copied. Letopocet is put into the SQL unquoted, so it must be numeric.
        daRecords = New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & Letopocet, cnUK9)
        dsRecords = New DataSet                                 'Databázová data
        ' The name "Ulovky" must match the one passed to Update below.
        daRecords.Fill(dsRecords, "Ulovky")

        daInsert = New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & Letopocet, cnUK9_exe)
        dtInsert = New DataTable                                'Externí data
        daInsert.Fill(dtInsert)
        ' Gives daRecords its INSERT command; without it every Update below fails inside the Try.
        cb = New OleDbCommandBuilder(daRecords)                 'Úprava databázových dat

        For i = 0 To dtInsert.Rows.Count - 1 'Řádky externích dat

            k = 0
            For j = 0 To dsRecords.Tables.Item("Ulovky").Rows.Count - 1
                ' The key is Kupon, Revir and Podrevir within year Letopocet. Other columns are
                ' not compared.
                If (StejneHodnoty(dsRecords.Tables.Item("Ulovky").Rows(j).Item("Kupon"), _
                       dtInsert.Rows(i).Item("Kupon")) And _
                    StejneHodnoty(dsRecords.Tables.Item("Ulovky").Rows(j).Item("Revir"), _
                       dtInsert.Rows(i).Item("Revir")) And _
                    StejneHodnoty(dsRecords.Tables.Item("Ulovky").Rows(j).Item("Podrevir"), _
                       dtInsert.Rows(i).Item("Podrevir"))) Then

                    k = 1
                    Exit For
                End If
            Next

            'Vystup tabulky "ulovky", která je bud nula, nebo jednička
            If k = 0 Then

                drNew = dsRecords.Tables.Item("Ulovky").NewRow()       'Vytvoření řádku do tabulky Ulovky

                'Projdeme znovu nahrávanou databázi a do čisté tabule přenesem záznamy.
                For Each dcColumn In dtInsert.Columns
                    ' Copies every column of the external table by name; ToString gives the column
                    ' name here. A column missing from the destination makes this throw outside
                    ' the Try, which ends the whole catch import.
                    drNew(dcColumn.ToString()) = dtInsert.Rows(i).Item(dcColumn.ToString())
                Next

                Try
                    dsRecords.Tables.Item("Ulovky").Rows.Add(drNew)

                    daRecords.Update(dsRecords, "Ulovky")         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                    ' Unlike the other imports, a failure here shows a message box, and the loop
                    ' waits until it is closed.
                    MsgBox(ex.ToString)
                End Try

            End If
        Next

        ' The report includes the year, because only catches of year Letopocet were compared and
        ' copied.
        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Úlovky " & Letopocet & " - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ VYZNAMENÁNÍ==============================
    Private Sub DoplnVyznamenani()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Vyznamenání - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "Vyznamenani"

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
                ' The key is IDClena, Vyznamenani and Datum. A record differing only in Duvod
                ' counts as present and is skipped.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("IDClena"), dtInsert.Rows(i).Item("IDClena")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Vyznamenani"), dtInsert.Rows(i).Item("Vyznamenani")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Datum"), dtInsert.Rows(i).Item("Datum")) Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("IDClena") = dtInsert.Rows(i).Item("IDClena")
                drNew("Vyznamenani") = dtInsert.Rows(i).Item("Vyznamenani")
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")
                drNew("Duvod") = dtInsert.Rows(i).Item("Duvod")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Vyznamenání - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ ZÁRYBNĚNÍ===============================
    Private Sub DoplnZarybneni()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Zarybnění - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "Zarybneni"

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
                ' The key is six columns. Rows differing only in Vek, RybaKG or RybaCena count as
                ' present and are skipped.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Rok"), dtInsert.Rows(i).Item("Rok")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Ryba"), dtInsert.Rows(i).Item("Ryba")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Datum"), dtInsert.Rows(i).Item("Datum")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Revir"), dtInsert.Rows(i).Item("Revir")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Podrevir"), dtInsert.Rows(i).Item("Podrevir")) And _
                    StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("RybaKS"), dtInsert.Rows(i).Item("RybaKS")) Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("Rok") = dtInsert.Rows(i).Item("Rok")
                drNew("Revir") = dtInsert.Rows(i).Item("Revir")
                drNew("Podrevir") = dtInsert.Rows(i).Item("Podrevir")
                drNew("Ryba") = dtInsert.Rows(i).Item("Ryba")
                drNew("Vek") = dtInsert.Rows(i).Item("Vek")
                drNew("RybaKG") = dtInsert.Rows(i).Item("RybaKG")
                drNew("RybaKS") = dtInsert.Rows(i).Item("RybaKS")
                drNew("RybaCena") = dtInsert.Rows(i).Item("RybaCena")
                drNew("Datum") = dtInsert.Rows(i).Item("Datum")

                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Zarybnění - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ PŘÍJMENÍ BRIGÁDNÍKŮ=====================
    Private Sub DoplnCiselnikBrigadyKontroloval()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník brigády kontroloval - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "CiselnikKontroloval"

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
                ' Lookup list matched on its single value, so each Kontroloval value is added at
                ' most once.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Kontroloval"), dtInsert.Rows(i).Item("Kontroloval")) Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("Kontroloval") = dtInsert.Rows(i).Item("Kontroloval")


                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník brigády kontroloval - doplneno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub


    '==============================DOPLŇ MÍSTA BRIGÁDNÍKŮ=======================
    Private Sub DoplnCiselnikBrigadyMisto()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník brigády místo práce - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "CiselnikMistoPrace"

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
                ' Lookup list matched on its single value, so each MistoPrace value is added at
                ' most once.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("MistoPrace"), dtInsert.Rows(i).Item("MistoPrace")) Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("MistoPrace") = dtInsert.Rows(i).Item("MistoPrace")


                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník brigády místo práce - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub

    '==============================DOPLŇ POPIS PRÁCE BRIGÁDNÍKŮ==================
    Private Sub DoplnCiselnikBrigadyPrace()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník brigády popis práce - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "CiselnikPrace"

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
                ' Lookup list matched on its single value, so each Prace value is added at most
                ' once.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("Prace"), dtInsert.Rows(i).Item("Prace")) Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("Prace") = dtInsert.Rows(i).Item("Prace")


                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník brigády popis práce - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub


    '==============================DOPLŇ POVOLENKU VYDAL========================
    Private Sub DoplnCiselnikPovolenkuVydal()

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník povolenku vydal - probíhá načítání ..."
        Me.TextBox1.Refresh()

        Dim i As Long, j As Long, k As Long
        Dim StrConn As String, sourcepath As String, destpath As String
        Dim cnUK9_exe As New OleDbConnection, cnUK9 As New OleDbConnection
        Dim SourceTable As String

        SourceTable = "CiselnikPovolenkuvydal"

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
                ' Lookup list matched on its single value, so each PovolenkuVydal value is added
                ' at most once.
                If StejneHodnoty(dsRecords.Tables(SourceTable).Rows(j).Item("PovolenkuVydal"), dtInsert.Rows(i).Item("PovolenkuVydal")) Then

                    k = 1
                    Exit For
                End If
            Next


            If k = 0 Then

                drNew = dsRecords.Tables(SourceTable).NewRow()
                drNew("PovolenkuVydal") = dtInsert.Rows(i).Item("PovolenkuVydal")


                Try
                    dsRecords.Tables(SourceTable).Rows.Add(drNew)

                    daRecords.Update(dsRecords, SourceTable)         'Aktualizace databáze
                    PocetNeznamychZaznamu = PocetNeznamychZaznamu + 1
                Catch ex As Exception
                    drNew.RejectChanges()
                End Try

            End If
        Next

        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & "Číselník povolenku vydal - doplněno " & PocetNeznamychZaznamu & " záznamů"
        Me.TextBox1.Refresh()

    End Sub


End Class
