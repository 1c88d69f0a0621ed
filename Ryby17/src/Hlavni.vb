' Main window of the program: on load it shows version, user, database path and licence data, and
' picks a working year; its menu items mostly open other forms. Before opening a form, a handler
' often sets a shared value (CisloSestavy, VolbaPrenosuDat, HostPlatba, MenuAkce) that the opened
' form reads. Some items first call a Test routine, which queries the Access database through the
' Jet OLE DB provider and sets the shared flag TestCiselniku to "A" or "N". The caller then opens
' its form only if the flag is not "N", so the test must run first. Other handlers back up or
' restore the database file, or copy in a licence file.
Imports System.Data.OleDb

Partial Public Class Hlavni
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Checks that each lookup table needed for member work has at least one row. The checks run in
    ''' a fixed order and stop at the first empty table, so the user is told about only one missing
    ''' table at a time.
    ''' </summary>
    Private Sub TestCiselnikuClenu()
        ' The connection is never opened here because OleDbDataAdapter.Fill opens a closed
        ' connection itself and closes it again after reading.
        Dim MyConnection As OleDbConnection = New OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze
        MyConnection.ConnectionString = Provider & Zdroj
        Dim dcm As OleDbDataAdapter
        Dim dtm As DataTable
        ' Starts as "A" so that when every table has rows, callers see a pass; each failing check
        ' below switches it to "N" before leaving.
        TestCiselniku = "A"
        ' Every row is loaded only to count them; any non-empty table passes.
        Dim SQLp1 As String = "Select * FROM CiselnikSkupinyClenu"
        ' The adapter and table variables are replaced for each query, so no result from an
        ' earlier check affects a later one.
        dcm = New OleDbDataAdapter(SQLp1, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Skupiny členů! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp2 As String = "Select * FROM CiselnikRS"
        dcm = New OleDbDataAdapter(SQLp2, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Členové RS (rybářské stráže)! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp3 As String = "Select * FROM CiselnikMistoPrace"
        dcm = New OleDbDataAdapter(SQLp3, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Brigády - místo práce! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp4 As String = "Select * FROM CiselnikKontroloval"
        dcm = New OleDbDataAdapter(SQLp4, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Brigády - kontroloval! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp5 As String = "Select * FROM CiselnikPrace"
        dcm = New OleDbDataAdapter(SQLp5, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Brigády - popis práce! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp6 As String = "Select * FROM CiselnikPovolenkuVydal"
        dcm = New OleDbDataAdapter(SQLp6, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Povolenku vydal! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp7 As String = "Select * FROM CiselnikUrady"
        dcm = New OleDbDataAdapter(SQLp7, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        ' The Urady table is optional: when it is empty the flag is left at "A", so the caller
        ' still goes on and the user gets only a recommendation.
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "A"
            MsgBox("Nemáte naplněný číselník Úřady! Doporučujeme ho doplnit....")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Checks that the payment lookup table has entries for the currently selected working year, so
    ''' the result depends on the year set on load or with the year buttons.
    ''' </summary>
    Private Sub TestCiselnikuPlateb()
        Dim MyConnection As OleDbConnection = New OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze
        MyConnection.ConnectionString = Provider & Zdroj
        Dim dcm As OleDbDataAdapter
        Dim dtm As DataTable
        TestCiselniku = "A"
        ' The year is appended as a number; with Letopocet = 2021 the query ends "WHERE
        ' PlatnostRok = 2021", and only rows valid for that year count.
        Dim SQLp1 As String = "Select * FROM CiselnikPlatby WHERE PlatnostRok = " & Letopocet
        dcm = New OleDbDataAdapter(SQLp1, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        ' No Exit Sub is needed because this is the only check; the flag set here is what the
        ' callers test.
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Platby pro tento rok! Nelze pokračovat....")
        End If
    End Sub
    ''' <summary>
    ''' Checks the three property lookup tables in order (groups, responsible persons, storage
    ''' places), with the same flag handling and early stop as the member check.
    ''' </summary>
    Private Sub TestCiselnikuMajetku()
        Dim MyConnection As OleDbConnection = New OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze
        MyConnection.ConnectionString = Provider & Zdroj
        Dim dcm As OleDbDataAdapter
        Dim dtm As DataTable
        TestCiselniku = "A"
        Dim SQLp1 As String = "Select * FROM CiselnikMajetekSkupiny"
        dcm = New OleDbDataAdapter(SQLp1, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Majetek - Skupiny majetku! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp2 As String = "Select * FROM CiselnikMajetekOsoby"
        dcm = New OleDbDataAdapter(SQLp2, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Majetek - Odpovědné osoby! Nelze pokračovat....")
            Exit Sub
        End If
        Dim SQLp3 As String = "Select * FROM CiselnikMajetekMista"
        dcm = New OleDbDataAdapter(SQLp3, MyConnection)
        dtm = New DataTable
        dcm.Fill(dtm)
        If dtm.Rows.Count = 0 Then
            TestCiselniku = "N"
            MsgBox("Nemáte naplněný číselník Majetek - Místa uložení! Nelze pokračovat....")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The closing dialog is shown modally, so the main window waits until it is dismissed.
    ''' </summary>
    Private Sub KonecToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonecToolStripMenuItem.Click
        KonecProgramu.ShowDialog()
    End Sub

    Private Sub ÚřadyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÚřadyToolStripMenuItem.Click
        CiselnikUrady.Show()
    End Sub

    Private Sub BrigádyMístoPráceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrigádyMístoPráceToolStripMenuItem.Click
        CiselnikMistoPrace.Show()
    End Sub

    Private Sub BrigádyKontrolovalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrigádyKontrolovalToolStripMenuItem.Click
        CiselnikBrigadyKontroloval.Show()
    End Sub

    Private Sub BrigádPopisPráceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrigádPopisPráceToolStripMenuItem.Click
        CiselnikPopisPrace.Show()
    End Sub

    Private Sub SkupinyČlenůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SkupinyČlenůToolStripMenuItem.Click
        CiselnikSkupinyClenu.Show()
    End Sub

    ''' <summary>
    ''' Runs when the top lookup-table menu is clicked, so CislovatPovolenky is back at 0 before any
    ''' item under it opens a form.
    ''' </summary>
    Private Sub ČíselníkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČíselníkyToolStripMenuItem.Click
        CislovatPovolenky = 0
    End Sub

    ''' <summary>
    ''' Fills the information labels and sets shared defaults that other forms read later: the
    ''' working year and the member filter parameters.
    ''' </summary>
    Private Sub Hlavni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Title and label use version and subversion joined by a dot; for example a version 17
        ' with subversion 3 would show "Ryby 17.3".
        Me.Text = "Ryby " & VerzeProgramu & "." & PodverzeProgramu
        LabelVerze.Text = VerzeProgramu & "." & PodverzeProgramu
        LabelPrihlasenyUzivatel.Text = PrihlasenyUzivatel
        lblDatabaze.Text = AdresaDatabaze
        lblLicence.Text = "Držitel licence: " & Trim(LicenceUzivatel) & ", číslo MO: " & LicenceCisloMO
        lblCisloLicence.Text = "Číslo licence: " & Trim(LicenceCislo) & ", licence přidělena dne: " & LicenceDatum
        lblPlatnost.Text = "Platnost licence do konce roku: " & LicenceRokPlatnosti & ", maximální počet karet členů: " & LicencePocetClenuMO
        ' The current year is first clamped to 2019..2025 and then capped by MaxLetopocet; for
        ' example a current year above 2025 becomes 2025, and if MaxLetopocet is 2023 it becomes
        ' 2023.
        Letopocet = Year(Today)
        If Letopocet < 2019 Then Letopocet = 2019
        If Letopocet > 2025 Then Letopocet = 2025
        If Letopocet > MaxLetopocet Then Letopocet = MaxLetopocet
        ' Letopocet is numeric and is turned into text by implicit conversion when assigned to the
        ' label.
        lblLetopocet.Text = Letopocet
        ' Resets entries 1 to 29 of the member filter parameter array; entry 0, if present, is not
        ' touched.
        For p = 1 To 29
            ParametrySQLCleni(p) = 0
        Next
        ' After the reset only entries 15, 20 and 27 are 1, giving the default member filter
        ' state.
        ParametrySQLCleni(15) = 1
        ParametrySQLCleni(20) = 1
        ParametrySQLCleni(27) = 1
        ' Empty group and sort settings mean no group filter and no sort choice carry over into
        ' the member forms.
        ParametrSkupina = ""
        ParametrRazeni = ""
    End Sub

    Private Sub KontaktToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontaktToolStripMenuItem.Click
        MsgBox("Ing.Petr Vzorový" & vbCr & vbCr & "e-mail: kontakt@vyvojar.example" & vbCr & "www.vyvojar.example")
    End Sub

    Private Sub PovolenkuVydalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PovolenkuVydalToolStripMenuItem.Click
        CiselnikPovolenkuVydal.Show()
    End Sub


    ''' <summary>
    ''' Steps the working year back by one, but never below 2019. At the lower bound this button
    ''' hides itself, and the forward button is always shown again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Letopocet = Letopocet - 1
        ' Example: from 2019 the decrement gives 2018, which is reset to 2019 and hides the
        ' button, so further clicks are not possible.
        If Letopocet < 2019 Then
            Letopocet = 2019
            Button1.Visible = False
        End If
        Button2.Visible = True
        lblLetopocet.Text = Letopocet
    End Sub

    ''' <summary>
    ''' Steps the working year forward by one, capped at MaxLetopocet; it mirrors the back button,
    ''' hiding itself at the cap and reshowing the back button.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Letopocet = Letopocet + 1
        If Letopocet > MaxLetopocet Then
            Letopocet = MaxLetopocet
            Button2.Visible = False
        End If
        Button1.Visible = True
        lblLetopocet.Text = Letopocet
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        CiselnikBrigadniZatez.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        CiselnikPlateb.Show()
    End Sub

    ''' <summary>
    ''' HostPlatba is reset to "N" before the permit form opens, so a value left by an earlier use
    ''' does not carry over.
    ''' </summary>
    Private Sub VýdejHostovskéPovolenkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VýdejHostovskéPovolenkyToolStripMenuItem.Click
        HostPlatba = "N"
        VydejHostovskePovolenky.Show()
    End Sub

    ''' <summary>
    ''' FiltrPovolenek is opened from three menu items, and only CisloSestavy (0, 401 or 402) tells
    ''' it which of them was used.
    ''' </summary>
    Private Sub VydanéPovolenkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VydanéPovolenkyToolStripMenuItem.Click
        CisloSestavy = 0
        FiltrPovolenek.Show()
    End Sub

    Private Sub SestavyPřehleduBrigádToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavyPřehleduBrigádToolStripMenuItem.Click
        CisloSestavy = 301
        FiltrBrigad.Show()
    End Sub

    ''' <summary>
    ''' The payment records form opens only if payment lookup rows exist for the selected year.
    ''' </summary>
    Private Sub ZáznamyPlatebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZáznamyPlatebToolStripMenuItem.Click
        Call TestCiselnikuPlateb()
        If TestCiselniku = "N" Then Exit Sub
        FiltrPlateb.Show()
    End Sub

    Private Sub VráceníPovolenkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VráceníPovolenkyToolStripMenuItem.Click
        ' MenuAkce is set before KuponPovolenky opens, so the form can read which action started
        ' it.
        MenuAkce = "K"
        KuponPovolenky.Show()
    End Sub

    Private Sub ČlenovéRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČlenovéRSToolStripMenuItem.Click
        FiltrCiselnikRS.Show()
    End Sub

    Private Sub ZáznamyKontrolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZáznamyKontrolToolStripMenuItem.Click
        FiltrKontrolRS.Show()
    End Sub

    Private Sub VráceníVýkazuÚlovkůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VráceníVýkazuÚlovkůToolStripMenuItem.Click
        FiltrUlovku.Show()
    End Sub

    Private Sub PřestupkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PřestupkyToolStripMenuItem.Click
        FiltrPrestupku.Show()
    End Sub

    Private Sub OdpovědnéOsobyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OdpovědnéOsobyToolStripMenuItem.Click
        CiselnikMajetkuOsoby.Show()
    End Sub

    Private Sub MístaUloženíToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MístaUloženíToolStripMenuItem.Click
        CiselnikMajetkuMista.Show()
    End Sub

    Private Sub SkupinyMajetkuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SkupinyMajetkuToolStripMenuItem.Click
        CiselnikMajetekSkupiny.Show()
    End Sub

    ''' <summary>
    ''' Makes a backup by copying the database file byte for byte to the place the user picks; the
    ''' copy carries no extra protection, which the message warns about.
    ''' </summary>
    Private Sub VytvořitZáložníKopiiDatabázeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VytvořitZáložníKopiiDatabázeToolStripMenuItem.Click
        Dim StareJmeno As String
        Dim NoveJmeno As String
        ' Any failure in the dialog or the copy, such as a locked or unwritable file, is caught
        ' and shown with the full exception text.
        Try
            SaveFileDialog1.FileName = "Data17.mdb"
            SaveFileDialog1.Title = "Žáloha databáze"
            SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' pokud vybrán soubor uživatelem, jeho název dočasně uložen
                StareJmeno = AdresaDatabaze
                NoveJmeno = SaveFileDialog1.FileName
                FileCopy(StareJmeno, NoveJmeno)
                MsgBox("Záloha databáze vytvořena na adrese " & vbCr & NoveJmeno & vbCr & "POZOR, tato záloha není zašifrovaná a umožní neoprávněné osobě číst data!")
            Else
                MsgBox("Akce zrušena!")
            End If
        Catch ex As Exception
            MsgBox("Nepodařilo se vytvořit zálohu databáze!" & vbCr & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores a backup by copying the chosen file over the current database file, after two
    ''' separate Yes/No confirmations; answering No to either leaves without changes.
    ''' </summary>
    Private Sub NačístZáložníKopiiDatabázeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NačístZáložníKopiiDatabázeToolStripMenuItem.Click
        Dim StareJmeno As String
        Dim NoveJmeno As String
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Připojení databáze"
            OpenFileDialog1.Filter = "(*.mdb)|*.mdb"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                If MsgBox("VAROVÁNÍ : Touto operací nenávratně ztratíte všechna data aktuální databáze! Opravdu chcete načíst záložní databázi a přepsat jí databázi původní?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                If MsgBox("POSLEDNÍ VAROVÁNÍ : Opravdu přepsat původní databázi databází ze zálohy?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                ' Here the chosen backup is the source and the live database path is the target,
                ' the reverse of the backup handler.
                StareJmeno = OpenFileDialog1.FileName
                NoveJmeno = AdresaDatabaze
                FileCopy(StareJmeno, NoveJmeno)
                MsgBox("Načtení záložní databáze dokončeno!" & vbCrLf & "Nyní bude program, z důvodu výměny dat, ukončen. Spusťte ho znovu.")
                ' The program stops right after the copy, so no open form keeps using data read
                ' from the replaced database.
                Me.Dispose()
                End
            Else
                MsgBox("Načtení databáze zrušeno!")
            End If
        Catch ex As Exception
            MsgBox("Nepodařilo se načíst nebo uložit záložní databázi!" & vbCr & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The two data-transfer menu items open the same VolbaDat form and differ only in the
    ''' VolbaPrenosuDat value, "N" here and "D" in the next handler.
    ''' </summary>
    Private Sub NačístVybranáDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NačístVybranáDataToolStripMenuItem.Click
        VolbaPrenosuDat = "N"
        VolbaDat.Show()
    End Sub

    Private Sub DoplnitVybranáDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DoplnitVybranáDataToolStripMenuItem.Click
        VolbaPrenosuDat = "D"
        VolbaDat.Show()
    End Sub


    Private Sub MimořádnéÚlovkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MimořádnéÚlovkyToolStripMenuItem.Click
        CisloSestavy = 0
        FiltrMimoradnychUlovku.Show()
    End Sub

    ''' <summary>
    ''' KurzorCleni is set to 1 before the lookup check, so it is 1 even when the check fails and
    ''' the member form does not open.
    ''' </summary>
    Private Sub KartyČlenůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KartyČlenůToolStripMenuItem.Click
        KurzorCleni = 1
        Call TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        FiltrClenuSmart.Show()
    End Sub

    Private Sub VyčistitČíselníkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VyčistitČíselníkyToolStripMenuItem.Click
        CisteniCiselniku.Show()
    End Sub

    ''' <summary>
    ''' Members of the 7000..7999 number range only get a notice, for example 7123 warns while 6500
    ''' does not; the export form opens in both cases.
    ''' </summary>
    Private Sub VytvořitExportDatProRaduČRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VytvořitExportDatProRaduČRSToolStripMenuItem.Click
        If LicenceCisloMO >= 7000 And LicenceCisloMO < 8000 Then MsgBox("Tento nástroj je určen pro export dat z MO sdružených v jiném ÚS než ÚS Ostrava přímo pro statistiku Rady ČRS! Pro MO sdružené v ÚS Ostrava je určen nástroj Export dat do ÚS Ostrava!")
        ExportCRSPraha.Show()
    End Sub

    ''' <summary>
    ''' Compaction runs only after the user answers Yes. Closing the other forms is left to the
    ''' user, because the code does not close them itself.
    ''' </summary>
    Private Sub KomprimaceDatabázeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KomprimaceDatabázeToolStripMenuItem.Click
        If MsgBox("Tento nástroj vyčistí databázi a tím ji také zkomprimuje." & vbCrLf & "Během komprimace nesmí být obsah databáze zobrazen na formuláři nebo tiskové sestavě! Z tohoto důvodu uzavřete všechny formuláře a tiskové sestavy!" & vbCrLf & "Chcete provést komprimaci teď?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Call Komprimuj()
        MsgBox("Hotovo!")
    End Sub

    ''' <summary>
    ''' Like the member cards item, this list and the unmet-duties item below need every required
    ''' member lookup table to have rows.
    ''' </summary>
    Private Sub SeznamyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeznamyToolStripMenuItem.Click
        Call TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        FiltrTiskClenu.Show()
    End Sub

    Private Sub NesplněnéPovinnostiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NesplněnéPovinnostiToolStripMenuItem.Click
        Call TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        VolbaNesplnenychPovinnosti.Show()
    End Sub

    Private Sub ZápisBrigádToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZápisBrigádToolStripMenuItem.Click
        ZapisBrigadClenu.Show()
    End Sub

    ''' <summary>
    ''' Copies a licence file chosen by the user into the folder of the database, then stops the
    ''' program, so the new licence data are read on the next start.
    ''' </summary>
    Private Sub NačístLicenciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NačístLicenciToolStripMenuItem.Click
        Dim LicFile As String
        Try
            OpenFileDialog2.FileName = ""
            OpenFileDialog2.Title = "Načtení licence"
            OpenFileDialog1.Filter = "(*.*)|*.*"
            If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
                If MsgBox("POZOR!" & vbCrLf & "Načtením licenčních dat nenávratně přepíšete stávající údaje!" & vbCrLf & "Opravdu načíst?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                ' Cuts the last 10 characters of the database path, which fit a file name such as
                ' Data17.mdb, and appends Licence.17; for example C:\Ryby\Data17.mdb gives
                ' C:\Ryby\Licence.17.
                LicFile = Mid(AdresaDatabaze, 1, (Len(AdresaDatabaze) - 10)) & "Licence.17"
                ' FileCopy replaces an existing licence file at that path; a failed copy falls to
                ' the Catch block and the program keeps running.
                FileCopy(OpenFileDialog2.FileName, LicFile)
                MsgBox("Načtení licenčních údajů dokončeno!" & vbCrLf & "Nyní bude aplikace ukončena a bude třeba ji znovu spustit.")
                End
            Else
                MsgBox("Načtení licenčních údajů bylo zrušeno!")
            End If
        Catch ex As Exception
            MsgBox("Nepodařilo se načíst nebo uložit licenční údaje!" & vbCr & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each report item sets CisloSestavy before showing its form, and the form reads that number
    ''' to pick the report; 302 here, 303 for the work cards below.
    ''' </summary>
    Private Sub SestavaZaPracovištěToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavaZaPracovištěToolStripMenuItem.Click
        CisloSestavy = 302
        TiskoveSestavy.Show()
    End Sub

    Private Sub TiskBrigádníchPrůkazůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskBrigádníchPrůkazůToolStripMenuItem.Click
        CisloSestavy = 303
        FiltrPrukazu.Show()
    End Sub

    Private Sub VydanéPovolenkyToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VydanéPovolenkyToolStripMenuItem1.Click
        CisloSestavy = 401
        FiltrPovolenek.Show()
    End Sub

    Private Sub NevrácenéSumářeÚlovkůADocházekToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NevrácenéSumářeÚlovkůADocházekToolStripMenuItem.Click
        CisloSestavy = 402
        FiltrPovolenek.Show()
    End Sub

    Private Sub SestavaČlenůRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavaČlenůRSToolStripMenuItem.Click
        CisloSestavy = 701
        FiltrTiskClenoveRS.Show()
    End Sub

    Private Sub StatistikckéSestavyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatistikckéSestavyToolStripMenuItem.Click
        CisloSestavy = 702
        FiltrTiskStatistikaRS.Show()
    End Sub

    ''' <summary>
    ''' Payment reports use the same year-bound payment check as the payment records item.
    ''' </summary>
    Private Sub TiskovéSestavyToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles TiskovéSestavyToolStripMenuItem2.Click
        Call TestCiselnikuPlateb()
        If TestCiselniku = "N" Then Exit Sub
        FiltrTiskPlateb.Show()
    End Sub

    Private Sub SestavaMimořádnýchÚlovkůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavaMimořádnýchÚlovkůToolStripMenuItem.Click
        CisloSestavy = 503
        FiltrMimoradnychUlovku.Show()
    End Sub



    Private Sub ExportDatDoÚSOstravaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportDatDoÚSOstravaToolStripMenuItem.Click
        VolbaExportBRIROZA.Show()
    End Sub

    ''' <summary>
    ''' FiltrPrukazu is shared by three items; 130 and 131 here select member cards, and they need
    ''' the member lookup check, while 303 for work cards does not.
    ''' </summary>
    Private Sub AdresaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdresaToolStripMenuItem.Click
        Call TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        CisloSestavy = 130
        FiltrPrukazu.Show()
    End Sub

    Private Sub LegitimaceJménoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LegitimaceJménoToolStripMenuItem.Click
        Call TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        CisloSestavy = 131
        FiltrPrukazu.Show()
    End Sub

    ''' <summary>
    ''' Every attempt to close the main window first shows the closing dialog modally, the same
    ''' dialog as the Konec menu item.
    ''' </summary>
    Private Sub Hlavni_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        KonecProgramu.ShowDialog()
    End Sub

    ''' <summary>
    ''' The stocking plan and fish stocking items open the same filter form with CisloSestavy 901 or
    ''' 911; the management overview uses a different print form with 921.
    ''' </summary>
    Private Sub ZarybňovacíPlánToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZarybňovacíPlánToolStripMenuItem.Click
        CisloSestavy = 901
        FiltrZarybnovaciPlan.Show()
    End Sub

    Private Sub NasazeníRybToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NasazeníRybToolStripMenuItem.Click
        CisloSestavy = 911
        FiltrZarybnovaciPlan.Show()
    End Sub

    Private Sub PřehledHospodařeníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PřehledHospodařeníToolStripMenuItem.Click
        CisloSestavy = 921
        FiltrTiskZarybnovaciPlan.Show()
    End Sub

    Private Sub OtevřiWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OtevřiWebToolStripMenuItem.Click
        ' Without a program to open the address Process.Start throws; the user gets a message.
        Try
            System.Diagnostics.Process.Start("www.vyvojar.example")
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít webové stránky www.vyvojar.example!" & vbCr & ex.Message)
        End Try
    End Sub

    Private Sub OtevřiPříručkuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OtevřiPříručkuToolStripMenuItem.Click
        ' The relative path is resolved against the current working directory, and the file opens
        ' in its associated program. Without the file or such a program Process.Start throws; the
        ' user gets a message.
        Try
            System.Diagnostics.Process.Start("Manual.pdf")
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít příručku Manual.pdf!" & vbCr & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The three print layout items each open their own settings form, with no shared value set
    ''' first.
    ''' </summary>
    Private Sub PovolenkaČRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PovolenkaČRToolStripMenuItem.Click
        NastaveniPotiskuPovolenkyCRS.Show()
    End Sub

    Private Sub PovolenkaMRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PovolenkaMRSToolStripMenuItem.Click
        NastaveniPotiskuPovolenkyMRS.Show()
    End Sub

    Private Sub PrůkazkaČRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrůkazkaČRSToolStripMenuItem.Click
        NastaveniPotiskuPrukazkyCRS.Show()
    End Sub

    ''' <summary>
    ''' Opens the catch import form directly, with no lookup check and no shared value set.
    ''' </summary>
    Private Sub ÚlovkyToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ÚlovkyToolStripMenuItem1.Click
        ImportBRIROZAUlovkyCelosvazoveVlastni.Show()
    End Sub

End Class
