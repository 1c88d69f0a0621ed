' Copies rows that the database at AdresaDatabaze lacks from the external database at
' AdresaExternichDat, one Jet table at a time, and logs progress in TextBox1. Each Dopln method
' loads the target table into a DataSet and the source table into a standalone DataTable. For
' every source row it then scans all target rows, using StejneHodnoty on that table's identifying
' columns. A source row with no match is copied into a new row and written at once through the
' target adapter, whose INSERT command comes from an OleDbCommandBuilder. The methods keep no
' state between calls apart from the form's fields and TextBox1; DoplnPlatby alone is limited to
' the year Letopocet and reports failures in a message box.
Imports System.Data.OleDb
Imports Spire.Barcode

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds each Skupina value from the external CiselnikMajetekSkupiny that the target lacks,
    ''' copying only the Skupina column, so other columns of the new row keep their defaults. Trace:
    ''' source A, B, A against target B adds A, skips B, and skips the second A because it now
    ''' matches the row added a moment earlier, so the log shows 1.
    ''' </summary>
    Private Sub DoplnCiselnikMajetekSkupiny()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník skupiny majetku - probíhá načítání ..."
        ' Refresh repaints the box now; the import runs on the UI thread, so without it the
        ' loading line would not appear until the method ends.
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        ' Spojeni1 points at the external source and Spojeni2 at the target; neither is opened
        ' here, because Fill and Update open and close a closed connection themselves.
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikMajetekSkupiny"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        ' tabulkaDotaz1 reads the target into novaData1 under the name Tabulka; new rows go into
        ' that same DataTable, so the scan below also sees rows inserted earlier in this run.
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        ' Creating the builder on tabulkaDotaz1 supplies the INSERT command that Update needs for
        ' Added rows; kopie1 is not referenced again, but without it Update would throw for every
        ' new row and nothing would be copied.
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            ' Each source row is compared with every target row, so the work grows with the
            ' product of both row counts; an empty source table skips the outer loop and logs 0.
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                ' A match on Skupina alone marks the source row as already present; two DBNull
                ' values also count as a match.
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("Skupina"), novaTabulka2.Rows(poradi1).Item("Skupina")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                novyRadek.Item("Skupina") = novaTabulka2.Rows(poradi1).Item("Skupina")
                Try
                    ' If Rows.Add itself throws, the row stays Detached and Update is not reached.
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    ' Update writes the pending row to the club's database at once. If it throws,
                    ' the Catch drops the row and it is not counted in PocetImportovano.
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    ' Removing the failed row matters: after a successful Update the adapter
                    ' accepts the changes and sent rows become Unchanged, but a row left in the
                    ' Added state would be resent and fail again on every later Update, blocking
                    ' all following inserts. The Detached test skips Remove when the row never
                    ' entered the table. The exception is swallowed here, so a rejected row shows
                    ' only as a lower count.
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        ' PocetImportovano counts only the rows whose Update succeeded.
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník skupiny majetku - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Same flow as DoplnCiselnikMajetekSkupiny, for the table CiselnikMajetekOsoby, identified and
    ''' copied by the Osoba column only.
    ''' </summary>
    Private Sub DoplnCiselnikMajetekOdpovida()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník odpovídá za majetek - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikMajetekOsoby"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                ' Only the Osoba value decides whether the row exists; a DBNull source value
                ' matches a DBNull target value, so at most one such row is added.
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("Osoba"), novaTabulka2.Rows(poradi1).Item("Osoba")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                novyRadek.Item("Osoba") = novaTabulka2.Rows(poradi1).Item("Osoba")
                Try
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník odpovídá za majetek - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Same single-column flow for CiselnikMajetekMista, identified and copied by Misto.
    ''' </summary>
    Private Sub DoplnCiselnikmajetekUmisteni()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník umístění majetku - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikMajetekMista"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                ' Values are compared as stored, with no trimming or normalising, so "Sklad" and
                ' "Sklad " count as different places and both end up in the target.
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("Misto"), novaTabulka2.Rows(poradi1).Item("Misto")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                novyRadek.Item("Misto") = novaTabulka2.Rows(poradi1).Item("Misto")
                Try
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník umístění majetku - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Copies CiselnikRS rows identified by CisloRS; unlike the catalogs above, it carries six
    ''' columns into each new row.
    ''' </summary>
    Private Sub DoplnCiselnikCleniRS()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník členi RS - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikRS"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                ' Matching uses CisloRS only: a source row whose number already exists is skipped
                ' even when JmenoRS, Pusobnost, PlatiOd, PlatiDo or Poznamka differ, so existing
                ' target rows are never updated.
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("CisloRS"), novaTabulka2.Rows(poradi1).Item("CisloRS")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                ' Values are copied as the raw source objects, DBNull included, so the target
                ' columns must accept those types and nulls; otherwise Update throws and the row
                ' is dropped.
                novyRadek.Item("CisloRS") = novaTabulka2.Rows(poradi1).Item("CisloRS")
                novyRadek.Item("JmenoRS") = novaTabulka2.Rows(poradi1).Item("JmenoRS")
                novyRadek.Item("Pusobnost") = novaTabulka2.Rows(poradi1).Item("Pusobnost")
                novyRadek.Item("PlatiOd") = novaTabulka2.Rows(poradi1).Item("PlatiOd")
                novyRadek.Item("PlatiDo") = novaTabulka2.Rows(poradi1).Item("PlatiDo")
                novyRadek.Item("Poznamka") = novaTabulka2.Rows(poradi1).Item("Poznamka")
                Try
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník členi RS - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Copies CiselnikPlatby rows whose identity is the combination of all four copied columns
    ''' rather than a single key.
    ''' </summary>
    Private Sub DoplnCiselnikPlatby()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník plateb - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikPlatby"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                ' A row counts as present only when TextPopis, Castka, Pohyb and PlatnostRok all
                ' match; And evaluates all four comparisons rather than stopping at the first
                ' False. Example: a source row that differs from a target row only in PlatnostRok,
                ' say by one year, is treated as new and inserted.
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("TextPopis"), novaTabulka2.Rows(poradi1).Item("TextPopis")) And
                    StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("Castka"), novaTabulka2.Rows(poradi1).Item("Castka")) And
                    StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("Pohyb"), novaTabulka2.Rows(poradi1).Item("Pohyb")) And
                    StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("PlatnostRok"), novaTabulka2.Rows(poradi1).Item("PlatnostRok")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                novyRadek.Item("TextPopis") = novaTabulka2.Rows(poradi1).Item("TextPopis")
                novyRadek.Item("Castka") = novaTabulka2.Rows(poradi1).Item("Castka")
                novyRadek.Item("Pohyb") = novaTabulka2.Rows(poradi1).Item("Pohyb")
                novyRadek.Item("PlatnostRok") = novaTabulka2.Rows(poradi1).Item("PlatnostRok")
                Try
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník plateb - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Same single-column flow for CiselnikSkupinyClenu, identified and copied by SkupinaClenu.
    ''' </summary>
    Private Sub DoplnCiselnikCleniSkupiny()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník skupiny členů - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikSkupinyClenu"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("SkupinaClenu"), novaTabulka2.Rows(poradi1).Item("SkupinaClenu")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                novyRadek.Item("SkupinaClenu") = novaTabulka2.Rows(poradi1).Item("SkupinaClenu")
                Try
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník skupiny členů - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Same single-column flow for CiselnikUrady, identified and copied by Urad.
    ''' </summary>
    Private Sub DoplnCiselnikUrady()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník úřady - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2, Tabulka As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        Tabulka = "CiselnikUrady"
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz1.Fill(novaData1, Tabulka)
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM " & Tabulka, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz2.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz1)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables(Tabulka).Rows.Count - 1
                If StejneHodnoty(novaData1.Tables(Tabulka).Rows(poradi2).Item("Urad"), novaTabulka2.Rows(poradi1).Item("Urad")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables(Tabulka).NewRow
                novyRadek.Item("Urad") = novaTabulka2.Rows(poradi1).Item("Urad")
                Try
                    novaData1.Tables(Tabulka).Rows.Add(novyRadek)
                    tabulkaDotaz1.Update(novaData1, Tabulka)
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables(Tabulka).Rows.Remove(novyRadek)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Číselník úrady - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Copies payment rows of the year Letopocet only. Unlike the catalog methods, it names its
    ''' adapters the other way round, sets Rok from Letopocet instead of copying it, and shows each
    ''' failed insert in a message box.
    ''' </summary>
    Private Sub DoplnPlatby()
        TextBox1.Text = TextBox1.Text & vbNewLine & "Platby - probíhá načítání ..."
        TextBox1.Refresh()
        Dim poradi1, poradi2, kontrola As Long
        Dim RetezecDoData, DataSource1, DataSource2 As String
        Dim Spojeni1, Spojeni2 As New OleDbConnection
        RetezecDoData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource1 = "Data Source = " & AdresaExternichDat
        DataSource2 = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecDoData + DataSource1
        Spojeni2.ConnectionString = RetezecDoData + DataSource2
        ' Here tabulkaDotaz2 is the target adapter on Spojeni2, and it is the one the command
        ' builder and Update use; tabulkaDotaz1 reads the source. Swapping them would write into
        ' the external file.
        Dim tabulkaDotaz2 As New OleDbDataAdapter("SELECT * FROM Platby WHERE Rok = " & Letopocet, Spojeni2)
        Dim novaData1 As New DataSet
        tabulkaDotaz2.Fill(novaData1, "Platby")
        ' Both queries filter on Rok = Letopocet, so duplicates are looked for only within that
        ' year, and rows of other years are neither read nor copied.
        Dim tabulkaDotaz1 As New OleDbDataAdapter("SELECT * FROM Platby WHERE Rok = " & Letopocet, Spojeni1)
        Dim novaTabulka2 As New DataTable
        tabulkaDotaz1.Fill(novaTabulka2)
        Dim kopie1 As New OleDbCommandBuilder(tabulkaDotaz2)
        Dim novyRadek As DataRow
        Dim PocetImportovano As Long = 0
        For poradi1 = 0 To novaTabulka2.Rows.Count - 1
            kontrola = 0
            For poradi2 = 0 To novaData1.Tables("Platby").Rows.Count - 1
                ' Identity is TextPopis, IDClena, Datum and CastkaPrijem together; CastkaVydej,
                ' PlatilPrevzal, Hotovost, Doklad and Pokladni are not compared. Example: two rows
                ' equal in those four fields but differing in CastkaVydej count as the same
                ' payment, so the source one is skipped.
                If StejneHodnoty(novaData1.Tables("Platby").Rows(poradi2).Item("TextPopis"), novaTabulka2.Rows(poradi1).Item("TextPopis")) And StejneHodnoty(novaData1.Tables("Platby").Rows(poradi2).Item("IDClena"), novaTabulka2.Rows(poradi1).Item("IDClena")) And StejneHodnoty(novaData1.Tables("Platby").Rows(poradi2).Item("Datum"), novaTabulka2.Rows(poradi1).Item("Datum")) And StejneHodnoty(novaData1.Tables("Platby").Rows(poradi2).Item("CastkaPrijem"), novaTabulka2.Rows(poradi1).Item("CastkaPrijem")) Then kontrola = 1 : Exit For
            Next
            If kontrola = 0 Then
                novyRadek = novaData1.Tables("Platby").NewRow
                novyRadek.Item("IDClena") = novaTabulka2.Rows(poradi1).Item("IDClena")
                ' Rok is assigned from Letopocet rather than copied; it equals the source value
                ' anyway, because the source query filtered on it.
                novyRadek.Item("Rok") = Letopocet
                novyRadek.Item("TextPopis") = novaTabulka2.Rows(poradi1).Item("TextPopis")
                novyRadek.Item("CastkaPrijem") = novaTabulka2.Rows(poradi1).Item("CastkaPrijem")
                novyRadek.Item("CastkaVydej") = novaTabulka2.Rows(poradi1).Item("CastkaVydej")
                novyRadek.Item("Datum") = novaTabulka2.Rows(poradi1).Item("Datum")
                novyRadek.Item("PlatilPrevzal") = novaTabulka2.Rows(poradi1).Item("PlatilPrevzal")
                novyRadek.Item("Hotovost") = novaTabulka2.Rows(poradi1).Item("Hotovost")
                novyRadek.Item("Doklad") = novaTabulka2.Rows(poradi1).Item("Doklad")
                novyRadek.Item("Pokladni") = novaTabulka2.Rows(poradi1).Item("Pokladni")
                Try
                    novaData1.Tables("Platby").Rows.Add(novyRadek)
                    tabulkaDotaz2.Update(novaData1, "Platby")
                    PocetImportovano += 1
                Catch ex As Exception
                    If novyRadek.RowState <> DataRowState.Detached Then novaData1.Tables("Platby").Rows.Remove(novyRadek)
                    ' The full exception text is shown and the loop continues with the next source
                    ' row, so one rejected payment does not stop the rest.
                    MsgBox(ex.ToString)
                End Try
            End If
        Next
        TextBox1.Text = TextBox1.Text & vbNewLine & "Platby - doplněno " & PocetImportovano & " záznamů"
        TextBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Compares two column values for the duplicate checks. DBNull on either side yields True only
    ''' when both are DBNull, so DBNull never equals a real value. Otherwise the late-bound =
    ''' operator compares the values and CBool turns its Object result into a Boolean. Examples:
    ''' DBNull against DBNull gives True, DBNull against 5 gives False, and 5 against 5 gives True.
    ''' </summary>
    Private Function StejneHodnoty(ByVal a As Object, ByVal b As Object) As Boolean
        If IsDBNull(a) OrElse IsDBNull(b) Then Return IsDBNull(a) AndAlso IsDBNull(b)
        Return CBool(a = b)
    End Function
End Class
