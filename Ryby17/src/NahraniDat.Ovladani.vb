' Copies data from a user-chosen Access (.mdb) file into the program's main database, in one of
' two modes picked by VolbaPrenosuDat before the form opens: "N" loads the chosen groups and "D"
' adds only the rows the main database lacks. Button1_Click picks the file, stores its path in
' AdresaExternichDat, asks twice for confirmation and then calls one procedure per group whose
' flag in DataA or DataB equals 1, in a fixed order. The Dopln procedures shown here read the same
' table from both databases through Jet OLE DB adapters and insert each missing row on its own.
' Progress and per-row errors are appended to TextBox1.
Imports System.Data.OleDb
Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses of the handlers below can attach to these
    ''' controls.
    ''' </summary>
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog

#Region "Doplnění dat"
    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------- Doplnění dat - procedury (a) ---------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Private Sub DoplnZarybnovaciPlan()

        ' The whole procedure runs on the UI thread without pumping messages, so each Refresh
        ' forces the log line to be painted before the long loop starts.
        TextBox1.Text = TextBox1.Text & vbCrLf & "Zarybňovací plány - probíhá načítání ..."
        TextBox1.Refresh()

        Dim n As Long
        Dim i As Long
        Dim z As Long
        Dim stringProvider As String
        Dim stringDatasource As String
        Dim stringAdresar As String
        Dim stringTabulka As String

        ' spojeniD points at the external file and spojeniH at the main database. The adapters
        ' open and close these connections themselves during Fill and Update.
        Dim spojeniD As New OleDbConnection
        Dim spojeniH As New OleDbConnection
        Dim kontrola As DataSet
        Dim data As DataTable
        Dim radek As DataRow

        stringTabulka = "ZarybnovaciPlan"
        ' The Jet 4.0 OLE DB provider is available only to 32-bit processes, so both connections
        ' fail in a 64-bit process.
        stringProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        stringDatasource = "Data Source = " & AdresaExternichDat
        stringAdresar = "Data Source = " & AdresaDatabaze
        spojeniD.ConnectionString = stringProvider & stringDatasource
        spojeniH.ConnectionString = stringProvider & stringAdresar

        Dim adapterH As New OleDbDataAdapter("SELECT * FROM " & stringTabulka, spojeniH)
        kontrola = New DataSet
        ' Fills kontrola with every row of the main table. This in-memory copy is both the
        ' duplicate check and the target that adapterH.Update writes back from.
        adapterH.Fill(kontrola, stringTabulka)
        Dim adapterD As New OleDbDataAdapter("SELECT * FROM " & stringTabulka, spojeniD)
        data = New DataTable
        adapterD.Fill(data)
        ' The builder is never referenced again, but creating it attaches generated
        ' INSERT/UPDATE/DELETE commands to adapterH. Without it, the Update below throws for every
        ' added row.
        Dim builder As New OleDbCommandBuilder(adapterH)

        Dim pocetNacteno As Long
        pocetNacteno = 0
        ' Each external row is compared with every main row, so the work grows as external rows
        ' times main rows.
        For n = 0 To data.Rows.Count - 1
            z = 0
            For i = 0 To kontrola.Tables(stringTabulka).Rows.Count - 1
                ' A row counts as already present when Rok, Revir, Podrevir, Ryba and Vek all
                ' match through StejneHodnoty. RybaKS is not part of the key, so a row that
                ' differs only in RybaKS is skipped. And does not short-circuit, so all five
                ' comparisons run for every pair.
                If StejneHodnoty(kontrola.Tables(stringTabulka).Rows(i)("Rok"), data.Rows(n)("Rok")) And StejneHodnoty(kontrola.Tables(stringTabulka).Rows(i)("Revir"), data.Rows(n)("Revir")) And StejneHodnoty(kontrola.Tables(stringTabulka).Rows(i)("Podrevir"), data.Rows(n)("Podrevir")) And StejneHodnoty(kontrola.Tables(stringTabulka).Rows(i)("Ryba"), data.Rows(n)("Ryba")) And StejneHodnoty(kontrola.Tables(stringTabulka).Rows(i)("Vek"), data.Rows(n)("Vek")) Then
                    z = 1
                    Exit For
                End If
            Next
            If z = 0 Then
                ' The new row is built only from the six columns below. Any other column of the
                ' main table keeps its default value.
                radek = kontrola.Tables(stringTabulka).NewRow()
                radek("Rok") = data.Rows(n)("Rok")
                radek("Revir") = data.Rows(n)("Revir")
                radek("Podrevir") = data.Rows(n)("Podrevir")
                radek("Ryba") = data.Rows(n)("Ryba")
                radek("Vek") = data.Rows(n)("Vek")
                radek("RybaKS") = data.Rows(n)("RybaKS")
                Try
                    ' The added row joins the table the inner loop scans, so a later external row
                    ' with the same key is skipped too. For example, with 3 main rows and 5
                    ' external rows, 2 of them already present, the count ends at 3.
                    kontrola.Tables(stringTabulka).Rows.Add(radek)
                    ' Updating after every row commits each insert on its own. A failure loses
                    ' only that row, and the rows inserted before it stay in the database.
                    adapterH.Update(kontrola, stringTabulka)
                    pocetNacteno = pocetNacteno + 1
                Catch ex As Exception
                    ' RejectChanges on an Added row removes it from the table. The next Update
                    ' then does not retry it, and later key checks do not match against a row that
                    ' was never stored.
                    If radek.RowState = DataRowState.Added Then radek.RejectChanges()
                    TextBox1.Text = TextBox1.Text & vbCrLf & "Zarybňovací plány - záznam nenačten: " & ex.Message
                End Try
            End If
        Next

        TextBox1.Text = TextBox1.Text & vbCrLf & "Zarybňovací plány - doplneno " & pocetNacteno & " záznamů"
        TextBox1.Refresh()

    End Sub

    '-----------------------------------------------------------PRETAHNI TABULKU- POSTA-----------

    Private Sub DoplnPostu()

        TextBox1.Text = TextBox1.Text & vbCrLf & "Pošta - probíhá načítání ..."
        TextBox1.Refresh()

        Dim n As Long
        Dim i As Long
        Dim z As Long
        Dim stringProvider As String
        Dim stringDatasource As String
        Dim stringAdresar As String
        Dim stringTabulka As String

        Dim spojeniD As New OleDbConnection
        Dim spojeniH As New OleDbConnection
        Dim kontrola As DataSet
        Dim data As DataTable
        Dim radek As DataRow

        ' Same flow as DoplnZarybnovaciPlan, applied to the Posta table with a different key and
        ' column list.
        stringTabulka = "Posta"
        stringProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        stringDatasource = "Data Source = " & AdresaExternichDat
        stringAdresar = "Data Source = " & AdresaDatabaze
        spojeniD.ConnectionString = stringProvider & stringDatasource
        spojeniH.ConnectionString = stringProvider & stringAdresar

        Dim adapterH As New OleDbDataAdapter("SELECT * FROM " & stringTabulka, spojeniH)
        kontrola = New DataSet
        adapterH.Fill(kontrola, stringTabulka)
        Dim adapterD As New OleDbDataAdapter("SELECT * FROM " & stringTabulka, spojeniD)
        data = New DataTable
        adapterD.Fill(data)
        Dim builder As New OleDbCommandBuilder(adapterH)

        Dim pocetNacteno As Long
        pocetNacteno = 0
        For n = 0 To data.Rows.Count - 1
            z = 0
            For i = 0 To kontrola.Tables(stringTabulka).Rows.Count - 1
                ' The key here is Adresa1, Doruceno and CJNase, compared with Object.Equals. Two
                ' DBNull values compare equal. Boxed values of different types, such as Int16 and
                ' Int32, compare unequal even when the numbers match.
                If Object.Equals(kontrola.Tables(stringTabulka).Rows(i)("Adresa1"), data.Rows(n)("Adresa1")) And Object.Equals(kontrola.Tables(stringTabulka).Rows(i)("Doruceno"), data.Rows(n)("Doruceno")) And Object.Equals(kontrola.Tables(stringTabulka).Rows(i)("CJNase"), data.Rows(n)("CJNase")) Then
                    z = 1
                    Exit For
                End If
            Next
            If z = 0 Then
                radek = kontrola.Tables(stringTabulka).NewRow()
                ' Eighteen columns are copied. Any other column of the main table keeps its
                ' default value in the new row.
                radek("CJVase") = data.Rows(n)("CJVase")
                radek("CJNase") = data.Rows(n)("CJNase")
                radek("Adresa1") = data.Rows(n)("Adresa1")
                radek("Adresa2") = data.Rows(n)("Adresa2")
                radek("Adresa3") = data.Rows(n)("Adresa3")
                radek("Adresa4") = data.Rows(n)("Adresa4")
                radek("PSC") = data.Rows(n)("PSC")
                radek("Osoba") = data.Rows(n)("Osoba")
                radek("Obsah") = data.Rows(n)("Obsah")
                radek("TerminVyrizeni") = data.Rows(n)("TerminVyrizeni")
                radek("ArchivCislo") = data.Rows(n)("ArchivCislo")
                radek("RokSkartace") = data.Rows(n)("RokSkartace")
                radek("Dorucena") = data.Rows(n)("Dorucena")
                radek("Odeslana") = data.Rows(n)("Odeslana")
                radek("ZpusobDoruceni") = data.Rows(n)("ZpusobDoruceni")
                radek("Doruceno") = data.Rows(n)("Doruceno")
                radek("Vyrizeno") = data.Rows(n)("Vyrizeno")
                radek("Postovne") = data.Rows(n)("Postovne")
                Try
                    ' Add, Update and RejectChanges work as in the plan procedure: one commit per
                    ' row, and a failed row is removed from the in-memory table and logged.
                    kontrola.Tables(stringTabulka).Rows.Add(radek)
                    adapterH.Update(kontrola, stringTabulka)
                    pocetNacteno = pocetNacteno + 1
                Catch ex As Exception
                    If radek.RowState = DataRowState.Added Then radek.RejectChanges()
                    TextBox1.Text = TextBox1.Text & vbCrLf & "Pošta - záznam nenačten: " & ex.Message
                End Try
            End If
        Next

        TextBox1.Text = TextBox1.Text & vbCrLf & "Pošta - doplněno " & pocetNacteno & " záznamů"
        TextBox1.Refresh()

    End Sub
#End Region
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Hiding both buttons before any dialog opens prevents the handler from being started
        ' again while it is running.
        Button1.Visible = False
        Button2.Visible = False

        Try
            ' Clearing FileName keeps the dialog from suggesting a previously chosen file. The
            ' filter allows only .mdb files, matching the Jet provider used to read them.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Připojení externích dat"
            OpenFileDialog1.Filter = "(*.mdb)|*.mdb"
            ' Cancelling the dialog or any error while showing it closes the form. No mode runs
            ' without a file path in AdresaExternichDat.
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                AdresaExternichDat = OpenFileDialog1.FileName
            Else
                MsgBox("Externí data nepřipojena - nelze pokračovat!")
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít externí databázi!" & vbCr & ex.ToString)
            Me.Close()
            Exit Sub
        End Try

        If VolbaPrenosuDat = "N" Then

            ' The prompt warns that the original data of the chosen groups will be removed before
            ' loading. The second prompt asks the opposite question, so Yes there cancels.
            If MsgBox("Je připraveno nahrání dat. Nejprve budou odstraněna veškerá původní data zvolených skupin dat a následně budou načtena data příslušných skupin dat ze zvoleného souboru! Chcete tuto akci provést?", vbYesNo) = vbNo Then
                Me.Close()
                Exit Sub
            Else
                If MsgBox("Je připravena operace Nahrání dat. Mám ji zrušit?", vbYesNo) = vbYes Then
                    Me.Close()
                    Exit Sub
                Else

                    Button1.Visible = False
                    Button2.Visible = False

                    TextBox1.Text = TextBox1.Text & vbCrLf & "Načtení dat spuštěno..."

                    ' DataA(1..14) select the record groups and DataB(1..12) the code lists and
                    ' the stocking plan. A value of 1 runs the matching procedure. Groups run
                    ' strictly in this order, one after another.
                    If DataA(1) = 1 Then
                        NahrajCleny()
                    End If
                    If DataA(2) = 1 Then
                        NahrajBrigady()
                    End If
                    If DataA(3) = 1 Then
                        NahrajKarnaOpatreni()
                    End If
                    If DataA(4) = 1 Then
                        NahrajKontrolyRS()
                    End If
                    If DataA(5) = 1 Then
                        NahrajMajetek()
                    End If
                    If DataA(6) = 1 Then
                        NahrajMimoradneUlovky()
                    End If
                    If DataA(7) = 1 Then
                        NahrajPoznamky()
                    End If
                    If DataA(8) = 1 Then
                        NahrajPovolenky()
                    End If
                    If DataA(9) = 1 Then
                        NahrajPrestupky()
                    End If
                    If DataA(10) = 1 Then
                        NahrajUlovky()
                    End If
                    If DataA(11) = 1 Then
                        NahrajVyznamenani()
                    End If
                    If DataA(12) = 1 Then
                        NahrajZarybneni()
                    End If
                    If DataA(13) = 1 Then
                        NahrajPlatby()
                    End If
                    If DataA(14) = 1 Then
                        NahrajPostu()
                    End If

                    If DataB(1) = 1 Then
                        NahrajCiselnikBrigadyKontroloval()
                    End If
                    If DataB(2) = 1 Then
                        NahrajCiselnikBrigadyMisto()
                    End If
                    If DataB(3) = 1 Then
                        NahrajCiselnikBrigadyPrace()
                    End If
                    If DataB(4) = 1 Then
                        NahrajCiselnikPovolenkuVydal()
                    End If
                    If DataB(5) = 1 Then
                        NahrajCiselnikMajetekSkupiny()
                    End If
                    If DataB(6) = 1 Then
                        NahrajCiselnikMajetekOdpovida()
                    End If
                    If DataB(7) = 1 Then
                        NahrajCiselnikmajetekUmisteni()
                    End If
                    If DataB(8) = 1 Then
                        NahrajCiselnikCleniRS()
                    End If
                    If DataB(9) = 1 Then
                        NahrajCiselnikPlatby()
                    End If
                    If DataB(10) = 1 Then
                        NahrajCiselnikCleniSkupiny()
                    End If
                    If DataB(11) = 1 Then
                        NahrajCiselnikUrady()
                    End If
                    If DataB(12) = 1 Then
                        NahrajZarybnovaciPlan()
                    End If
                    ' The fishing grounds have no editor and no choice of their own: every load
                    ' takes them from the chosen file.
                    NahrajCiselnikReviry()

                    ' The completion line is written after the last procedure returns, whatever
                    ' each one logged on its own.
                    TextBox1.Text = TextBox1.Text & vbCrLf & "Načtení dat dokončeno!"

                End If
            End If
        End If

        ' This is a separate If, not an ElseIf. If VolbaPrenosuDat holds neither "N" nor "D",
        ' neither block runs, and only Button2 comes back.
        If VolbaPrenosuDat = "D" Then

            ' Declining either prompt in this mode only leaves the handler. The form stays open,
            ' unlike the "N" branch, which closes it.
            If MsgBox("Je připraveno doplnění dat. Do hlavní databáze budou doplněna data zvolené skupiny, která jsou ve zvoleném souboru a zároveň nejsou v hlavní databázi! Chcete tuto akci provést?", vbYesNo) = vbNo Then
                Exit Sub
            Else
                If MsgBox("Je připravena operace Doplnění dat. Mám ji zrušit?", vbYesNo) = vbYes Then
                    Exit Sub
                Else

                    Button1.Visible = False
                    Button2.Visible = False

                    TextBox1.Text = TextBox1.Text & vbCrLf & "Doplnění dat spuštěno..."

                    ' The same flag arrays and order as the load branch select the Dopln
                    ' procedures. DataB(12) leads to DoplnZarybnovaciPlan above, while DataA(12)
                    ' leads to DoplnZarybneni.
                    If DataA(1) = 1 Then
                        DoplnCleny()
                    End If
                    If DataA(2) = 1 Then
                        DoplnBrigady()
                    End If
                    If DataA(3) = 1 Then
                        DoplnKarnaOpatreni()
                    End If
                    If DataA(4) = 1 Then
                        DoplnKontrolyRS()
                    End If
                    If DataA(5) = 1 Then
                        DoplnMajetek()
                    End If
                    If DataA(6) = 1 Then
                        DoplnMimoradneUlovky()
                    End If
                    If DataA(7) = 1 Then
                        DoplnPoznamky()
                    End If
                    If DataA(8) = 1 Then
                        DoplnPovolenky()
                    End If
                    If DataA(9) = 1 Then
                        DoplnPrestupky()
                    End If
                    If DataA(10) = 1 Then
                        DoplnUlovky()
                    End If
                    If DataA(11) = 1 Then
                        DoplnVyznamenani()
                    End If
                    If DataA(12) = 1 Then
                        DoplnZarybneni()
                    End If
                    If DataA(13) = 1 Then
                        DoplnPlatby()
                    End If
                    If DataA(14) = 1 Then
                        DoplnPostu()
                    End If

                    If DataB(1) = 1 Then
                        DoplnCiselnikBrigadyKontroloval()
                    End If
                    If DataB(2) = 1 Then
                        DoplnCiselnikBrigadyMisto()
                    End If
                    If DataB(3) = 1 Then
                        DoplnCiselnikBrigadyPrace()
                    End If
                    If DataB(4) = 1 Then
                        DoplnCiselnikPovolenkuVydal()
                    End If
                    If DataB(5) = 1 Then
                        DoplnCiselnikMajetekSkupiny()
                    End If
                    If DataB(6) = 1 Then
                        DoplnCiselnikMajetekOdpovida()
                    End If
                    If DataB(7) = 1 Then
                        DoplnCiselnikmajetekUmisteni()
                    End If
                    If DataB(8) = 1 Then
                        DoplnCiselnikCleniRS()
                    End If
                    If DataB(9) = 1 Then
                        DoplnCiselnikPlatby()
                    End If
                    If DataB(10) = 1 Then
                        DoplnCiselnikCleniSkupiny()
                    End If
                    If DataB(11) = 1 Then
                        DoplnCiselnikUrady()
                    End If
                    If DataB(12) = 1 Then
                        DoplnZarybnovaciPlan()
                    End If

                    TextBox1.Text = TextBox1.Text & vbCrLf & "Doplnění dat dokončeno!"

                End If

            End If

        End If

        ' Only the close button is shown again after a run, so one form instance performs at most
        ' one transfer.
        Button2.Visible = True

    End Sub

    ''' <summary>
    ''' Marking every key press as handled stops typed characters from reaching the log box, so the
    ''' user cannot edit the messages by typing.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        e.Handled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The window title and the first log line depend on the mode. For any other value of
    ''' VolbaPrenosuDat, both keep their designer values.
    ''' </summary>
    Private Sub NahraniDat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If VolbaPrenosuDat = "N" Then
            Me.Text = "Nahrání dat zvolené skupiny"
            TextBox1.Text = "Nahrání dat připraveno..."
        End If
        If VolbaPrenosuDat = "D" Then
            Me.Text = "Doplnění dat zvolené skupiny"
            TextBox1.Text = "Doplnění dat připraveno..."
        End If
    End Sub

End Class
