' Event handlers for the member card form that open the member service window, print passes, the
' card sheet and envelope addresses, switch to other member forms, and keep derived fields in step
' with the card on screen. CleniBindingSource.CurrentChanged drives the display: it reads a
' settings flag once, then fills or clears the card and loads the member's photo. Print actions
' put a Jet SQL query into SQLFiltrPrukazu or SQLTiskAdresy, and a number into CisloSestavy,
' before showing the print form. KurzorCleni records which search control had focus so Activated
' can return focus there when the form comes back.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class KartyClenu
    Inherits System.Windows.Forms.Form

    Private Sub ObsluhaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObsluhaToolStripMenuItem.Click
        ' Focus is recorded before anything else runs or the form closes, so KartyClenu_Activated
        ' can later put the cursor back: 1 is the surname combo, 2 the card number combo, 3 the
        ' reader box.
        If ComboBoxHledejPrijmeni.Focused = True Then KurzorCleni = 1
        If ComboBoxHledejCisloLegitimace.Focused = True Then KurzorCleni = 2
        If TextBoxCtecka.Focused = True Then KurzorCleni = 3
        UpdateDatabaseObsluha()
        ' A card without a number yet (empty label) stops here, before any of the checks below.
        Try
            HledanyClenID = CLng(CisloLegitimaceLabel.Text)
        Catch ex As Exception
            MsgBox("Nelze otevřít obsluhu člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        TestCiselnikuPlateb()
        ' The service window opens only when TestCiselniku is not "N" after TestCiselnikuPlateb
        ' has run; otherwise the handler ends and this form stays open.
        If TestCiselniku <> "N" Then
            PrenosListekCislo = ListekCisloTextBox.Text
            PrenosListekVydal = ListekVydalComboBox.Text
            PrenosListekPlatnost = ListekPlatnostTextBox.Text
            ' A birth date that CDate cannot parse stops the handler before the service window is
            ' shown and before the card position is stored.
            Try
                PrenosDatumNarozeni = CDate(DatumNarozeniTextBox.Text)
            Catch ex As Exception
                MsgBox("Chyba v datu narození člena - nelze pokračovat")
                Exit Sub
            End Try
            PoziceKarty = CleniBindingSource.Position
            ' The window is shown first and its labels are filled afterwards. Example: titles
            ' "Ing." and "Ph.D." with "Jan Novák" give "Ing. Jan Novák, Ph.D."; with no titles
            ' only "Jan Novák" is added.
            Obsluha.Show()
            Obsluha.LabelLegitimace.Text = CisloLegitimaceLabel.Text
            If Trim(TitulPredTextBox.Text) <> "" Then Obsluha.LabelClen.Text = TitulPredTextBox.Text & " "
            Obsluha.LabelClen.Text = Obsluha.LabelClen.Text & JmenoTextBox.Text & " "
            Obsluha.LabelClen.Text = Obsluha.LabelClen.Text & PrijmeniTextBox.Text
            If Trim(TitulZaTextBox.Text) <> "" Then Obsluha.LabelClen.Text = Obsluha.LabelClen.Text & ", " & TitulZaTextBox.Text
            ' The address is built as "street number, town, postcode", and the town and postcode
            ' parts are skipped when blank.
            Obsluha.LabelAdresa.Text = Obsluha.LabelAdresa.Text & UliceTextBox.Text & " " & CPTextBox.Text
            If Trim(MestoTextBox.Text) <> "" Then Obsluha.LabelAdresa.Text = Obsluha.LabelAdresa.Text & ", " & MestoTextBox.Text
            If Trim(PSCTextBox.Text) <> "" Then Obsluha.LabelAdresa.Text = Obsluha.LabelAdresa.Text & ", " & PSCTextBox.Text
            KontrolaPovinnosti()
            ' This form closes only after the service window has its data and KontrolaPovinnosti
            ' has run.
            Me.Close()
        End If
    End Sub

    Private Sub ListekVydalComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListekVydalComboBox.TextChanged
        Try
            ' Text over 50 characters is cut to its first 50. Setting Text raises TextChanged
            ' again, but the second pass finds 50 characters and changes nothing, so it does not
            ' loop.
            If Len(ListekVydalComboBox.Text) > 50 Then
                ListekVydalComboBox.Text = Mid(ListekVydalComboBox.Text, 1, 50)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CisloLegitimaceLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CisloLegitimaceLabel.Click
        ' An empty number label marks the card as new ("A"). A saved card ("N") is written through
        ' UpdateDatabase before the dialog opens, so the dialog works on stored data.
        If CisloLegitimaceLabel.Text = "" Then
            NoveCisloLegitimace = "A"c
        Else
            NoveCisloLegitimace = "N"c
        End If
        If NoveCisloLegitimace = "N" Then
            UpdateDatabase()
        End If
        ' The current number is handed to the dialog before ShowDialog, which blocks until the
        ' dialog closes.
        NovaLegitimace.LabelPuvodniCislo.Text = CisloLegitimaceLabel.Text
        NovaLegitimace.ShowDialog()
    End Sub

    Private Sub CleniBindingSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleniBindingSource.CurrentChanged
        ' VyhledaniParametru makes the Parametr1 setting read from the first row of Nastaveni only
        ' once. Later card changes reuse AktivaceParametr1 without opening the database again.
        If VyhledaniParametru = False Then
            Dim SpojeniProDataSet As New OleDb.OleDbConnection
            Dim cestaProSpojeni1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
            Dim cestaProSpojeni2 As String = "Data Source = " & AdresaDatabaze
            SpojeniProDataSet.ConnectionString = cestaProSpojeni1 & cestaProSpojeni2
            Dim Adapter1 As New OleDb.OleDbDataAdapter("SELECT Parametr1 FROM Nastaveni", SpojeniProDataSet)
            Dim DataTab1 As New DataTable
            ' Fill opens the closed connection itself and closes it again when it finishes, so no
            ' explicit Open or Close is needed.
            Adapter1.Fill(DataTab1)
            AktivaceParametr1 = CBool(DataTab1.Rows(0)("Parametr1"))
            VyhledaniParametru = True
        End If
        Try
            ' The card is read through the binding source view, so removed cards, sorting and
            ' filtering do not shift it. An empty or null card number makes CLng throw, and the
            ' catch then clears the card.
            HledanaLegitimace = CLng(CType(CleniBindingSource.Current, DataRowView)("Legitimace"))
            ' When AktivaceParametr1 is True, SmazaniDat runs for every card, and DoplneniDat runs
            ' only when the setting is off and the card has a number.
            If AktivaceParametr1 = False And CType(CleniBindingSource.Current, DataRowView)("Legitimace").ToString <> "" Then
                DoplneniDat()
            Else
                SmazaniDat()
            End If
        Catch ex As Exception
            SmazaniDat()
        End Try
        ' The previous photo is cleared first, so a member without a photo file shows an empty box
        ' and not the last member's picture.
        PictureBox1.Image = Nothing
        Try
            ' Loaded at once: Mono's background load of ImageLocation never finishes on the first card
            ' shown, and its image loader needs the system's own path separators.
            PictureBox1.Load((Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "Foto\" & CType(CleniBindingSource.Current, DataRowView)("Legitimace") & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BrigádníPrůkazToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrigádníPrůkazToolStripMenuItem.Click
        ' The SWITCH covers the four cases of front and back title being present or blank,
        ' producing full name and surname with titles. Letopocet is appended to the year columns,
        ' for example BrigadniOmezeni2024 when it holds 2024, and the result is aliased back to a
        ' fixed name.
        SQLFiltrPrukazu = "SELECT Legitimace, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS CeleJmeno, Jmeno, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni + ', ' + TitulZa)) AS CelePrijmeni, DatumNarozeni, BrigadniOmezeni" & Letopocet & " AS BrigadniOmezeni, ClenOdRoku, VekovaSkupina" & Letopocet & " AS VekovaSkupina, Skupina" & Letopocet & " AS SkupinaClenu FROM Cleni WHERE Cleni.Legitimace = " & CisloLegitimaceLabel.Text
        ' The query and CisloSestavy are both set before TiskoveSestavy.Show, so they are in place
        ' when that form is shown.
        CisloSestavy = 303
        TiskoveSestavy.Show()
    End Sub

    Private Sub VšechnyKartyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VšechnyKartyToolStripMenuItem.Click
        ' For a form shown without ShowDialog, Close disposes it. If a FormClosing handler cancels
        ' the close, the form is not disposed and the next form is not opened.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrClenuVse.Show()
    End Sub

    Private Sub TextBoxCtecka_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCtecka.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Find returns the row index in the binding source or -1. The index is converted with
            ' CInt because Position is an Integer.
            Dim Hledani As Long = CleniBindingSource.Find("Legitimace", TextBoxCtecka.Text)
            If Hledani > -1 Then
                CleniBindingSource.Position = CInt(Hledani)
            Else
                MsgBox("Hledané číslo legitimace nebylo nalezeno!")
            End If
            ' The box is emptied after every Enter, found or not, so the next scan starts from an
            ' empty box.
            TextBoxCtecka.Text = ""
        End If
    End Sub

    Private Sub DatumNarozeniTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatumNarozeniTextBox.TextChanged
        Try
            ' The age is shown only for text of at least 8 characters, such as "1.1.2000", and a
            ' year after 1910. Anything unparsable ends in the catch and shows "Err".
            If Len(DatumNarozeniTextBox.Text) >= 8 And CDate(DatumNarozeniTextBox.Text).Year > 1910 Then
                ' DateDiff with "yyyy" counts calendar year boundaries and ignores the birthday.
                ' Someone born 31.12.2000 shows 24 on 1.1.2024.
                LabelVekClena.Text = CStr(DateDiff("yyyy", CDate(DatumNarozeniTextBox.Text), Today.Date))
            Else
                LabelVekClena.Text = "Err"
            End If
        Catch ex As Exception
            LabelVekClena.Text = "Err"
        End Try
    End Sub

    Private Sub NálepkaČlenskéhoPrůkazuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NálepkaČlenskéhoPrůkazuToolStripMenuItem.Click
        ' STR turns the number columns into text for the label report. The address columns join
        ' street with "č.p." and number, and town with postcode.
        SQLFiltrPrukazu = "SELECT STR(Legitimace) AS Legitimace, NULL AS Foto, Jmeno AS CeleJmeno, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni + ', ' + TitulZa)) AS CelePrijmeni, DatumNarozeni, BrigadniOmezeni" & Letopocet & " AS BrigadniOmezeni, STR(ClenOdRoku) AS ClenOdRoku, VekovaSkupina" & Letopocet & " AS VekovaSkupina, Skupina" & Letopocet & " AS SkupinaClenu, (Ulice + ' č.p. ' + CP) AS UliceCP, (Mesto + ', ' + STR(PSC)) AS MestoPSC FROM Cleni WHERE Cleni.Legitimace = " & CisloLegitimaceLabel.Text
        CisloSestavy = 151
        ' The query is built before the number check, but an unsaved card exits here before
        ' TiskoveSestavy is shown.
        Try
            HledanyClenID = CLng(CisloLegitimaceLabel.Text)
        Catch ex As Exception
            MsgBox("Nelze tisknout nálepku průkazu člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try

        TiskoveSestavy.Show()
    End Sub

    Private Sub KartaČlenaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KartaČlenaToolStripMenuItem.Click
        Try
            HledanyClenID = CLng(CisloLegitimaceLabel.Text)
        Catch ex As Exception
            MsgBox("Nelze tisknout kartu člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        ' The card sheet lists the year columns 2014 to 2025. Znamka flags become 'Ano' or 'NE',
        ' and subqueries add up brigade hours, count permits not returned, and total catch
        ' kilograms per year. The subqueries filter on HledanaLegitimace, taken from the current
        ' row in CurrentChanged, while the main WHERE uses HledanyClenID parsed from the label
        ' just above. A year with no rows gives NULL from SUM and 0 from Count.
        SQLFiltrPrukazu = "SELECT Legitimace, TitulPred, Jmeno, Prijmeni, TitulZa, DatumNarozeni, ClenOdRoku, Email, Telefon, Ulice, CP, Mesto, PSC, BrigadniVyuziti, ListekVydal, ListekCislo, ListekPlatnost, Skupina2014, Skupina2015, Skupina2016, Skupina2017, Skupina2018, Skupina2019, Skupina2020, Skupina2021, Skupina2022, Skupina2023, Skupina2024, Skupina2025, VekovaSkupina2014, VekovaSkupina2015, VekovaSkupina2016, VekovaSkupina2017, VekovaSkupina2018, VekovaSkupina2019, VekovaSkupina2020, VekovaSkupina2021, VekovaSkupina2022, VekovaSkupina2023, VekovaSkupina2024, VekovaSkupina2025, StavClenstvi2014, StavClenstvi2015, StavClenstvi2016, StavClenstvi2017, StavClenstvi2018, StavClenstvi2019, StavClenstvi2020, StavClenstvi2021, StavClenstvi2022, StavClenstvi2023, StavClenstvi2024, StavClenstvi2025, BrigadniOmezeni2014, BrigadniOmezeni2015, BrigadniOmezeni2016, BrigadniOmezeni2017, BrigadniOmezeni2018, BrigadniOmezeni2019, BrigadniOmezeni2020, BrigadniOmezeni2021, BrigadniOmezeni2022, BrigadniOmezeni2023, BrigadniOmezeni2024, BrigadniOmezeni2025, SWITCH(Znamka2014 = True, 'Ano', Znamka2014 = False, 'NE') AS Znamka2014, SWITCH(Znamka2015 = True, 'Ano', Znamka2015 = False, 'NE') AS Znamka2015, SWITCH(Znamka2016 = True, 'Ano', Znamka2016 = False, 'NE') AS Znamka2016, SWITCH(Znamka2017 = True, 'Ano', Znamka2017 = False, 'NE') AS Znamka2017, SWITCH(Znamka2018 = True, 'Ano', Znamka2018 = False, 'NE') AS Znamka2018, SWITCH(Znamka2019 = True, 'Ano', Znamka2019 = False, 'NE') AS Znamka2019, SWITCH(Znamka2020 = True, 'Ano', Znamka2020 = False, 'NE') AS Znamka2020, SWITCH(Znamka2021 = True, 'Ano', Znamka2021 = False, 'NE') AS Znamka2021, SWITCH(Znamka2022 = True, 'Ano', Znamka2022 = False, 'NE') AS Znamka2022, SWITCH(Znamka2023 = True, 'Ano', Znamka2023 = False, 'NE') AS Znamka2023, SWITCH(Znamka2024 = True, 'Ano', Znamka2024 = False, 'NE') AS Znamka2024, SWITCH(Znamka2025 = True, 'Ano', Znamka2025 = False, 'NE') AS Znamka2025, NULL AS Foto, (SELECT SUM(Hodiny) FROM Brigady WHERE Rok = 2014 AND IDClena = " & HledanaLegitimace & ") AS Brigady2014, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2015 AND IDClena = " & HledanaLegitimace & ") As Brigady2015, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2016 AND IDClena = " & HledanaLegitimace & ") As Brigady2016, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2017 AND IDClena = " & HledanaLegitimace & ") As Brigady2017, (Select SUM(Hodiny) FROM Brigady WHERE ROK = 2018 AND IDClena = " & HledanaLegitimace & ") As Brigady2018, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2019 AND IDClena = " & HledanaLegitimace & ") As Brigady2019, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2020 AND IDClena = " & HledanaLegitimace & ") As Brigady2020, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2021 AND IDClena = " & HledanaLegitimace & ") As Brigady2021, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2022 AND IDClena = " & HledanaLegitimace & ") As Brigady2022, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2023 AND IDClena = " & HledanaLegitimace & ") As Brigady2023, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2024 AND IDClena = " & HledanaLegitimace & ") As Brigady2024, (Select SUM(Hodiny) FROM Brigady WHERE Rok = 2025 AND IDClena = " & HledanaLegitimace & ") As Brigady2025, (Select Count(ID) FROM Povolenky WHERE Rok = 2014 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2014, (Select Count(ID) FROM Povolenky WHERE Rok = 2015 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2015, (Select Count(ID) FROM Povolenky WHERE Rok = 2016 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2016, (Select Count(ID) FROM Povolenky WHERE Rok = 2017 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2017, (Select Count(ID) FROM Povolenky WHERE Rok = 2018 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2018, (Select Count(ID) FROM Povolenky WHERE Rok = 2019 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2019, (Select Count(ID) FROM Povolenky WHERE Rok = 2020 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2020, (Select Count(ID) FROM Povolenky WHERE Rok = 2021 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2021, (Select Count(ID) FROM Povolenky WHERE Rok = 2022 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2022, (Select Count(ID) FROM Povolenky WHERE Rok = 2023 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2023, (Select Count(ID) FROM Povolenky WHERE Rok = 2024 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2024, (Select Count(ID) FROM Povolenky WHERE Rok = 2025 AND IDClena = " & HledanaLegitimace & " And Vraceno = False) As Povolenky2025, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2014 AND IDClena = " & HledanaLegitimace & ") As Ulovky2014, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2015 AND IDClena = " & HledanaLegitimace & ") As Ulovky2015, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2016 AND IDClena = " & HledanaLegitimace & ") As Ulovky2016, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2017 AND IDClena = " & HledanaLegitimace & ") As Ulovky2017, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2018 AND IDClena = " & HledanaLegitimace & ") As Ulovky2018, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2019 AND IDClena = " & HledanaLegitimace & ") As Ulovky2019, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2020 AND IDClena = " & HledanaLegitimace & ") As Ulovky2020, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2021 AND IDClena = " & HledanaLegitimace & ") As Ulovky2021, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2022 AND IDClena = " & HledanaLegitimace & ") As Ulovky2022, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2023 AND IDClena = " & HledanaLegitimace & ") As Ulovky2023, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2024 AND IDClena = " & HledanaLegitimace & ") As Ulovky2024, (Select SUM(CelkemKG) FROM Ulovky WHERE Rok = 2025 AND IDClena = " & HledanaLegitimace & ") As Ulovky2025 FROM Cleni WHERE Cleni.Legitimace = " & HledanyClenID
        CisloSestavy = 152
        TiskoveSestavy.Show()
    End Sub

    Private Sub KartyClenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time this form is activated it closes ZpracovaniDat and puts focus back where
        ' KurzorCleni says. Any value other than 1, 2 or 3 leaves focus where it is.
        ZpracovaniDat.Close()
        Select Case KurzorCleni
            Case 1
                ComboBoxHledejPrijmeni.Focus()
            Case 2
                ComboBoxHledejCisloLegitimace.Focus()
            Case 3
                TextBoxCtecka.Focus()
        End Select
    End Sub

    Private Sub AdresaNaObálkuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdresaNaObálkuToolStripMenuItem.Click
        ' In Jet SQL, & treats NULL as empty, while + yields NULL if either side is NULL. So a
        ' missing house number blanks the whole street line, but a missing town leaves the other
        ' lines in place.
        SQLTiskAdresy = "SELECT (TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) & CHR(13) & CHR(10) & Ulice + ' ' + CP & CHR(13) & CHR(10) & Mesto & CHR(13) & CHR(10) & PSC) AS AdresaDoruceni From Cleni WHERE Legitimace = " & CisloLegitimaceLabel.Text
        ' AdresaDoruceni is built separately from the text boxes as it stands on screen, and needs
        ' no saved record. With no back title the name line ends in a space, for example "Jan
        ' Novák " followed by street, town and postcode lines.
        AdresaDoruceni = Trim(TitulPredTextBox.Text)
        If Trim(AdresaDoruceni) <> "" Then AdresaDoruceni = AdresaDoruceni & " "
        AdresaDoruceni = AdresaDoruceni & Trim(JmenoTextBox.Text) & " " & Trim(PrijmeniTextBox.Text) & " " & Trim(TitulZaTextBox.Text) & vbCrLf & Trim(UliceTextBox.Text) & " " & Trim(CPTextBox.Text) & vbCrLf & Trim(MestoTextBox.Text) & vbCrLf & Trim(PSCTextBox.Text)
        VolbaObalky.Show()
    End Sub

    Private Sub DalšíVSítiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DalšíVSítiToolStripMenuItem.Click
        Me.Close()
        ' Same close-then-check order as for all cards: FiltrClenaSit opens only if this form
        ' really closed.
        If Not IsDisposed Then Exit Sub
        FiltrClenaSit.Show()
    End Sub

    Private Sub VěkovéSkupinyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VěkovéSkupinyToolStripMenuItem1.Click
        ' ZavriTo runs before the settings dialog opens modally.
        ZavriTo()
        NastaveniVekovychSkupin.ShowDialog()
    End Sub

    Private Sub PřenosNastaveníToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PřenosNastaveníToolStripMenuItem1.Click
        ' ZavriTo runs first here too, before the modal dialog for moving member settings is
        ' shown.
        ZavriTo()
        PrenosNastaveniClenu.ShowDialog()
    End Sub
End Class
