' Copies a fixed list of tables from a source Access database chosen by the user into a target
' Access database whose path is derived from the executable's location, showing progress in a text
' box and logging rows that fail. The source menu handler stores both paths and shows the source
' path in a label; the conversion handler refuses to start while that label is empty. For each
' table the conversion loads the target table through an adapter with a command builder and loads
' the source table into a plain DataTable. It then inserts source rows one at a time, but only
' when the target table, or the target's rows for one year, is still empty. Single-row settings
' tables are instead overwritten in place, and per-year source tables such as Brigady2014 to
' Brigady2020 are merged into one target table with a Rok column. Each failed row is rolled back
' in memory, counted, and written to ChybyPrevodu.log through ZapisChyby.
Imports System.Data.OleDb
''' <summary>
''' The form keeps the two database paths and the log writer as fields, so the source-selection
''' handler and the conversion handler can pass state between them. Once a conversion starts, it
''' disables the source and conversion menu items and never re-enables them, so a second run in the
''' same session is impossible.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' AdresaZdroje is the source .mdb path picked in the dialog, or an empty string after a
    ''' cancelled dialog. AdresaCile is the target path computed from the executable path. In the
    ''' shown code, only the source-selection handler assigns these fields, and the conversion
    ''' handler reads them when it builds its connection strings.
    ''' </summary>
    Private AdresaZdroje, AdresaCile As String
    ''' <summary>
    ''' Writer for ChybyPrevodu.log. It stays Nothing until the conversion opens it and is closed as
    ''' the last step of the conversion. ZapisChyby swallows the exception that writing through
    ''' Nothing would raise.
    ''' </summary>
    Private SouborKZapisu As System.IO.StreamWriter
    ''' <summary>
    ''' End stops the whole process immediately, without the normal form closing sequence. The
    ''' conversion disables this item when it starts and enables it again only as one of its final
    ''' statements.
    ''' </summary>
    Private Sub KonecToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonecToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Stores the chosen source path and fixes the target path. The conversion uses both values, so
    ''' this handler must run with a confirmed dialog before a conversion can start.
    ''' </summary>
    Private Sub NajdiZdrojToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NajdiZdrojToolStripMenuItem.Click
        Try
            ' Clearing FileName means a path picked earlier is not preselected when the dialog
            ' opens again.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Připojení databáze Data15.mdb"
            ' Only .mdb files are listed, but nothing checks which tables the chosen file
            ' contains. Missing tables first surface when the conversion tries to read them.
            OpenFileDialog1.Filter = "(*.mdb)|*.mdb"
            ' Confirming the dialog stores the full file path. Cancelling stores an empty string,
            ' which reaches the label below and makes the conversion refuse to start.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                'Cesta k databazi
                AdresaZdroje = OpenFileDialog1.FileName
            Else
                AdresaZdroje = ""
            End If
        Catch ex As Exception
            ' If the dialog itself throws, AdresaZdroje keeps whatever value it held before, and
            ' the label below shows that older value.
            MsgBox("Nepodařilo se připojit zdrojovou databázi!" & Chr(13) & ex.ToString)
        End Try
        ' The conversion checks this label, not the field, so the label is kept equal to
        ' AdresaZdroje after every attempt, including a cancelled one.
        LabelAdresaZdroje.Text = AdresaZdroje
        'Nastavení adresy databáze
        AdresaCile = "F:\Data17.mdb"
        ' Mid keeps the executable path minus its last 16 characters and appends Data17.mdb. The
        ' result is the executable's own folder only when the file name, including .exe, is
        ' exactly 16 characters long. For example, C:\Tools\ABCDEFGHIJKL.exe loses
        ' ABCDEFGHIJKL.exe and becomes C:\Tools\Data17.mdb. This value replaces the fixed drive
        ' path assigned on the line above.
        AdresaCile = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 16) & "Data17.mdb"
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Marking every key press as handled keeps typed characters out of the progress box, so it
        ' shows only the text the conversion appends.
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Writes one line to the error log. Any exception is swallowed, including the one raised when
    ''' the writer is not open yet, so a logging problem never interrupts a conversion.
    ''' </summary>
    Private Sub ZapisChyby(ByVal Veta As String)
        Try
            SouborKZapisu.WriteLine(Veta)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs the whole conversion synchronously on the UI thread, section by section in a fixed
    ''' order. Each section loads one target table and the matching source table, copies rows when
    ''' the target part is empty, reports counts in TextBox1 and logs failures. All sections share
    ''' the variables declared below. Each section creates a new adapter, dataset and source table
    ''' and resets OK and ERR before use, so values never carry over between sections.
    ''' </summary>
    Private Sub PřeveďDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PřeveďDataToolStripMenuItem.Click
        ' Loop year for the per-year sections. When a For Rok = 2014 To 2020 loop ends, Rok holds
        ' 2021, and later statements that append Rok see that value.
        Dim Rok As Integer
        ' CestaK1 holds the provider part shared by both connection strings. CestaK2 adds the
        ' target path and CestaK3 adds the source path.
        Dim CestaK1, CestaK2, CestaK3, RetezecSQL As String
        ' Adoconn1 is the target database and Adoconn2 is the source. Neither is opened
        ' explicitly. Fill and Update open a closed connection themselves and close it again when
        ' they finish.
        Dim Adoconn1, Adoconn2 As OleDbConnection
        ' Adoadap and adoset always hold the current target table, while Adoadap2 and dtab hold
        ' the current source table. Every section assigns all four again.
        Dim Adoadap As OleDbDataAdapter
        Dim adoset As DataSet
        Dim Adoadap2 As OleDbDataAdapter
        Dim dtab As DataTable
        Dim drow As DataRow
        ' PocetL indexes source rows. OK counts rows written and ERR counts rows that failed, for
        ' the current section or year only.
        Dim PocetL, OK, ERR As Long

        ' Only the source-selection handler writes this label, so an empty label means no file was
        ' chosen or the dialog was cancelled. Returning here happens before the log file or the
        ' menus are touched.
        If LabelAdresaZdroje.Text = "" Then
            MsgBox("Není vybrána zdrojová databáze (Ryby15.mdb)!")
            Exit Sub
        End If
        'založí soubor pro zápis vadných/chybných záznamů
        Try
            ' The log name is relative, so it is resolved against the current working directory,
            ' not necessarily the executable folder. If no log exists yet, the error from Kill is
            ' ignored.
            Kill("ChybyPrevodu.log")
        Catch ex As Exception
        End Try
        ' The writer opens in append mode. After a successful delete this creates a fresh file; if
        ' the delete failed, new lines follow the old ones.
        SouborKZapisu = My.Computer.FileSystem.OpenTextFileWriter("ChybyPrevodu.log", True)

        'Začátek převodu
        NajdiZdrojToolStripMenuItem.Enabled = False
        ' Source selection and conversion stay disabled after the run, because the end of this
        ' handler re-enables only the exit item.
        PřeveďDataToolStripMenuItem.Enabled = False
        ' The exit item stays disabled until every section has finished; it is enabled again only
        ' just before the log is closed.
        KonecToolStripMenuItem.Enabled = False
        Adoconn1 = New OleDbConnection
        Adoconn2 = New OleDbConnection
        ' Both connection strings use the Jet 4.0 OLE DB provider, so both files must be Jet .mdb
        ' databases.
        CestaK1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaK2 = "Data Source = " & AdresaCile
        CestaK3 = "Data Source = " & AdresaZdroje
        Adoconn1.ConnectionString = CestaK1 & CestaK2
        ' With a source of D:\data.mdb, this string is PROVIDER=Microsoft.Jet.OLEDB.4.0;Data
        ' Source = D:\data.mdb. The target string is built the same way from AdresaCile.
        Adoconn2.ConnectionString = CestaK1 & CestaK3
        'prevod brigad
        For Rok = 2014 To 2020
            ' Brigade records are handled one year at a time, from 2014 to 2020. The target keeps
            ' all years in one Brigady table with a Rok column, while the source has one table per
            ' year.
            TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů brigád za rok " & Rok & "... Vyčkejte!" & Chr(13) & Chr(10)
            ' The handler never returns to the message loop while it works, so Refresh is what
            ' repaints the box. Moving the caret to the end and scrolling to it keeps the newest
            ' line visible, and the second Refresh paints the scrolled position.
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
            ' Only this year's target rows are loaded, so the emptiness check below applies per
            ' year. With Rok = 2016 the query is SELECT * FROM Brigady WHERE Rok=2016, and rows
            ' already stored for 2015 do not block 2016.
            RetezecSQL = "SELECT * FROM Brigady WHERE Rok=" & Rok
            Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
            adoset = New DataSet
            ' The name given to Fill is the DataTable name that the later Tables(...) and Update
            ' calls look up, so all of them must use the same string.
            Adoadap.Fill(adoset, "Brigady")
            Dim adocmd As OleDbCommandBuilder
            ' The command builder attaches itself to Adoadap and generates its INSERT command from
            ' the SELECT. Each Update below then uses that command for the added row.
            adocmd = New OleDbCommandBuilder(Adoadap)
            ' Appending the year selects the source year table; for example, 2016 reads
            ' Brigady2016.
            Adoadap2 = New OleDbDataAdapter("SELECT * FROM Brigady" & Rok, Adoconn2)
            dtab = New DataTable
            Try
                ' This is the first read from the source in a run, so a failure here is reported
                ' as a database that cannot be opened, possibly an encrypted one. End then stops
                ' the program. For years after 2014, the rows already inserted for earlier years
                ' stay in the target.
                Adoadap2.Fill(dtab)
            Catch ex As Exception
                MsgBox("Nepodařilo se otevřít databázi!" & Chr(13) & Chr(10) & "Možná se pokoušíte připojit zašifrovanou databázi!")
                End
            End Try
            OK = 0
            ERR = 0
            ' Rows are copied only into an empty year. If the target already has any row for this
            ' year, the year is skipped and reported as 0 converted, 0 errors. Running again
            ' against a partly filled target therefore fills only the years that are still
            ' missing.
            If adoset.Tables("Brigady").Rows.Count = 0 Then
                ' Each source row gets its own new target row and its own Update. A bad row
                ' therefore does not undo the rows written before it.
                For PocetL = 0 To dtab.Rows.Count - 1
                    drow = adoset.Tables("Brigady").NewRow
                    Try
                        ' CLng, CSng and CDate throw on DBNull or on a value they cannot convert.
                        ' Such a row goes to the error branch instead of being stored with a null
                        ' or a guessed value.
                        drow.Item("IDClena") = CLng(dtab.Rows(PocetL).Item("IDClena"))
                        ' Rok comes from the loop, not from the source row, because the source
                        ' table carries its year only in its name.
                        drow.Item("Rok") = Rok
                        drow.Item("Hodiny") = CSng(dtab.Rows(PocetL).Item("Hodiny"))
                        drow.Item("Datum") = CDate(dtab.Rows(PocetL).Item("Datum"))
                        ' FormaPlneni, Misto, Prace and Kontroloval are copied without conversion,
                        ' so DBNull passes through unchanged and the target column's own rules
                        ' decide whether it is accepted.
                        drow.Item("FormaPlneni") = dtab.Rows(PocetL).Item("FormaPlneni")
                        drow.Item("Misto") = dtab.Rows(PocetL).Item("Misto")
                        drow.Item("Prace") = dtab.Rows(PocetL).Item("Prace")
                        drow.Item("Kontroloval") = dtab.Rows(PocetL).Item("Kontroloval")
                        adoset.Tables("Brigady").Rows.Add(drow)
                        ' Update sends the INSERT for the added row and accepts it on success. At
                        ' most one row is pending when the next Update runs.
                        Adoadap.Update(adoset, "Brigady")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        ' RejectChanges removes the row that failed to insert, which is still in
                        ' the Added state, so the next Update does not send it again. If the
                        ' failure came before Rows.Add, the new row was never attached and is
                        ' simply dropped.
                        adoset.Tables("Brigady").RejectChanges()
                        ' The log line names the year table and the source ID, for example
                        ' Brigady2016: ID zaznamu: 42. The source ID is used only here and is
                        ' never written into the target.
                        ZapisChyby("Brigady" & Rok & ": ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                    End Try
                Next
            End If
            ' When the year was empty in the target, OK plus ERR equals the number of source rows
            ' for that year. When the year was skipped, both are 0.
            TextBox1.Text = TextBox1.Text & "Převod záznamů brigád za rok " & Rok & " dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
        Next
        'prevod Ciselnik kontrolujiciho
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku kontrolujících osob ... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' From here on, lookup tables have the same name in both databases and are copied whole
        ' rather than per year.
        RetezecSQL = "SELECT * FROM CiselnikKontroloval"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikKontroloval")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikKontroloval", Adoconn2)
        dtab = New DataTable
        ' Unlike the first source read, this Fill has no handler of its own. If the source lacks
        ' the table, the exception leaves this method.
        Adoadap2.Fill(dtab)
        Dim adocmd1 As OleDbCommandBuilder
        ' The command builder here and in each later section is created after Fill. It generates
        ' its INSERT or UPDATE command only when Update first needs it, so this order is enough.
        adocmd1 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        ' The whole lookup table is copied only if the target table has no rows at all. One
        ' existing row is enough to skip the section.
        If adoset.Tables("CiselnikKontroloval").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikKontroloval").NewRow
                Try
                    ' Only the Kontroloval text is transferred. Every other target column,
                    ' including the key, is left unset in the new row.
                    drow.Item("Kontroloval") = dtab.Rows(PocetL).Item("Kontroloval")
                    adoset.Tables("CiselnikKontroloval").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikKontroloval")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikKontroloval").RejectChanges()
                    ' Lookup sections log without a year, for example CiselnikKontroloval: ID
                    ' zaznamu: 7.
                    ZapisChyby("CiselnikKontroloval: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku kontrolujících osob dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod ciselnik mist
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku umístění majetku ... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of asset locations, copied by the same empty-target rule as the other
        ' lookup tables.
        RetezecSQL = "SELECT * FROM CiselnikMajetekMista"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikMajetekMista")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikMajetekMista", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd2 As OleDbCommandBuilder
        adocmd2 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikMajetekMista").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikMajetekMista").NewRow
                Try
                    ' A single column, Misto, is copied per row. A value the target column rejects
                    ' fails only that row, which is then logged under CiselnikMajetekMista.
                    drow.Item("Misto") = dtab.Rows(PocetL).Item("Misto")
                    adoset.Tables("CiselnikMajetekMista").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikMajetekMista")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikMajetekMista").RejectChanges()
                    ZapisChyby("CiselnikMajetekMista: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        ' The counters here report only CiselnikMajetekMista, because OK and ERR were reset just
        ' before its loop.
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku umístění majektu dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod ciselnik osoby
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku osob odpovídajích za majetek ... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of persons responsible for assets, read whole from both databases.
        RetezecSQL = "SELECT * FROM CiselnikMajetekOsoby"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikMajetekOsoby")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikMajetekOsoby", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd3 As OleDbCommandBuilder
        adocmd3 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikMajetekOsoby").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikMajetekOsoby").NewRow
                Try
                    ' Only Osoba is copied. Duplicate names in the source are inserted as separate
                    ' rows unless the target database refuses them, in which case they are counted
                    ' as errors.
                    drow.Item("Osoba") = dtab.Rows(PocetL).Item("Osoba")
                    adoset.Tables("CiselnikMajetekOsoby").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikMajetekOsoby")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikMajetekOsoby").RejectChanges()
                    ZapisChyby("CiselnikMajetekOsoby: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku osob odpovídajících za majetek dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod ciselnik skupin majektu
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku skupiny majetku ... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of asset groups, handled by the same read, check and insert steps.
        RetezecSQL = "SELECT * FROM CiselnikMajetekSkupiny"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikMajetekSkupiny")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikMajetekSkupiny", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd4 As OleDbCommandBuilder
        adocmd4 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikMajetekSkupiny").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikMajetekSkupiny").NewRow
                Try
                    ' Skupina is the only column copied; a failed insert is logged as
                    ' CiselnikMajetekSkupiny with the source ID.
                    drow.Item("Skupina") = dtab.Rows(PocetL).Item("Skupina")
                    adoset.Tables("CiselnikMajetekSkupiny").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikMajetekSkupiny")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikMajetekSkupiny").RejectChanges()
                    ZapisChyby("CiselnikMajetekSkupiny: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku skupiny majetku dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod ciselnik mista prace
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku míst práce (brigád)... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of work places for brigades.
        RetezecSQL = "SELECT * FROM CiselnikMistoPrace"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikMistoPrace")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikMistoPrace", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd5 As OleDbCommandBuilder
        adocmd5 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikMistoPrace").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikMistoPrace").NewRow
                Try
                    ' MistoPrace is copied as stored in the source, including DBNull.
                    drow.Item("MistoPrace") = dtab.Rows(PocetL).Item("MistoPrace")
                    adoset.Tables("CiselnikMistoPrace").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikMistoPrace")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikMistoPrace").RejectChanges()
                    ZapisChyby("CiselnikMistoPrace: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))

                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku místo práce (brigád) dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'sekce Ciselnik plateb
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku plateb... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Payment lookup table. Unlike the single-column lookups, it carries four data columns.
        RetezecSQL = "SELECT * FROM CiselnikPlatby"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikPlatby")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikPlatby", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd6 As OleDbCommandBuilder
        adocmd6 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikPlatby").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikPlatby").NewRow
                Try
                    ' TextPopis, Castka, Pohyb and PlatnostRok are copied without conversion. A
                    ' value that does not fit its target column makes Update throw, so the whole
                    ' row is rejected and logged rather than stored partly.
                    drow.Item("TextPopis") = dtab.Rows(PocetL).Item("TextPopis")
                    drow.Item("Castka") = dtab.Rows(PocetL).Item("Castka")
                    drow.Item("Pohyb") = dtab.Rows(PocetL).Item("Pohyb")
                    drow.Item("PlatnostRok") = dtab.Rows(PocetL).Item("PlatnostRok")
                    adoset.Tables("CiselnikPlatby").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikPlatby")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikPlatby").RejectChanges()
                    ZapisChyby("CiselnikPlatby: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku plateb dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'ciselnik vydaju povolenek
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku výdejců povolenek... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of permit issuers; its values are later also stored in each target
        ' Povolenky row's PovolenkuVydal column.
        RetezecSQL = "SELECT * FROM CiselnikPovolenkuVydal"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikPovolenkuVydal")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikPovolenkuVydal", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd7 As OleDbCommandBuilder
        adocmd7 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikPovolenkuVydal").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikPovolenkuVydal").NewRow
                Try
                    ' Only PovolenkuVydal is copied.
                    drow.Item("PovolenkuVydal") = dtab.Rows(PocetL).Item("PovolenkuVydal")
                    adoset.Tables("CiselnikPovolenkuVydal").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikPovolenkuVydal")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikPovolenkuVydal").RejectChanges()
                    ZapisChyby("CiselnikPovolenkuVydal: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku výdejců povolenek dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod ciselnik prace
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku prací (brigády)... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of brigade work types.
        RetezecSQL = "SELECT * FROM CiselnikPrace"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikPrace")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikPrace", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd8 As OleDbCommandBuilder
        adocmd8 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikPrace").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikPrace").NewRow
                Try
                    ' Prace is the single copied column; the source ID appears only in the log on
                    ' failure.
                    drow.Item("Prace") = dtab.Rows(PocetL).Item("Prace")
                    adoset.Tables("CiselnikPrace").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikPrace")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikPrace").RejectChanges()
                    ZapisChyby("CiselnikPrace: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku prací (brigády) dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'ciselnik rybarskou strazi
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku rybářské stráže... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of fishing guards, with six data columns instead of one.
        RetezecSQL = "SELECT * FROM CiselnikRS"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikRS")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikRS", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd9 As OleDbCommandBuilder
        adocmd9 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikRS").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikRS").NewRow
                Try
                    ' CisloRS, JmenoRS, Pusobnost, PlatiOd, PlatiDo and Poznamka are copied as raw
                    ' values. Unlike the per-year KontrolyRS section, CisloRS is not converted
                    ' here.
                    drow.Item("CisloRS") = dtab.Rows(PocetL).Item("CisloRS")
                    drow.Item("JmenoRS") = dtab.Rows(PocetL).Item("JmenoRS")
                    drow.Item("Pusobnost") = dtab.Rows(PocetL).Item("Pusobnost")
                    drow.Item("PlatiOd") = dtab.Rows(PocetL).Item("PlatiOd")
                    drow.Item("PlatiDo") = dtab.Rows(PocetL).Item("PlatiDo")
                    drow.Item("Poznamka") = dtab.Rows(PocetL).Item("Poznamka")
                    adoset.Tables("CiselnikRS").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikRS")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikRS").RejectChanges()
                    ZapisChyby("CiselnikRS: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku rybářské stráže dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod cisenik skupiny clenu
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku skupin členů... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of member groups.
        RetezecSQL = "SELECT * FROM CiselnikSkupinyClenu"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikSkupinyClenu")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikSkupinyClenu", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd10 As OleDbCommandBuilder
        adocmd10 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikSkupinyClenu").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikSkupinyClenu").NewRow
                Try
                    ' SkupinaClenu is copied as it stands.
                    drow.Item("SkupinaClenu") = dtab.Rows(PocetL).Item("SkupinaClenu")
                    adoset.Tables("CiselnikSkupinyClenu").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikSkupinyClenu")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikSkupinyClenu").RejectChanges()
                    ZapisChyby("CiselnikSkupinyClenu: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))

                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku skupin členů dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod cisenik uradu
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů číselníku úřadů (výdej RL)... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Lookup table of offices.
        RetezecSQL = "SELECT * FROM CiselnikUrady"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "CiselnikUrady")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM CiselnikUrady", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd11 As OleDbCommandBuilder
        adocmd11 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("CiselnikUrady").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("CiselnikUrady").NewRow
                Try
                    ' Urad is the only copied column; failures are logged under CiselnikUrady.
                    drow.Item("Urad") = dtab.Rows(PocetL).Item("Urad")
                    adoset.Tables("CiselnikUrady").Rows.Add(drow)
                    Adoadap.Update(adoset, "CiselnikUrady")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("CiselnikUrady").RejectChanges()
                    ZapisChyby("CiselnikUrady: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))

                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů číselníku úřadů (výdej RL) dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'sekce Cleni
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů karet členů... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Member cards. The source has per-year columns only up to 2020, while the target also has
        ' 2021 to 2025; those extra columns are filled with fixed starting values below.
        RetezecSQL = "SELECT * FROM Cleni"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Cleni")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Cleni", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd12 As OleDbCommandBuilder
        adocmd12 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        ' Members are copied only into an empty target table, so a target that already holds even
        ' one member keeps all its own cards.
        If adoset.Tables("Cleni").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Cleni").NewRow
                Try
                    ' Columns are matched by name, and the source ID is not among them, so the
                    ' source key is not carried into the target row.
                    drow.Item("Legitimace") = dtab.Rows(PocetL).Item("Legitimace")
                    drow.Item("TitulPred") = dtab.Rows(PocetL).Item("TitulPred")
                    drow.Item("TitulZa") = dtab.Rows(PocetL).Item("TitulZa")
                    drow.Item("Jmeno") = dtab.Rows(PocetL).Item("Jmeno")
                    drow.Item("Prijmeni") = dtab.Rows(PocetL).Item("Prijmeni")
                    ' The target column is addressed as Datumnarozeni and the source column as
                    ' DatumNarozeni. A DataTable lookup by name falls back to a case-insensitive
                    ' match, so both spellings resolve.
                    drow.Item("Datumnarozeni") = dtab.Rows(PocetL).Item("DatumNarozeni")
                    drow.Item("Skupina2014") = dtab.Rows(PocetL).Item("Skupina2014")
                    drow.Item("Skupina2015") = dtab.Rows(PocetL).Item("Skupina2015")
                    drow.Item("Skupina2016") = dtab.Rows(PocetL).Item("Skupina2016")
                    drow.Item("Skupina2017") = dtab.Rows(PocetL).Item("Skupina2017")
                    drow.Item("Skupina2018") = dtab.Rows(PocetL).Item("Skupina2018")
                    drow.Item("Skupina2019") = dtab.Rows(PocetL).Item("Skupina2019")
                    drow.Item("Skupina2020") = dtab.Rows(PocetL).Item("Skupina2020")
                    ' Group columns for 2021 to 2025 start as --- for every member, the same
                    ' placeholder later used for the membership state columns.
                    drow.Item("Skupina2021") = "---"
                    drow.Item("Skupina2022") = "---"
                    drow.Item("Skupina2023") = "---"
                    drow.Item("Skupina2024") = "---"
                    drow.Item("Skupina2025") = "---"
                    drow.Item("VekovaSkupina2014") = dtab.Rows(PocetL).Item("VekovaSkupina2014")
                    drow.Item("VekovaSkupina2015") = dtab.Rows(PocetL).Item("VekovaSkupina2015")
                    drow.Item("VekovaSkupina2016") = dtab.Rows(PocetL).Item("VekovaSkupina2016")
                    drow.Item("VekovaSkupina2017") = dtab.Rows(PocetL).Item("VekovaSkupina2017")
                    drow.Item("VekovaSkupina2018") = dtab.Rows(PocetL).Item("VekovaSkupina2018")
                    drow.Item("VekovaSkupina2019") = dtab.Rows(PocetL).Item("VekovaSkupina2019")
                    drow.Item("VekovaSkupina2020") = dtab.Rows(PocetL).Item("VekovaSkupina2020")
                    ' The age group for 2021 to 2025 is set to Dospělí for every member, whatever
                    ' the member's earlier age groups were.
                    drow.Item("VekovaSkupina2021") = "Dospělí"
                    drow.Item("VekovaSkupina2022") = "Dospělí"
                    drow.Item("VekovaSkupina2023") = "Dospělí"
                    drow.Item("VekovaSkupina2024") = "Dospělí"
                    drow.Item("VekovaSkupina2025") = "Dospělí"
                    drow.Item("StavClenstvi2014") = dtab.Rows(PocetL).Item("StavClenstvi2014")
                    drow.Item("StavClenstvi2015") = dtab.Rows(PocetL).Item("StavClenstvi2015")
                    drow.Item("StavClenstvi2016") = dtab.Rows(PocetL).Item("StavClenstvi2016")
                    drow.Item("StavClenstvi2017") = dtab.Rows(PocetL).Item("StavClenstvi2017")
                    drow.Item("StavClenstvi2018") = dtab.Rows(PocetL).Item("StavClenstvi2018")
                    drow.Item("StavClenstvi2019") = dtab.Rows(PocetL).Item("StavClenstvi2019")
                    drow.Item("StavClenstvi2020") = dtab.Rows(PocetL).Item("StavClenstvi2020")
                    ' Membership state for 2021 to 2025 starts as --- for every member.
                    drow.Item("StavClenstvi2021") = "---"
                    drow.Item("StavClenstvi2022") = "---"
                    drow.Item("StavClenstvi2023") = "---"
                    drow.Item("StavClenstvi2024") = "---"
                    drow.Item("StavClenstvi2025") = "---"
                    drow.Item("ClenOdRoku") = dtab.Rows(PocetL).Item("ClenOdRoku")
                    ' BrigadniVyuziti is a single, year-independent value copied from the source,
                    ' unlike the per-year restriction columns that follow.
                    drow.Item("BrigadniVyuziti") = dtab.Rows(PocetL).Item("BrigadniVyuziti")
                    drow.Item("BrigadniOmezeni2014") = dtab.Rows(PocetL).Item("BrigadniOmezeni2014")
                    drow.Item("BrigadniOmezeni2015") = dtab.Rows(PocetL).Item("BrigadniOmezeni2015")
                    drow.Item("BrigadniOmezeni2016") = dtab.Rows(PocetL).Item("BrigadniOmezeni2016")
                    drow.Item("BrigadniOmezeni2017") = dtab.Rows(PocetL).Item("BrigadniOmezeni2017")
                    drow.Item("BrigadniOmezeni2018") = dtab.Rows(PocetL).Item("BrigadniOmezeni2018")
                    drow.Item("BrigadniOmezeni2019") = dtab.Rows(PocetL).Item("BrigadniOmezeni2019")
                    drow.Item("BrigadniOmezeni2020") = dtab.Rows(PocetL).Item("BrigadniOmezeni2020")
                    ' The brigade restriction for 2021 to 2025 starts as Žádné for every member.
                    drow.Item("BrigadniOmezeni2021") = "Žádné"
                    drow.Item("BrigadniOmezeni2022") = "Žádné"
                    drow.Item("BrigadniOmezeni2023") = "Žádné"
                    drow.Item("BrigadniOmezeni2024") = "Žádné"
                    drow.Item("BrigadniOmezeni2025") = "Žádné"
                    ' Contact and address columns are copied unchanged, including empty or DBNull
                    ' values.
                    drow.Item("Email") = dtab.Rows(PocetL).Item("Email")
                    drow.Item("Telefon") = dtab.Rows(PocetL).Item("Telefon")
                    drow.Item("Ulice") = dtab.Rows(PocetL).Item("Ulice")
                    drow.Item("CP") = dtab.Rows(PocetL).Item("CP")
                    drow.Item("Mesto") = dtab.Rows(PocetL).Item("Mesto")
                    drow.Item("PSC") = dtab.Rows(PocetL).Item("PSC")
                    drow.Item("PlatceBrigad") = dtab.Rows(PocetL).Item("PlatceBrigad")
                    drow.Item("Zena") = dtab.Rows(PocetL).Item("Zena")
                    drow.Item("Znacka") = dtab.Rows(PocetL).Item("Znacka")
                    drow.Item("ListekVydal") = dtab.Rows(PocetL).Item("ListekVydal")
                    drow.Item("ListekPlatnost") = dtab.Rows(PocetL).Item("ListekPlatnost")
                    drow.Item("ListekCislo") = dtab.Rows(PocetL).Item("ListekCislo")
                    drow.Item("Znamka2014") = dtab.Rows(PocetL).Item("Znamka2014")
                    drow.Item("Znamka2015") = dtab.Rows(PocetL).Item("Znamka2015")
                    drow.Item("Znamka2016") = dtab.Rows(PocetL).Item("Znamka2016")
                    drow.Item("Znamka2017") = dtab.Rows(PocetL).Item("Znamka2017")
                    drow.Item("Znamka2018") = dtab.Rows(PocetL).Item("Znamka2018")
                    drow.Item("Znamka2019") = dtab.Rows(PocetL).Item("Znamka2019")
                    drow.Item("Znamka2020") = dtab.Rows(PocetL).Item("Znamka2020")
                    ' Stamp columns for 2021 to 2025 start as False.
                    drow.Item("Znamka2021") = False
                    drow.Item("Znamka2022") = False
                    drow.Item("Znamka2023") = False
                    drow.Item("Znamka2024") = False
                    drow.Item("Znamka2025") = False
                    drow.Item("Upozorneni") = dtab.Rows(PocetL).Item("Upozorneni")
                    drow.Item("GDPR") = dtab.Rows(PocetL).Item("GDPR")
                    drow.Item("GDPRPlus") = dtab.Rows(PocetL).Item("GDPRPlus")
                    ' Every Cas column gets the conversion time, not a time taken from the source.
                    ' Now is evaluated again on each line, so stamps within one row can differ
                    ' slightly.
                    drow.Item("CasTitulPred") = Now
                    drow.Item("CasTitulZa") = Now
                    drow.Item("CasJmeno") = Now
                    drow.Item("CasPrijmeni") = Now
                    drow.Item("CasDatumnarozeni") = Now
                    drow.Item("CasSkupina2014") = Now
                    drow.Item("CasSkupina2015") = Now
                    drow.Item("CasSkupina2016") = Now
                    drow.Item("CasSkupina2017") = Now
                    drow.Item("CasSkupina2018") = Now
                    drow.Item("CasSkupina2019") = Now
                    drow.Item("CasSkupina2020") = Now
                    drow.Item("CasSkupina2021") = Now
                    drow.Item("CasSkupina2022") = Now
                    drow.Item("CasSkupina2023") = Now
                    drow.Item("CasSkupina2024") = Now
                    drow.Item("CasSkupina2025") = Now
                    drow.Item("CasVekovaSkupina2014") = Now
                    drow.Item("CasVekovaSkupina2015") = Now
                    drow.Item("CasVekovaSkupina2016") = Now
                    drow.Item("CasVekovaSkupina2017") = Now
                    drow.Item("CasVekovaSkupina2018") = Now
                    drow.Item("CasVekovaSkupina2019") = Now
                    drow.Item("CasVekovaSkupina2020") = Now
                    drow.Item("CasVekovaSkupina2021") = Now
                    drow.Item("CasVekovaSkupina2022") = Now
                    drow.Item("CasVekovaSkupina2023") = Now
                    drow.Item("CasVekovaSkupina2024") = Now
                    drow.Item("CasVekovaSkupina2025") = Now
                    drow.Item("CasStavClenstvi2014") = Now
                    drow.Item("CasStavClenstvi2015") = Now
                    drow.Item("CasStavClenstvi2016") = Now
                    drow.Item("CasStavClenstvi2017") = Now
                    drow.Item("CasStavClenstvi2018") = Now
                    drow.Item("CasStavClenstvi2019") = Now
                    drow.Item("CasStavClenstvi2020") = Now
                    drow.Item("CasStavClenstvi2021") = Now
                    drow.Item("CasStavClenstvi2022") = Now
                    drow.Item("CasStavClenstvi2023") = Now
                    drow.Item("CasStavClenstvi2024") = Now
                    drow.Item("CasStavClenstvi2025") = Now
                    drow.Item("CasClenOdRoku") = Now
                    drow.Item("CasBrigadniVyuziti") = Now
                    drow.Item("CasBrigadniOmezeni2014") = Now
                    drow.Item("CasBrigadniOmezeni2015") = Now
                    drow.Item("CasBrigadniOmezeni2016") = Now
                    drow.Item("CasBrigadniOmezeni2017") = Now
                    drow.Item("CasBrigadniOmezeni2018") = Now
                    drow.Item("CasBrigadniOmezeni2019") = Now
                    drow.Item("CasBrigadniOmezeni2020") = Now
                    drow.Item("CasBrigadniOmezeni2021") = Now
                    drow.Item("CasBrigadniOmezeni2022") = Now
                    drow.Item("CasBrigadniOmezeni2023") = Now
                    drow.Item("CasBrigadniOmezeni2024") = Now
                    drow.Item("CasBrigadniOmezeni2025") = Now
                    drow.Item("CasEmail") = Now
                    drow.Item("CasTelefon") = Now
                    drow.Item("CasUlice") = Now
                    drow.Item("CasCP") = Now
                    drow.Item("CasMesto") = Now
                    drow.Item("CasPSC") = Now
                    drow.Item("CasPlatceBrigad") = Now
                    drow.Item("CasZena") = Now
                    drow.Item("CasZnacka") = Now
                    drow.Item("CasListekVydal") = Now
                    drow.Item("CasListekPlatnost") = Now
                    drow.Item("CasListekCislo") = Now
                    drow.Item("CasZnamka2014") = Now
                    drow.Item("CasZnamka2015") = Now
                    drow.Item("CasZnamka2016") = Now
                    drow.Item("CasZnamka2017") = Now
                    drow.Item("CasZnamka2018") = Now
                    drow.Item("CasZnamka2019") = Now
                    drow.Item("CasZnamka2020") = Now
                    drow.Item("CasZnamka2021") = Now
                    drow.Item("CasZnamka2022") = Now
                    drow.Item("CasZnamka2023") = Now
                    drow.Item("CasZnamka2024") = Now
                    drow.Item("CasZnamka2025") = Now
                    drow.Item("CasUpozorneni") = Now
                    drow.Item("CasGDPR") = Now
                    drow.Item("CasGDPRPlus") = Now
                    ' The row is attached only after every column has been set. A missing column
                    ' or a rejected value on any line above leaves the row detached, and nothing
                    ' is inserted for that member.
                    adoset.Tables("Cleni").Rows.Add(drow)
                    Adoadap.Update(adoset, "Cleni")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Cleni").RejectChanges()
                    ' The member's source ID is logged so a failed card can be found in the source
                    ' database.
                    ZapisChyby("Cleni: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů karet členů dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'karna opatreni
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů kárných opatření... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Disciplinary measures, copied whole when the target table is empty.
        RetezecSQL = "SELECT * FROM KarnaOpatreni"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "KarnaOpatreni")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM KarnaOpatreni", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd13 As OleDbCommandBuilder
        adocmd13 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("KarnaOpatreni").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("KarnaOpatreni").NewRow
                Try
                    ' IDClena is copied as stored, without the CLng conversion used for brigades,
                    ' so a DBNull here is passed on to the target instead of failing the row
                    ' early.
                    drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                    drow.Item("Organ") = dtab.Rows(PocetL).Item("Organ")
                    drow.Item("Opatreni") = dtab.Rows(PocetL).Item("Opatreni")
                    drow.Item("Odklad") = dtab.Rows(PocetL).Item("Odklad")
                    drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                    drow.Item("Duvod") = dtab.Rows(PocetL).Item("Duvod")
                    drow.Item("PlatiDo") = dtab.Rows(PocetL).Item("PlatiDo")
                    adoset.Tables("KarnaOpatreni").Rows.Add(drow)
                    Adoadap.Update(adoset, "KarnaOpatreni")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("KarnaOpatreni").RejectChanges()
                    ZapisChyby("KarnaOpatreni: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        ' The report covers only KarnaOpatreni.
        TextBox1.Text = TextBox1.Text & "Převod záznamů kárných opatření dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod rybarske strazi
        For Rok = 2014 To 2020
            TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů kontrol rybářskou stráží za rok " & Rok & "... Vyčkejte!" & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
            ' Guard inspections use the same per-year scheme as brigades: the target KontrolyRS is
            ' filtered by Rok, and the source tables are KontrolyRS2014 to KontrolyRS2020.
            RetezecSQL = "SELECT * FROM KontrolyRS WHERE Rok=" & Rok
            Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
            adoset = New DataSet
            Adoadap.Fill(adoset, "KontrolyRS")
            Dim adocmd14 As OleDbCommandBuilder
            adocmd14 = New OleDbCommandBuilder(Adoadap)
            ' For Rok = 2018 this reads KontrolyRS2018. A missing year table raises an exception
            ' here, because this Fill has no handler.
            Adoadap2 = New OleDbDataAdapter("SELECT * FROM KontrolyRS" & Rok, Adoconn2)
            dtab = New DataTable
            Adoadap2.Fill(dtab)
            OK = 0
            ERR = 0
            ' Each year is copied only if the target has no KontrolyRS rows for that year.
            If adoset.Tables("KontrolyRS").Rows.Count = 0 Then
                For PocetL = 0 To dtab.Rows.Count - 1
                    drow = adoset.Tables("KontrolyRS").NewRow
                    Try
                        ' IDClena must convert to Long, CisloRS to Single and Datum to Date. A
                        ' DBNull or an unconvertible value in any of them sends the row to the
                        ' error branch. Revir is copied unconverted.
                        drow.Item("IDClena") = CLng(dtab.Rows(PocetL).Item("IDClena"))
                        drow.Item("Rok") = Rok
                        drow.Item("CisloRS") = CSng(dtab.Rows(PocetL).Item("CisloRS"))
                        drow.Item("Datum") = CDate(dtab.Rows(PocetL).Item("Datum"))
                        drow.Item("Revir") = dtab.Rows(PocetL).Item("Revir")
                        adoset.Tables("KontrolyRS").Rows.Add(drow)
                        Adoadap.Update(adoset, "KontrolyRS")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        adoset.Tables("KontrolyRS").RejectChanges()
                        ' The log name includes the year, for example KontrolyRS2018: ID zaznamu:
                        ' 15.
                        ZapisChyby("KontrolyRS" & Rok & ": ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                    End Try
                Next
            End If
            TextBox1.Text = TextBox1.Text & "Převod záznamů kontrol rybářskou stráží za rok " & Rok & " dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
        Next
        'sekce majetek
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů majetku... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Asset records, copied whole into an empty target table.
        RetezecSQL = "SELECT * FROM Majetek"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Majetek")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Majetek", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd15 As OleDbCommandBuilder
        adocmd15 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("Majetek").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Majetek").NewRow
                Try
                    drow.Item("Nazev") = dtab.Rows(PocetL).Item("Nazev")
                    drow.Item("InventarniCislo") = dtab.Rows(PocetL).Item("InventarniCislo")
                    drow.Item("Skupina") = dtab.Rows(PocetL).Item("Skupina")
                    drow.Item("DatumPorizeni") = dtab.Rows(PocetL).Item("DatumPorizeni")
                    drow.Item("Kusu") = dtab.Rows(PocetL).Item("Kusu")
                    ' The source column is read as MernáJednotka, with an accent, while the target
                    ' column is MernaJednotka. Each name has to match the table it is read from or
                    ' written to.
                    drow.Item("MernaJednotka") = dtab.Rows(PocetL).Item("MernáJednotka")
                    drow.Item("CenaZaJednotku") = dtab.Rows(PocetL).Item("CenaZaJednotku")
                    drow.Item("Misto") = dtab.Rows(PocetL).Item("Misto")
                    drow.Item("Osoba") = dtab.Rows(PocetL).Item("Osoba")
                    adoset.Tables("Majetek").Rows.Add(drow)
                    Adoadap.Update(adoset, "Majetek")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Majetek").RejectChanges()
                    ZapisChyby("Majetek: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů majetku dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'mimoradne ulovky
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů mimořádných úlovků... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Exceptional catches, copied whole into an empty target table.
        RetezecSQL = "SELECT * FROM MimoradneUlovky"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "MimoradneUlovky")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM MimoradneUlovky", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd16 As OleDbCommandBuilder
        adocmd16 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("MimoradneUlovky").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("MimoradneUlovky").NewRow
                Try
                    ' Only IDClena has its own fallback. If assigning the source value throws, 0
                    ' is stored instead and the row still counts as converted. A failure in any
                    ' later column still rejects the whole row.
                    Try
                        drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                    Catch ex As Exception
                        drow.Item("IDClena") = 0
                    End Try
                    drow.Item("Ryba") = dtab.Rows(PocetL).Item("Ryba")
                    drow.Item("Hmotnost") = dtab.Rows(PocetL).Item("Hmotnost")
                    drow.Item("Delka") = dtab.Rows(PocetL).Item("Delka")
                    drow.Item("Lovec") = dtab.Rows(PocetL).Item("Lovec")
                    drow.Item("Revir") = dtab.Rows(PocetL).Item("Revir")
                    drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                    adoset.Tables("MimoradneUlovky").Rows.Add(drow)
                    Adoadap.Update(adoset, "MimoradneUlovky")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("MimoradneUlovky").RejectChanges()
                    ZapisChyby("MimoradneUlovky: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů mimořádných úlovků dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod tabulky s nastavenim
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu nastavení parametrů programu... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' The target query names its columns, so the generated UPDATE covers only the listed
        ' columns, and other target columns are neither read nor changed. The command builder can
        ' generate an UPDATE only when the query returns a primary key or unique column.
        RetezecSQL = "SELECT ID, Zadne2014, Zadne2015, Zadne2016, Zadne2017, Zadne2018, Zadne2019, Zadne2020, Invalida2014, " _
                    & "Invalida2015, Invalida2016, Invalida2017, Invalida2018, Invalida2019, Invalida2020, ZTP2014, ZTP2015, " _
                    & "ZTP2016, ZTP2017, ZTP2018, ZTP2019, ZTP2020, Duchodce2014, Duchodce2015, Duchodce2016, Duchodce2017, " _
                    & "Duchodce2018, Duchodce2019, Duchodce2020, Sponzor2014, Sponzor2015, Sponzor2016, Sponzor2017, " _
                    & "Sponzor2018, Sponzor2019, Sponzor2020, Funkcionar2014, Funkcionar2015, Funkcionar2016, Funkcionar2017, " _
                    & "Funkcionar2018, Funkcionar2019, Funkcionar2020, Dite2014, Dite2015, Dite2016, Dite2017, Dite2018, " _
                    & "Dite2019, Dite2020, Zena2014, Zena2015, Zena2016, Zena2017, Zena2018, Zena2019, Zena2020, Dorost2014, " _
                    & "Dorost2015, Dorost2016, Dorost2017, Dorost2018, Dorost2019, Dorost2020, Osvobozen2014, Osvobozen2015, " _
                    & "Osvobozen2016, Osvobozen2017, Osvobozen2018, Osvobozen2019, Osvobozen2020, DruhPovolenky, Parametr1, " _
                    & "Parametr2, Parametr3, Parametr4, Parametr5 From Nastaveni"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Nastaveni")
        ' The source is read with SELECT *, so any listed column missing from the source fails on
        ' its own assignment below.
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Nastaveni", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)

        Dim adocmd17 As OleDbCommandBuilder
        adocmd17 = New OleDbCommandBuilder(Adoadap)
        ' Settings are not inserted. The first source row is copied onto the first existing target
        ' row, and both rows must exist: with an empty table on either side, Rows(0) throws and
        ' the method stops. Further source rows are ignored.
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2014") = dtab.Rows(0).Item("Zadne2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2015") = dtab.Rows(0).Item("Zadne2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2016") = dtab.Rows(0).Item("Zadne2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2017") = dtab.Rows(0).Item("Zadne2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2018") = dtab.Rows(0).Item("Zadne2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2019") = dtab.Rows(0).Item("Zadne2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Zadne2020") = dtab.Rows(0).Item("Zadne2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2014") = dtab.Rows(0).Item("Invalida2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2015") = dtab.Rows(0).Item("Invalida2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2016") = dtab.Rows(0).Item("Invalida2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2017") = dtab.Rows(0).Item("Invalida2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2018") = dtab.Rows(0).Item("Invalida2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2019") = dtab.Rows(0).Item("Invalida2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Invalida2020") = dtab.Rows(0).Item("Invalida2020")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2014") = dtab.Rows(0).Item("ZTP2014")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2015") = dtab.Rows(0).Item("ZTP2015")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2016") = dtab.Rows(0).Item("ZTP2016")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2017") = dtab.Rows(0).Item("ZTP2017")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2018") = dtab.Rows(0).Item("ZTP2018")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2019") = dtab.Rows(0).Item("ZTP2019")
        adoset.Tables("Nastaveni").Rows(0).Item("ZTP2020") = dtab.Rows(0).Item("ZTP2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2014") = dtab.Rows(0).Item("Duchodce2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2015") = dtab.Rows(0).Item("Duchodce2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2016") = dtab.Rows(0).Item("Duchodce2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2017") = dtab.Rows(0).Item("Duchodce2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2018") = dtab.Rows(0).Item("Duchodce2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2019") = dtab.Rows(0).Item("Duchodce2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Duchodce2020") = dtab.Rows(0).Item("Duchodce2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2014") = dtab.Rows(0).Item("Sponzor2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2015") = dtab.Rows(0).Item("Sponzor2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2016") = dtab.Rows(0).Item("Sponzor2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2017") = dtab.Rows(0).Item("Sponzor2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2018") = dtab.Rows(0).Item("Sponzor2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2019") = dtab.Rows(0).Item("Sponzor2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Sponzor2020") = dtab.Rows(0).Item("Sponzor2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2014") = dtab.Rows(0).Item("Funkcionar2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2015") = dtab.Rows(0).Item("Funkcionar2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2016") = dtab.Rows(0).Item("Funkcionar2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2017") = dtab.Rows(0).Item("Funkcionar2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2018") = dtab.Rows(0).Item("Funkcionar2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2019") = dtab.Rows(0).Item("Funkcionar2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Funkcionar2020") = dtab.Rows(0).Item("Funkcionar2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2014") = dtab.Rows(0).Item("Dite2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2015") = dtab.Rows(0).Item("Dite2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2016") = dtab.Rows(0).Item("Dite2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2017") = dtab.Rows(0).Item("Dite2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2018") = dtab.Rows(0).Item("Dite2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2019") = dtab.Rows(0).Item("Dite2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Dite2020") = dtab.Rows(0).Item("Dite2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2014") = dtab.Rows(0).Item("Zena2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2015") = dtab.Rows(0).Item("Zena2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2016") = dtab.Rows(0).Item("Zena2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2017") = dtab.Rows(0).Item("Zena2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2018") = dtab.Rows(0).Item("Zena2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2019") = dtab.Rows(0).Item("Zena2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Zena2020") = dtab.Rows(0).Item("Zena2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2014") = dtab.Rows(0).Item("Dorost2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2015") = dtab.Rows(0).Item("Dorost2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2016") = dtab.Rows(0).Item("Dorost2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2017") = dtab.Rows(0).Item("Dorost2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2018") = dtab.Rows(0).Item("Dorost2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2019") = dtab.Rows(0).Item("Dorost2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Dorost2020") = dtab.Rows(0).Item("Dorost2020")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2014") = dtab.Rows(0).Item("Osvobozen2014")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2015") = dtab.Rows(0).Item("Osvobozen2015")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2016") = dtab.Rows(0).Item("Osvobozen2016")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2017") = dtab.Rows(0).Item("Osvobozen2017")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2018") = dtab.Rows(0).Item("Osvobozen2018")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2019") = dtab.Rows(0).Item("Osvobozen2019")
        adoset.Tables("Nastaveni").Rows(0).Item("Osvobozen2020") = dtab.Rows(0).Item("Osvobozen2020")
        ' DruhPovolenky and Parametr1 to Parametr5 are copied unchanged, like the per-year flags
        ' above.
        adoset.Tables("Nastaveni").Rows(0).Item("DruhPovolenky") = dtab.Rows(0).Item("DruhPovolenky")
        adoset.Tables("Nastaveni").Rows(0).Item("Parametr1") = dtab.Rows(0).Item("Parametr1")
        adoset.Tables("Nastaveni").Rows(0).Item("Parametr2") = dtab.Rows(0).Item("Parametr2")
        adoset.Tables("Nastaveni").Rows(0).Item("Parametr3") = dtab.Rows(0).Item("Parametr3")
        adoset.Tables("Nastaveni").Rows(0).Item("Parametr4") = dtab.Rows(0).Item("Parametr4")
        adoset.Tables("Nastaveni").Rows(0).Item("Parametr5") = dtab.Rows(0).Item("Parametr5")
        ' Here OK and ERR can be at most 1, because a single row is saved with a single Update.
        OK = 0
        ERR = 0
        Try
            ' One UPDATE carries every changed column of the row, so either all settings are saved
            ' or none. On failure the error is only counted and logged, because the dataset is
            ' replaced in the next section.
            Adoadap.Update(adoset, "Nastaveni")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ZapisChyby("Nastaveni: " & "ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamů parametru programu dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' prevod plateb
        For Rok = 2014 To 2020
            ' Payments use the per-year scheme: the target Platby is filtered by Rok, and the
            ' sources are Platby2014 to Platby2020.
            TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů plateb za rok " & Rok & "... Vyčkejte!" & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
            RetezecSQL = "SELECT * FROM Platby WHERE Rok=" & Rok
            Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
            adoset = New DataSet
            Adoadap.Fill(adoset, "Platby")
            Dim adocmd18 As OleDbCommandBuilder
            adocmd18 = New OleDbCommandBuilder(Adoadap)
            ' For Rok = 2020 this reads Platby2020.
            Adoadap2 = New OleDbDataAdapter("SELECT * FROM Platby" & Rok, Adoconn2)
            dtab = New DataTable
            Adoadap2.Fill(dtab)
            OK = 0
            ERR = 0
            ' Only years that have no payment rows in the target are copied.
            If adoset.Tables("Platby").Rows.Count = 0 Then
                For PocetL = 0 To dtab.Rows.Count - 1
                    drow = adoset.Tables("Platby").NewRow
                    Try
                        ' Apart from Pokladni below, the payment columns are copied unconverted,
                        ' and Rok comes from the loop.
                        drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                        drow.Item("Rok") = Rok
                        drow.Item("TextPopis") = dtab.Rows(PocetL).Item("TextPopis")
                        drow.Item("CastkaPrijem") = dtab.Rows(PocetL).Item("CastkaPrijem")
                        drow.Item("CastkaVydej") = dtab.Rows(PocetL).Item("CastkaVydej")
                        drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                        drow.Item("PlatilPrevzal") = dtab.Rows(PocetL).Item("PlatilPrevzal")
                        drow.Item("Hotovost") = dtab.Rows(PocetL).Item("Hotovost")
                        drow.Item("Doklad") = dtab.Rows(PocetL).Item("Doklad")
                        ' ToString turns DBNull into an empty string, so a null Pokladni becomes
                        ' ---, while a value such as 12 has length 2 and is kept as 12.
                        If Len(dtab.Rows(PocetL).Item("Pokladni").ToString) > 0 Then
                            drow.Item("Pokladni") = dtab.Rows(PocetL).Item("Pokladni")
                        Else
                            drow.Item("Pokladni") = "---"
                        End If
                        adoset.Tables("Platby").Rows.Add(drow)
                        Adoadap.Update(adoset, "Platby")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        adoset.Tables("Platby").RejectChanges()
                        ' Logged with the year table name, for example Platby2019: ID zaznamu:
                        ' 301.
                        ZapisChyby("Platby" & Rok & ": ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                    End Try
                Next
            End If
            TextBox1.Text = TextBox1.Text & "Převod záznamů plateb za rok " & Rok & " dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
        Next
        'posta
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů pošty... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Mail records, copied whole when the target has none.
        RetezecSQL = "SELECT * FROM Posta"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Posta")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Posta", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd19 As OleDbCommandBuilder
        adocmd19 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("Posta").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Posta").NewRow
                Try
                    ' All mail columns, including the dates and the Dorucena and Odeslana values,
                    ' are copied as raw values with no conversion, so the target column types
                    ' decide whether a row is accepted.
                    drow.Item("CJNase") = dtab.Rows(PocetL).Item("CJNase")
                    drow.Item("CJVase") = dtab.Rows(PocetL).Item("CJVase")
                    drow.Item("Adresa1") = dtab.Rows(PocetL).Item("Adresa1")
                    drow.Item("Adresa2") = dtab.Rows(PocetL).Item("Adresa2")
                    drow.Item("Adresa3") = dtab.Rows(PocetL).Item("Adresa3")
                    drow.Item("Adresa4") = dtab.Rows(PocetL).Item("Adresa4")
                    drow.Item("PSC") = dtab.Rows(PocetL).Item("PSC")
                    drow.Item("Osoba") = dtab.Rows(PocetL).Item("Osoba")
                    drow.Item("Obsah") = dtab.Rows(PocetL).Item("Obsah")
                    drow.Item("Predano") = dtab.Rows(PocetL).Item("Predano")
                    drow.Item("TerminVyrizeni") = dtab.Rows(PocetL).Item("TerminVyrizeni")
                    drow.Item("ArchivCislo") = dtab.Rows(PocetL).Item("ArchivCislo")
                    drow.Item("RokSkartace") = dtab.Rows(PocetL).Item("RokSkartace")
                    drow.Item("Dorucena") = dtab.Rows(PocetL).Item("Dorucena")
                    drow.Item("Odeslana") = dtab.Rows(PocetL).Item("Odeslana")
                    drow.Item("ZpusobDoruceni") = dtab.Rows(PocetL).Item("ZpusobDoruceni")
                    drow.Item("Doruceno") = dtab.Rows(PocetL).Item("Doruceno")
                    drow.Item("Vyrizeno") = dtab.Rows(PocetL).Item("Vyrizeno")
                    drow.Item("Postovne") = dtab.Rows(PocetL).Item("Postovne")
                    adoset.Tables("Posta").Rows.Add(drow)
                    Adoadap.Update(adoset, "Posta")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Posta").RejectChanges()
                    ZapisChyby("Posta: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů pošty dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod vydanych povolenek
        For Rok = 2014 To 2020
            TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů vydaných povolenek za rok " & Rok & "... Vyčkejte!" & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
            ' Issued permits use the per-year scheme: the target Povolenky is filtered by Rok, and
            ' the sources are Povolenky2014 to Povolenky2020.
            RetezecSQL = "SELECT * FROM Povolenky WHERE Rok=" & Rok
            Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
            adoset = New DataSet
            Adoadap.Fill(adoset, "Povolenky")
            Dim adocmd20 As OleDbCommandBuilder
            adocmd20 = New OleDbCommandBuilder(Adoadap)
            Adoadap2 = New OleDbDataAdapter("SELECT * FROM Povolenky" & Rok, Adoconn2)
            dtab = New DataTable
            Adoadap2.Fill(dtab)
            OK = 0
            ERR = 0
            ' An existing permit row for a year makes that whole year skip.
            If adoset.Tables("Povolenky").Rows.Count = 0 Then
                For PocetL = 0 To dtab.Rows.Count - 1
                    drow = adoset.Tables("Povolenky").NewRow
                    Try
                        ' Holder details such as Drzitel, Adresa and DatumNarozeni are copied from
                        ' the permit row itself rather than looked up from the member card, so
                        ' they keep the values recorded in the source.
                        drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                        drow.Item("Rok") = Rok
                        drow.Item("Drzitel") = dtab.Rows(PocetL).Item("Drzitel")
                        drow.Item("Kupon") = dtab.Rows(PocetL).Item("Kupon")
                        drow.Item("Legitimace") = dtab.Rows(PocetL).Item("Legitimace")
                        drow.Item("Adresa") = dtab.Rows(PocetL).Item("Adresa")
                        drow.Item("DatumNarozeni") = dtab.Rows(PocetL).Item("DatumNarozeni")
                        drow.Item("Vraceno") = dtab.Rows(PocetL).Item("Vraceno")
                        drow.Item("ListekCislo") = dtab.Rows(PocetL).Item("ListekCislo")
                        drow.Item("ListekVydal") = dtab.Rows(PocetL).Item("ListekVydal")
                        drow.Item("ListekPlatnost") = dtab.Rows(PocetL).Item("ListekPlatnost")
                        drow.Item("PovolenkuVydal") = dtab.Rows(PocetL).Item("PovolenkuVydal")
                        drow.Item("ZMO") = dtab.Rows(PocetL).Item("ZMO")
                        drow.Item("PlatnostOd") = dtab.Rows(PocetL).Item("PlatnostOd")
                        drow.Item("PlatnostDo") = dtab.Rows(PocetL).Item("PlatnostDo")
                        drow.Item("DatumVydani") = dtab.Rows(PocetL).Item("DatumVydani")
                        drow.Item("Host") = dtab.Rows(PocetL).Item("Host")
                        adoset.Tables("Povolenky").Rows.Add(drow)
                        Adoadap.Update(adoset, "Povolenky")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        adoset.Tables("Povolenky").RejectChanges()
                        ' For Rok = 2014 a failure is logged as Povolenky2014: ID zaznamu:
                        ' followed by the source ID.
                        ZapisChyby("Povolenky" & Rok & ": ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                    End Try
                Next
            End If
            TextBox1.Text = TextBox1.Text & "Převod záznamů vydaných povolenek za rok " & Rok & " dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
        Next
        'poznamky
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů poznámek... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Notes attached to members, copied whole into an empty target.
        RetezecSQL = "SELECT * FROM Poznamky"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Poznamky")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Poznamky", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd21 As OleDbCommandBuilder
        adocmd21 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("Poznamky").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Poznamky").NewRow
                Try
                    ' IDClena, Datum and Poznamka are the only transferred columns.
                    drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                    drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                    drow.Item("Poznamka") = dtab.Rows(PocetL).Item("Poznamka")
                    adoset.Tables("Poznamky").Rows.Add(drow)
                    Adoadap.Update(adoset, "Poznamky")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Poznamky").RejectChanges()
                    ZapisChyby("Poznamky: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů poznámek dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prestupky
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů přestupků... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Offences, copied whole into an empty target.
        RetezecSQL = "SELECT * FROM Prestupky"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Prestupky")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Prestupky", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd22 As OleDbCommandBuilder
        adocmd22 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("Prestupky").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Prestupky").NewRow
                Try
                    drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                    drow.Item("Osoba") = dtab.Rows(PocetL).Item("Osoba")
                    drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                    drow.Item("Hodina") = dtab.Rows(PocetL).Item("Hodina")
                    ' The source column is read as Místo, with an accent, and stored in the target
                    ' column Misto.
                    drow.Item("Misto") = dtab.Rows(PocetL).Item("Místo")
                    drow.Item("Popis") = dtab.Rows(PocetL).Item("Popis")
                    drow.Item("SetreniNaMiste") = dtab.Rows(PocetL).Item("SetreniNaMiste")
                    drow.Item("DatumProjednani") = dtab.Rows(PocetL).Item("DatumProjednani")
                    ' The source column is read as ReseneiPoProjednani and stored in the target
                    ' column ReseniPoProjednani. Both spellings have to match their own databases.
                    drow.Item("ReseniPoProjednani") = dtab.Rows(PocetL).Item("ReseneiPoProjednani")
                    adoset.Tables("Prestupky").Rows.Add(drow)
                    Adoadap.Update(adoset, "Prestupky")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Prestupky").RejectChanges()
                    ZapisChyby("Prestupky: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))

                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů přestupků dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod tabulky Nastaveni tisku nalepky legitnimace ČRS
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu nastavení tisku nálepky legitimace ČRS... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' This and the following Tisk sections copy single-row print settings onto the existing
        ' target row instead of inserting rows.
        RetezecSQL = "SELECT * From TiskNalepkyLegitimaceCRS"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "TiskNalepkyLegitimaceCRS")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM TiskNalepkyLegitimaceCRS", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd23 As OleDbCommandBuilder
        adocmd23 = New OleDbCommandBuilder(Adoadap)
        ' Only PosunX and PosunY are copied. Both tables must already contain a row, or Rows(0)
        ' throws.
        adoset.Tables("TiskNalepkyLegitimaceCRS").Rows(0).Item("PosunX") = dtab.Rows(0).Item("PosunX")
        adoset.Tables("TiskNalepkyLegitimaceCRS").Rows(0).Item("PosunY") = dtab.Rows(0).Item("PosunY")
        OK = 0
        ERR = 0
        Try
            Adoadap.Update(adoset, "TiskNalepkyLegitimaceCRS")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ' The single settings row is logged as TiskNalepkyLegitimaceCRS: ID zaznamu: followed
            ' by the source row's ID.
            ZapisChyby("TiskNalepkyLegitimaceCRS: " & "ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamu nastavení tisku nálepky legitimace ČRS dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)

        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod tabulky Nastaveni tisku povolenky CRS
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu nastavení tisku povolenky ČRS... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Print settings for one permit layout, copied onto the single target row.
        RetezecSQL = "SELECT * From TiskPovolenkyCRS"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "TiskPovolenkyCRS")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM TiskPovolenkyCRS", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd24 As OleDbCommandBuilder
        adocmd24 = New OleDbCommandBuilder(Adoadap)
        ' Each field is stored as an X and a Y pair, and each value is copied from the same-named
        ' source column onto the first target row.
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("PlatnostOdX") = dtab.Rows(0).Item("PlatnostOdX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("PlatnostOdY") = dtab.Rows(0).Item("PlatnostOdY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("PlatnostDoX") = dtab.Rows(0).Item("PlatnostDoX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("PlatnostDoY") = dtab.Rows(0).Item("PlatnostDoY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("DrzitelX") = dtab.Rows(0).Item("DrzitelX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("DrzitelY") = dtab.Rows(0).Item("DrzitelY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("DatumNarozeniX") = dtab.Rows(0).Item("DatumNarozeniX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("DatumNarozeniY") = dtab.Rows(0).Item("DatumNarozeniY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("AdresaX") = dtab.Rows(0).Item("AdresaX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("AdresaY") = dtab.Rows(0).Item("AdresaY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("ClenMOX") = dtab.Rows(0).Item("ClenMOX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("ClenMOY") = dtab.Rows(0).Item("ClenMOY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("VydalX") = dtab.Rows(0).Item("VydalX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("VydalY") = dtab.Rows(0).Item("VydalY")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("VydalDneX") = dtab.Rows(0).Item("VydalDneX")
        adoset.Tables("TiskPovolenkyCRS").Rows(0).Item("VydalDneY") = dtab.Rows(0).Item("VydalDneY")
        OK = 0
        ERR = 0
        Try
            ' Failure here leaves the target row unchanged, because the UPDATE carries all copied
            ' pairs together.
            Adoadap.Update(adoset, "TiskPovolenkyCRS")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ZapisChyby("TiskPovolenkyCRS: " & "ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamu nastavení tisku povolenky ČRS dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)

        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'prevod tabulky Nastaveni tisku povolenky MRS
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu nastavení tisku povolenky MRS... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Print settings for another permit layout, with Adresa split into Adresa1 and Adresa2
        ' pairs and an extra Listek pair.
        RetezecSQL = "SELECT * From TiskPovolenkyMRS"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "TiskPovolenkyMRS")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM TiskPovolenkyMRS", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd25 As OleDbCommandBuilder
        adocmd25 = New OleDbCommandBuilder(Adoadap)
        ' As in the other Tisk sections, any column missing from the source stops the method,
        ' because these assignments have no handler.
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("CisloPovolenkyX") = dtab.Rows(0).Item("CisloPovolenkyX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("CisloPovolenkyY") = dtab.Rows(0).Item("CisloPovolenkyY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("PlatnostOdX") = dtab.Rows(0).Item("PlatnostOdX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("PlatnostOdY") = dtab.Rows(0).Item("PlatnostOdY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("PlatnostDoX") = dtab.Rows(0).Item("PlatnostDoX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("PlatnostDoY") = dtab.Rows(0).Item("PlatnostDoY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("DrzitelX") = dtab.Rows(0).Item("DrzitelX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("DrzitelY") = dtab.Rows(0).Item("DrzitelY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("Adresa1X") = dtab.Rows(0).Item("Adresa1X")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("Adresa1Y") = dtab.Rows(0).Item("Adresa1Y")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("Adresa2X") = dtab.Rows(0).Item("Adresa2X")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("Adresa2Y") = dtab.Rows(0).Item("Adresa2Y")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("ClenMOX") = dtab.Rows(0).Item("ClenMOX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("ClenMOY") = dtab.Rows(0).Item("ClenMOY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("ListekX") = dtab.Rows(0).Item("ListekX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("ListekY") = dtab.Rows(0).Item("ListekY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("VydalX") = dtab.Rows(0).Item("VydalX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("VydalY") = dtab.Rows(0).Item("VydalY")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("VydalDneX") = dtab.Rows(0).Item("VydalDneX")
        adoset.Tables("TiskPovolenkyMRS").Rows(0).Item("VydalDneY") = dtab.Rows(0).Item("VydalDneY")
        OK = 0
        ERR = 0
        Try
            Adoadap.Update(adoset, "TiskPovolenkyMRS")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ' Rok still holds 2021 from the finished Povolenky loop, so this log line reads
            ' TiskPovolenkyMRS2021: ID zaznamu: followed by the ID.
            ZapisChyby("TiskPovolenkyMRS" & Rok & ": ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamu nastavení tisku povolenky MRS dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()

        'prevod tabulky Nastaveni tisku prukazu CRS
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu nastavení tisku průkazu ČRS... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Print settings for a membership card layout, copied as X and Y pairs onto the single
        ' target row.
        RetezecSQL = "SELECT * From TiskPrukazuCRS"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "TiskPrukazuCRS")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM TiskPrukazuCRS", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd26 As OleDbCommandBuilder
        adocmd26 = New OleDbCommandBuilder(Adoadap)
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("CisloLegitimaceX") = dtab.Rows(0).Item("CisloLegitimaceX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("CisloLegitimaceY") = dtab.Rows(0).Item("CisloLegitimaceY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("ClenOdRokuX") = dtab.Rows(0).Item("ClenOdRokuX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("ClenOdRokuY") = dtab.Rows(0).Item("ClenOdRokuY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("DatumNarozeniX") = dtab.Rows(0).Item("DatumNarozeniX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("DatumNarozeniY") = dtab.Rows(0).Item("DatumNarozeniY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("PrijmeniX") = dtab.Rows(0).Item("PrijmeniX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("PrijmeniY") = dtab.Rows(0).Item("PrijmeniY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("JmenoX") = dtab.Rows(0).Item("JmenoX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("JmenoY") = dtab.Rows(0).Item("JmenoY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("UliceCPX") = dtab.Rows(0).Item("UliceCPX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("UliceCPY") = dtab.Rows(0).Item("UliceCPY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("MestoPSCX") = dtab.Rows(0).Item("MestoPSCX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("MestoPSCY") = dtab.Rows(0).Item("MestoPSCY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("ClenMOX") = dtab.Rows(0).Item("ClenMOX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("ClenMOY") = dtab.Rows(0).Item("ClenMOY")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("DatumVydaniX") = dtab.Rows(0).Item("DatumVydaniX")
        adoset.Tables("TiskPrukazuCRS").Rows(0).Item("DatumVydaniY") = dtab.Rows(0).Item("DatumVydaniY")
        OK = 0
        ERR = 0
        Try
            Adoadap.Update(adoset, "TiskPrukazuCRS")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ' Rok is still 2021 here as well, so the log line reads TiskPrukazuCRS2021: ID
            ' zaznamu: followed by the ID.
            ZapisChyby("TiskPrukazuCRS" & Rok & ": ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamu nastavení tisku průkazu ČRS dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()

        'prevod tabulky Nastaveni tisku prukazu MRS
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu nastavení tisku průkazu MRS... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Print settings for another card layout. Unlike the other Tisk sections, each value has a
        ' fallback.
        RetezecSQL = "SELECT * From TiskPrukazuMRS"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "TiskPrukazuMRS")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM TiskPrukazuMRS", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd27 As OleDbCommandBuilder
        adocmd27 = New OleDbCommandBuilder(Adoadap)
        ' Each column is copied inside its own Try. If the source lacks the column or the value
        ' cannot be stored, a fixed number is written instead, so one missing column does not stop
        ' the rest. For example, without CisloMOX in the source, the target gets 7100.
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloMOX") = dtab.Rows(0).Item("CisloMOX")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloMOX") = 7100
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloMOY") = dtab.Rows(0).Item("CisloMOY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloMOY") = 850
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloLegitimaceX") = dtab.Rows(0).Item("CisloLegitimaceX")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloLegitimaceX") = 7600
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloLegitimaceY") = dtab.Rows(0).Item("CisloLegitimaceY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("CisloLegitimaceY") = 850
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("DatumNarozeniX") = dtab.Rows(0).Item("DatumNarozeniX")
        Catch ex As Exception
            ' A missing DatumNarozeniX becomes 6600 and a missing DatumNarozeniY becomes 1900, and
            ' the later Try blocks follow the same pattern with their own numbers.
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("DatumNarozeniX") = 6600
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("DatumNarozeniY") = dtab.Rows(0).Item("DatumNarozeniY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("DatumNarozeniY") = 1900
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("JmenoX") = dtab.Rows(0).Item("JmenoX")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("JmenoX") = 3100
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("JmenoY") = dtab.Rows(0).Item("JmenoY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("JmenoY") = 2350
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("AdresaX") = dtab.Rows(0).Item("AdresaX")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("AdresaX") = 3000
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("AdresaY") = dtab.Rows(0).Item("AdresaY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("AdresaY") = 2800
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenOdRokuX") = dtab.Rows(0).Item("ClenOdRokuX")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenOdRokuX") = 4200
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenOdRokuY") = dtab.Rows(0).Item("ClenOdRokuY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenOdRokuY") = 3300
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenMOX") = dtab.Rows(0).Item("ClenMOX")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenMOX") = 6100
        End Try
        Try
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenMOY") = dtab.Rows(0).Item("ClenMOY")
        Catch ex As Exception
            adoset.Tables("TiskPrukazuMRS").Rows(0).Item("ClenMOY") = 3300
        End Try
        OK = 0
        ERR = 0
        Try
            ' The fallbacks only guarantee that values exist in the row. The UPDATE can still
            ' fail, for example when the target has no such column, and that failure is counted
            ' and logged here.
            Adoadap.Update(adoset, "TiskPrukazuMRS")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ZapisChyby("TiskPrukazuMRS: " & "ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamu nastavení tisku průkazu MRS dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()

        'prevod ulovku
        For Rok = 2014 To 2020
            TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů úlovků za rok " & Rok & "... Vyčkejte!" & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
            ' Catch records use the per-year scheme: the target Ulovky is filtered by Rok, and the
            ' sources are Ulovky2014 to Ulovky2020.
            RetezecSQL = "SELECT * FROM Ulovky WHERE Rok=" & Rok
            Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
            adoset = New DataSet
            Adoadap.Fill(adoset, "Ulovky")
            Dim adocmd28 As OleDbCommandBuilder
            adocmd28 = New OleDbCommandBuilder(Adoadap)
            Adoadap2 = New OleDbDataAdapter("SELECT * FROM Ulovky" & Rok, Adoconn2)
            dtab = New DataTable
            Adoadap2.Fill(dtab)
            OK = 0
            ERR = 0
            ' Each year's catches are copied only while the target has none for that year.
            If adoset.Tables("Ulovky").Rows.Count = 0 Then
                For PocetL = 0 To dtab.Rows.Count - 1
                    drow = adoset.Tables("Ulovky").NewRow
                    Try
                        ' The KS and KG columns are copied pairwise per fish species. CelkemKS and
                        ' CelkemKG are also taken from the source rather than recomputed, so the
                        ' totals stay as the source recorded them.
                        drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                        drow.Item("Rok") = Rok
                        drow.Item("Kupon") = dtab.Rows(PocetL).Item("Kupon")
                        drow.Item("Revir") = dtab.Rows(PocetL).Item("Revir")
                        drow.Item("Podrevir") = dtab.Rows(PocetL).Item("Podrevir")
                        drow.Item("Dochazky") = dtab.Rows(PocetL).Item("Dochazky")
                        drow.Item("KaprKS") = dtab.Rows(PocetL).Item("KaprKS")
                        drow.Item("LinKS") = dtab.Rows(PocetL).Item("LinKS")
                        drow.Item("CejnKS") = dtab.Rows(PocetL).Item("CejnKS")
                        drow.Item("TloustKS") = dtab.Rows(PocetL).Item("TloustKS")
                        drow.Item("OkounKS") = dtab.Rows(PocetL).Item("OkounKS")
                        drow.Item("ParmaKS") = dtab.Rows(PocetL).Item("ParmaKS")
                        drow.Item("OstroretkaKS") = dtab.Rows(PocetL).Item("OstroretkaKS")
                        drow.Item("PodoustevKS") = dtab.Rows(PocetL).Item("PodoustevKS")
                        drow.Item("StikaKS") = dtab.Rows(PocetL).Item("StikaKS")
                        drow.Item("CandatKS") = dtab.Rows(PocetL).Item("CandatKS")
                        drow.Item("SumecKS") = dtab.Rows(PocetL).Item("SumecKS")
                        drow.Item("UhorKS") = dtab.Rows(PocetL).Item("UhorKS")
                        drow.Item("PObecnyKS") = dtab.Rows(PocetL).Item("PObecnyKS")
                        drow.Item("PDuhovyKS") = dtab.Rows(PocetL).Item("PDuhovyKS")
                        drow.Item("LipanKS") = dtab.Rows(PocetL).Item("LipanKS")
                        drow.Item("SivenKS") = dtab.Rows(PocetL).Item("SivenKS")
                        drow.Item("BolenKS") = dtab.Rows(PocetL).Item("BolenKS")
                        ' The source column is read as ManenaKS and stored in MarenaKS. The KG
                        ' column below uses the same pairing of names.
                        drow.Item("MarenaKS") = dtab.Rows(PocetL).Item("ManenaKS")
                        drow.Item("HlavatkaKS") = dtab.Rows(PocetL).Item("HlavatkaKS")
                        drow.Item("AmurKS") = dtab.Rows(PocetL).Item("AmurKS")
                        drow.Item("TolstolobikKS") = dtab.Rows(PocetL).Item("TolstolobikKS")
                        drow.Item("KarasKS") = dtab.Rows(PocetL).Item("KarasKS")
                        drow.Item("MnikKS") = dtab.Rows(PocetL).Item("MnikKS")
                        drow.Item("JesenKS") = dtab.Rows(PocetL).Item("JesenKS")
                        drow.Item("OstatniKS") = dtab.Rows(PocetL).Item("OstatniKS")
                        drow.Item("CelkemKS") = dtab.Rows(PocetL).Item("CelkemKS")
                        drow.Item("KaprKG") = dtab.Rows(PocetL).Item("KaprKG")
                        drow.Item("LinKG") = dtab.Rows(PocetL).Item("LinKG")
                        drow.Item("CejnKG") = dtab.Rows(PocetL).Item("CejnKG")
                        drow.Item("TloustKG") = dtab.Rows(PocetL).Item("TloustKG")
                        drow.Item("OkounKG") = dtab.Rows(PocetL).Item("OkounKG")
                        drow.Item("ParmaKG") = dtab.Rows(PocetL).Item("ParmaKG")
                        drow.Item("OstroretkaKG") = dtab.Rows(PocetL).Item("OstroretkaKG")
                        drow.Item("PodoustevKG") = dtab.Rows(PocetL).Item("PodoustevKG")
                        drow.Item("StikaKG") = dtab.Rows(PocetL).Item("StikaKG")
                        drow.Item("CandatKG") = dtab.Rows(PocetL).Item("CandatKG")
                        drow.Item("SumecKG") = dtab.Rows(PocetL).Item("SumecKG")
                        drow.Item("UhorKG") = dtab.Rows(PocetL).Item("UhorKG")
                        drow.Item("PObecnyKG") = dtab.Rows(PocetL).Item("PObecnyKG")
                        drow.Item("PDuhovyKG") = dtab.Rows(PocetL).Item("PDuhovyKG")
                        drow.Item("LipanKG") = dtab.Rows(PocetL).Item("LipanKG")
                        drow.Item("SivenKG") = dtab.Rows(PocetL).Item("SivenKG")
                        drow.Item("BolenKG") = dtab.Rows(PocetL).Item("BolenKG")
                        drow.Item("MarenaKG") = dtab.Rows(PocetL).Item("ManenaKG")
                        drow.Item("HlavatkaKG") = dtab.Rows(PocetL).Item("HlavatkaKG")
                        drow.Item("AmurKG") = dtab.Rows(PocetL).Item("AmurKG")
                        drow.Item("TolstolobikKG") = dtab.Rows(PocetL).Item("TolstolobikKG")
                        drow.Item("KarasKG") = dtab.Rows(PocetL).Item("KarasKG")
                        drow.Item("MnikKG") = dtab.Rows(PocetL).Item("MnikKG")
                        drow.Item("JesenKG") = dtab.Rows(PocetL).Item("JesenKG")
                        drow.Item("OstatniKG") = dtab.Rows(PocetL).Item("OstatniKG")
                        drow.Item("CelkemKG") = dtab.Rows(PocetL).Item("CelkemKG")
                        adoset.Tables("Ulovky").Rows.Add(drow)
                        Adoadap.Update(adoset, "Ulovky")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        adoset.Tables("Ulovky").RejectChanges()
                        ' Logged with the year, for example Ulovky2017: ID zaznamu: 9.
                        ZapisChyby("Ulovky" & Rok & ": ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                    End Try
                Next
            End If
            TextBox1.Text = TextBox1.Text & "Převod záznamů úlovků za rok " & Rok & " dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
            TextBox1.Refresh()
            TextBox1.SelectionStart = TextBox1.TextLength
            TextBox1.ScrollToCaret()
            TextBox1.Refresh()
        Next
        ' prevod uzivatelu
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů uživatelů... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Users are handled differently from every other table. The target must hold exactly one
        ' row, and source rows are either inserted or merged into that row.
        RetezecSQL = "SELECT * FROM Uzivatele"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Uzivatele")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Uzivatele", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd29 As OleDbCommandBuilder
        adocmd29 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        ' The section runs only when the target has exactly one user. With no users or with
        ' several, nothing is copied and the report shows 0 and 0.
        If adoset.Tables("Uzivatele").Rows.Count = 1 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                ' Each source user other than admin is inserted as a new row. The source admin row
                ' is instead merged into the existing target row.
                If dtab.Rows(PocetL).Item("Uzivatel") <> "admin" Then
                    drow = adoset.Tables("Uzivatele").NewRow
                    Try
                        ' Uzivatel, PopisUzivatele, Heslo and P1 to P5 are copied as stored in the
                        ' source.
                        drow.Item("Uzivatel") = dtab.Rows(PocetL).Item("Uzivatel")
                        drow.Item("PopisUzivatele") = dtab.Rows(PocetL).Item("PopisUzivatele")
                        drow.Item("Heslo") = dtab.Rows(PocetL).Item("Heslo")
                        drow.Item("P1") = dtab.Rows(PocetL).Item("P1")
                        drow.Item("P2") = dtab.Rows(PocetL).Item("P2")
                        drow.Item("P3") = dtab.Rows(PocetL).Item("P3")
                        drow.Item("P4") = dtab.Rows(PocetL).Item("P4")
                        drow.Item("P5") = dtab.Rows(PocetL).Item("P5")
                        adoset.Tables("Uzivatele").Rows.Add(drow)
                        Adoadap.Update(adoset, "Uzivatele")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        adoset.Tables("Uzivatele").RejectChanges()
                        ZapisChyby("Uzivatele" & ": ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                    End Try
                Else
                    ' Rows(0) is the single row the target held before this loop, because inserted
                    ' rows are appended after it. Only Heslo and P1 to P5 are overwritten; its
                    ' Uzivatel and PopisUzivatele stay as they were.
                    adoset.Tables("Uzivatele").Rows(0).Item("Heslo") = dtab.Rows(PocetL).Item("Heslo")
                    adoset.Tables("Uzivatele").Rows(0).Item("P1") = dtab.Rows(PocetL).Item("P1")
                    adoset.Tables("Uzivatele").Rows(0).Item("P2") = dtab.Rows(PocetL).Item("P2")
                    adoset.Tables("Uzivatele").Rows(0).Item("P3") = dtab.Rows(PocetL).Item("P3")
                    adoset.Tables("Uzivatele").Rows(0).Item("P4") = dtab.Rows(PocetL).Item("P4")
                    adoset.Tables("Uzivatele").Rows(0).Item("P5") = dtab.Rows(PocetL).Item("P5")
                    Try
                        ' The admin merge is saved with its own Update and counted in OK like an
                        ' inserted user.
                        Adoadap.Update(adoset, "Uzivatele")
                        OK = OK + 1
                    Catch ex As Exception
                        ERR = ERR + 1
                        ' A failed admin update is counted and rolled back but, unlike a failed
                        ' insert, writes no log line.
                        adoset.Tables("Uzivatele").RejectChanges()
                    End Try
                End If
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů uživatelů dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        'vyznamenani
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů vyznamenání... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Awards, copied whole into an empty target.
        RetezecSQL = "SELECT * FROM Vyznamenani"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Vyznamenani")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Vyznamenani", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd30 As OleDbCommandBuilder
        adocmd30 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("Vyznamenani").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Vyznamenani").NewRow
                Try
                    ' IDClena, Vyznamenani, Datum and Duvod are copied as raw values.
                    drow.Item("IDClena") = dtab.Rows(PocetL).Item("IDClena")
                    drow.Item("Vyznamenani") = dtab.Rows(PocetL).Item("Vyznamenani")
                    drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                    drow.Item("Duvod") = dtab.Rows(PocetL).Item("Duvod")
                    adoset.Tables("Vyznamenani").Rows.Add(drow)
                    Adoadap.Update(adoset, "Vyznamenani")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Vyznamenani").RejectChanges()
                    ZapisChyby("Vyznamenani: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů vyznamenání dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' prevod zarybneni
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů zarybnění... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Stocking records. They are copied whole, but their year comes from the source rows
        ' rather than from a loop.
        RetezecSQL = "SELECT * FROM Zarybneni"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "Zarybneni")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM Zarybneni", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd31 As OleDbCommandBuilder
        adocmd31 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("Zarybneni").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("Zarybneni").NewRow
                Try
                    ' Rok is read from each source row, because the source keeps all years in one
                    ' table.
                    drow.Item("Rok") = dtab.Rows(PocetL).Item("Rok")
                    drow.Item("Revir") = dtab.Rows(PocetL).Item("Revir")
                    drow.Item("Podrevir") = dtab.Rows(PocetL).Item("Podrevir")
                    drow.Item("Ryba") = dtab.Rows(PocetL).Item("Ryba")
                    drow.Item("Vek") = dtab.Rows(PocetL).Item("Vek")
                    drow.Item("RybaKS") = dtab.Rows(PocetL).Item("RybaKS")
                    drow.Item("RybaKG") = dtab.Rows(PocetL).Item("RybaKG")
                    drow.Item("RybaCena") = dtab.Rows(PocetL).Item("RybaCena")
                    drow.Item("Datum") = dtab.Rows(PocetL).Item("Datum")
                    adoset.Tables("Zarybneni").Rows.Add(drow)
                    Adoadap.Update(adoset, "Zarybneni")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("Zarybneni").RejectChanges()
                    ZapisChyby("Zarybneni: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů zarybnění dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' prevod zarybnovaciho planu 
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamů zarybňovacího plánu... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Stocking plan records, also copied whole with Rok taken from the source.
        RetezecSQL = "SELECT * FROM ZarybnovaciPlan"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "ZarybnovaciPlan")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM ZarybnovaciPlan", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd32 As OleDbCommandBuilder
        adocmd32 = New OleDbCommandBuilder(Adoadap)
        OK = 0
        ERR = 0
        If adoset.Tables("ZarybnovaciPlan").Rows.Count = 0 Then
            For PocetL = 0 To dtab.Rows.Count - 1
                drow = adoset.Tables("ZarybnovaciPlan").NewRow
                Try
                    ' The plan carries only counts, RybaKS, with no weight, price or date columns.
                    drow.Item("Rok") = dtab.Rows(PocetL).Item("Rok")
                    drow.Item("Revir") = dtab.Rows(PocetL).Item("Revir")
                    drow.Item("Podrevir") = dtab.Rows(PocetL).Item("Podrevir")
                    drow.Item("Ryba") = dtab.Rows(PocetL).Item("Ryba")
                    drow.Item("Vek") = dtab.Rows(PocetL).Item("Vek")
                    drow.Item("RybaKS") = dtab.Rows(PocetL).Item("RybaKS")
                    adoset.Tables("ZarybnovaciPlan").Rows.Add(drow)
                    Adoadap.Update(adoset, "ZarybnovaciPlan")
                    OK = OK + 1
                Catch ex As Exception
                    ERR = ERR + 1
                    adoset.Tables("ZarybnovaciPlan").RejectChanges()
                    ZapisChyby("ZarybnovaciPlan: " & "ID zaznamu: " & dtab.Rows(PocetL).Item("ID"))
                End Try
            Next
        End If
        TextBox1.Text = TextBox1.Text & "Převod záznamů zarybňovacího plánu dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' prevod zpetne postovni adresy
        TextBox1.Text = TextBox1.Text & "Probíhá převod záznamu zpětné poštovní adresy... Vyčkejte!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Single-row return address, copied onto the existing target row like the Tisk settings.
        RetezecSQL = "SELECT * From ZpetnaAdresa"
        Adoadap = New OleDbDataAdapter(RetezecSQL, Adoconn1)
        adoset = New DataSet
        Adoadap.Fill(adoset, "ZpetnaAdresa")
        Adoadap2 = New OleDbDataAdapter("SELECT * FROM ZpetnaAdresa", Adoconn2)
        dtab = New DataTable
        Adoadap2.Fill(dtab)
        Dim adocmd33 As OleDbCommandBuilder
        adocmd33 = New OleDbCommandBuilder(Adoadap)
        ' Only Adresa is copied. Both tables need at least one row, or Rows(0) throws.
        adoset.Tables("ZpetnaAdresa").Rows(0).Item("Adresa") = dtab.Rows(0).Item("Adresa")
        OK = 0
        ERR = 0
        Try
            Adoadap.Update(adoset, "ZpetnaAdresa")
            OK = OK + 1
        Catch ex As Exception
            ERR = ERR + 1
            ZapisChyby("ZpetnaAdresa: " & "ID zaznamu: " & dtab.Rows(0).Item("ID"))
        End Try
        TextBox1.Text = TextBox1.Text & "Převod záznamu zpětné poštovní adresy dokončen! Převedeno záznamů: " & OK & ", chyb (nepřevedené záznamy): " & ERR & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' The closing line is preceded by an empty line. It appears only if every section above
        ' finished, because an exception leaves the method before this point.
        TextBox1.Text = TextBox1.Text & Chr(13) & Chr(10) & "Převod dat dokončen!" & Chr(13) & Chr(10)
        TextBox1.Refresh()
        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        ' Only exit is enabled again, so the program has to be restarted to select another source
        ' or convert again.
        KonecToolStripMenuItem.Enabled = True
        ' Closing flushes ChybyPrevodu.log. If the method was left earlier by an exception, this
        ' line never runs and the writer is not closed by this handler.
        SouborKZapisu.Close()
    End Sub
End Class
