' Runs the menu and button actions on the member card form and keeps keyboard input on the card's
' fields orderly. Most handlers take the card number from CisloLegitimaceLabel or the bound
' current row and store it, or a query built from it, in shared values such as HledanyClenID,
' PrenosClena, SQLFiltrPrukazu, SQLMimoradneUlovky and CisloSestavy. They then open another form,
' so those values are always assigned before Show or ShowDialog. AnonymizacePMU writes directly to
' the Access database through Jet. The key handlers move focus between fields by their numeric Tag
' and stop typing into the yearly combo boxes.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Spire.BarCode
Imports System.Runtime.InteropServices
Partial Public Class KartyClenu
    Inherits System.Windows.Forms.Form

    Private Sub ZáznamVráceníVýkazuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZáznamVráceníVýkazuToolStripMenuItem.Click
        'Kontrola dokončení založení nového člena
        Try
            ' Any failure while reading the current bound row jumps to the message below and
            ' leaves the dialog closed, for example when there is no current row.
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView)("Legitimace")
            ' The text has the form "card, TitulPred Jmeno Prijmeni, TitulZa"; with both titles
            ' empty it keeps a double space after the first comma and ends with ", ".
            PrenosClena = CType(CleniBindingSource.Current, DataRowView)("Legitimace") & ", " _
            & CType(CleniBindingSource.Current, DataRowView)("TitulPred") & " " _
            & CType(CleniBindingSource.Current, DataRowView)("Jmeno") & " " _
            & CType(CleniBindingSource.Current, DataRowView)("Prijmeni") & ", " _
            & CType(CleniBindingSource.Current, DataRowView)("TitulZa")
        Catch ex As Exception
            MsgBox("Nelze otevřít formulář pro editaci vrácení výkazu úlovků a docházek člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        ' The dialog is modal, so HledanyClenID and PrenosClena stay as set here until it closes.
        ZaznamVraceniVykazuUlovkuDochazek.ShowDialog()
    End Sub
    Private Sub ČRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČRSToolStripMenuItem.Click
        ' CelePrijmeni is chosen by four SWITCH cases: no titles gives Prijmeni, only TitulZa
        ' gives "Prijmeni, TitulZa", only TitulPred gives "TitulPred Prijmeni", and both give
        ' "TitulPred Prijmeni, TitulZa". CeleJmeno does the same with Jmeno before Prijmeni. The
        ' yearly columns are picked by appending Letopocet, so Letopocet 2024 reads
        ' BrigadniOmezeni2024 under the fixed alias BrigadniOmezeni. The label text goes into the
        ' WHERE clause unquoted, as a number.
        SQLFiltrPrukazu = "SELECT STR(Legitimace) AS Legitimace, Jmeno, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') " _
                & "AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni, " _
                & "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni + ', ' + TitulZa)) AS CelePrijmeni, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') " _
                & "AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR " _
                & "TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), " _
                & "TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS CeleJmeno, DatumNarozeni, BrigadniOmezeni" & Letopocet & " AS BrigadniOmezeni, STR(ClenOdRoku) AS ClenOdRoku, VekovaSkupina" _
                & Letopocet & " AS VekovaSkupina, Skupina" & Letopocet & " AS SkupinaClenu, (Ulice + ' č.p. ' + CP) AS UliceCP, (Mesto + ', ' + STR(PSC)) AS MestoPSC, (Ulice + ' č.p. ' + CP + ', ' " _
                & "+ Mesto + ', ' + STR(PSC)) AS CelaAdresa FROM Cleni WHERE Cleni.Legitimace = " & CisloLegitimaceLabel.Text
        ' The report form reads this number together with SQLFiltrPrukazu, so both are set before
        ' it is shown.
        CisloSestavy = 150
        TiskoveSestavy.Show()
    End Sub
    Private Sub MRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MRSToolStripMenuItem.Click
        ' The query is identical to the one in ČRSToolStripMenuItem_Click, and only CisloSestavy
        ' differs, so a change to one query needs the same change here.
        SQLFiltrPrukazu = "SELECT STR(Legitimace) AS Legitimace, Jmeno, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') " _
                & "AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni, " _
                & "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni + ', ' + TitulZa)) AS CelePrijmeni, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') " _
                & "AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR " _
                & "TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), " _
                & "TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS CeleJmeno, DatumNarozeni, BrigadniOmezeni" & Letopocet & " AS BrigadniOmezeni, STR(ClenOdRoku) AS ClenOdRoku, VekovaSkupina" _
                & Letopocet & " AS VekovaSkupina, Skupina" & Letopocet & " AS SkupinaClenu, (Ulice + ' č.p. ' + CP) AS UliceCP, (Mesto + ', ' + STR(PSC)) AS MestoPSC, (Ulice + ' č.p. ' + CP + ', ' " _
                & "+ Mesto + ', ' + STR(PSC)) AS CelaAdresa FROM Cleni WHERE Cleni.Legitimace = " & CisloLegitimaceLabel.Text
        CisloSestavy = 153
        TiskoveSestavy.Show()
    End Sub
    Private Sub ButtonData_Click(sender As Object, e As EventArgs) Handles ButtonData.Click
        SmazaniDat()
        ' SmazaniDat always runs before DoplneniDat on this button.
        DoplneniDat()
    End Sub
    Private Sub BýtInformovánToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BýtInformovánToolStripMenuItem.Click
        Try
            ' If this assignment throws, for instance when the label text cannot be converted to
            ' the type of HledanyClenID, the card counts as unsaved and nothing is printed.
            HledanyClenID = CisloLegitimaceLabel.Text
        Catch ex As Exception
            MsgBox("Nelze tisknout údaje člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        ' Yes/no columns become 'Ano' or 'NE' through SWITCH, and a Null value matches neither
        ' case, so SWITCH yields Null. The yearly columns 2014 to 2025 are listed one by one, so
        ' each new year needs its columns added here. Foto is returned as a NULL column, so the
        ' report gets the field without image data.
        SQLFiltrPrukazu = "SELECT Legitimace, TitulPred, Jmeno, Prijmeni, TitulZa, DatumNarozeni, ClenOdRoku, Email, Telefon, Ulice, CP, Mesto, PSC, BrigadniVyuziti, ListekVydal, ListekCislo, ListekPlatnost, " _
        & "Upozorneni, Skupina2014, Skupina2015, Skupina2016, Skupina2017, Skupina2018, Skupina2019, Skupina2020, Skupina2021, Skupina2022, Skupina2023, Skupina2024, Skupina2025, VekovaSkupina2014, VekovaSkupina2015, VekovaSkupina2016, VekovaSkupina2017, " _
        & "VekovaSkupina2018, VekovaSkupina2019, VekovaSkupina2020, VekovaSkupina2021, VekovaSkupina2022, VekovaSkupina2023, VekovaSkupina2024, VekovaSkupina2025, StavClenstvi2014, StavClenstvi2015, StavClenstvi2016, StavClenstvi2017, StavClenstvi2018, StavClenstvi2019, " _
        & "StavClenstvi2020, StavClenstvi2021, StavClenstvi2022, StavClenstvi2023, StavClenstvi2024, StavClenstvi2025, BrigadniOmezeni2014, BrigadniOmezeni2015, BrigadniOmezeni2016, BrigadniOmezeni2017, BrigadniOmezeni2018, BrigadniOmezeni2019, BrigadniOmezeni2020, " _
        & "BrigadniOmezeni2021, BrigadniOmezeni2022, BrigadniOmezeni2023, BrigadniOmezeni2024, BrigadniOmezeni2025, SWITCH(PlatceBrigad = True, 'Ano', PlatceBrigad = False, 'NE') AS PlatceBrigad, SWITCH(Zena = True, 'Ano', Zena = False, 'NE') AS Zena, " _
        & "SWITCH(Znamka2014 = True, 'Ano', Znamka2014 = False, 'NE') AS Znamka2014, SWITCH(Znamka2015 = True, 'Ano', Znamka2015 = False, 'NE') AS Znamka2015, SWITCH(Znamka2016 = True, 'Ano', Znamka2016 = False, 'NE') AS Znamka2016, " _
        & "SWITCH(Znamka2017 = True, 'Ano', Znamka2017 = False, 'NE') AS Znamka2017, SWITCH(Znamka2018 = True, 'Ano', Znamka2018 = False, 'NE') AS Znamka2018, SWITCH(Znamka2019 = True, 'Ano', Znamka2019 = False, 'NE') AS Znamka2019, SWITCH(Znamka2020 = True, " _
        & "'Ano', Znamka2020 = False, 'NE') AS Znamka2020, SWITCH(Znamka2021 = True, 'Ano', Znamka2021 = False, 'NE') AS Znamka2021, SWITCH(Znamka2022 = True, 'Ano', Znamka2022 = False, 'NE') AS Znamka2022, SWITCH(Znamka2023 = True, 'Ano', Znamka2023 = False, " _
        & "'NE') AS Znamka2023, SWITCH(Znamka2024 = True, 'Ano', Znamka2024 = False, 'NE') AS Znamka2024, SWITCH(Znamka2025 = True, 'Ano', Znamka2025 = False, 'NE') AS Znamka2025, NULL AS Foto FROM Cleni WHERE Cleni.Legitimace = " & HledanyClenID
        CisloSestavy = 160
        TiskoveSestavy.Show()
    End Sub

    Private Sub KartaČlenaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KartaČlenaToolStripMenuItem1.Click
        BytVymazan.ShowDialog()
    End Sub
    Private Sub AnonymizacePMU()
        ' Anonymizace stays 0 only if both updates run without an exception; any failure sets it
        ' to 1.
        Dim Odpoved As MsgBoxResult
        Dim Anonymizace As Integer = 0
        Odpoved = MsgBox("Je připraveno přepsání držitele, jeho trvalého bydliště a roku narození anonymními úaji v záznamech vydaných povolenek a jména lovce v záznamech mimořádných úlovků s číslem legitimace " & HledanyClenID & "." & vbNewLine & "Mám akci provést?", MsgBoxStyle.YesNo)
        ' Either No answer ends the method before any connection is made, so nothing is changed.
        If Odpoved = MsgBoxResult.No Then Exit Sub
        Odpoved = MsgBox("Poslední varování před anonymizací dat vydaných povolenek a mimořádných úlovků spojených s číslem legitimace " & HledanyClenID & "." & vbNewLine & "Mám akci dokončit?", MsgBoxStyle.YesNo)
        If Odpoved = MsgBoxResult.No Then Exit Sub
        Dim OLESpojeni As New OleDbConnection
        Dim ConnS As String
        Dim OLEProvider As String
        ' Jet 4.0 opens Access database files and is available only to 32-bit processes, so
        ' AdresaDatabaze must be the path of such a file.
        OLEProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0" & ";"
        ConnS = "Data Source = " & AdresaDatabaze
        OLESpojeni.ConnectionString = OLEProvider & ConnS
        ' Fill runs the UPDATE even though it returns no rows. The adapter opens the closed
        ' connection itself and closes it again, so no explicit Open or Close is needed.
        Dim adp As New OleDbDataAdapter("UPDATE MimoradneUlovky SET Lovec = 'Lovec' WHERE IDClena = " & HledanyClenID, OLESpojeni)
        Dim dt As New DataTable
        Try
            adp.Fill(dt)
        Catch ex As Exception
            Anonymizace = 1
        End Try
        ' Only the birth year is kept: a date of 15.6.1980 becomes the string '1.1.1980' through
        ' Access's & concatenation. This update runs even when the previous one failed, so an
        ' error message can follow a partly done anonymisation.
        adp = New OleDbDataAdapter("UPDATE Povolenky SET Drzitel = 'Držitel', Adresa = 'Trvalé bydlistě', DatumNarozeni = '1.1.' & YEAR(DatumNarozeni) WHERE IDClena = " & HledanyClenID, OLESpojeni)
        dt = New DataTable
        Try
            adp.Fill(dt)
        Catch ex As Exception
            Anonymizace = 1
        End Try
        ' A single message reports the outcome of both updates together.
        If Anonymizace = 0 Then
            MsgBox("Anonymizace dokončena!")
        Else
            MsgBox("Při anonymizaci došlo k chybě!")
        End If
    End Sub
    Private Sub PovolenkyÚlovkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PovolenkyÚlovkyToolStripMenuItem.Click
        Try
            ' AnonymizacePMU reads HledanyClenID in its messages and WHERE clauses, so it is set
            ' here first.
            HledanyClenID = CisloLegitimaceLabel.Text
        Catch ex As Exception
            MsgBox("Nelze anonymizovat povolenky a úlovky člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        AnonymizacePMU()
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Lists the exceptional catches recorded under the shown card number, sorted by Ryba, then
        ' Hmotnost, then Delka, and opens the form without blocking this one.
        SQLMimoradneUlovky = "SELECT * FROM MimoradneUlovky WHERE IDClena = " & CisloLegitimaceLabel.Text & " ORDER BY Ryba, Hmotnost, Delka"
        MimoradneUlovky.Show()
    End Sub
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) _
        Handles TitulPredTextBox.KeyDown, JmenoTextBox.KeyDown, PrijmeniTextBox.KeyDown, TitulZaTextBox.KeyDown, DatumNarozeniTextBox.KeyDown, MestoTextBox.KeyDown,
        TelefonTextBox.KeyDown, EmailTextBox.KeyDown, UliceTextBox.KeyDown, ListekPlatnostTextBox.KeyDown, ListekCisloTextBox.KeyDown, ListekVydalComboBox.KeyDown,
        StavClenstvi2025ComboBox.KeyDown, StavClenstvi2024ComboBox.KeyDown, StavClenstvi2023ComboBox.KeyDown, StavClenstvi2022ComboBox.KeyDown, StavClenstvi2021ComboBox.KeyDown,
        StavClenstvi2020ComboBox.KeyDown, StavClenstvi2019ComboBox.KeyDown, VekovaSkupina2025ComboBox.KeyDown, VekovaSkupina2024ComboBox.KeyDown, VekovaSkupina2023ComboBox.KeyDown,
        VekovaSkupina2022ComboBox.KeyDown, VekovaSkupina2021ComboBox.KeyDown, VekovaSkupina2020ComboBox.KeyDown, VekovaSkupina2019ComboBox.KeyDown, Skupina2025ComboBox.KeyDown,
        Skupina2024ComboBox.KeyDown, Skupina2023ComboBox.KeyDown, Skupina2022ComboBox.KeyDown, Skupina2021ComboBox.KeyDown, Skupina2020ComboBox.KeyDown, Skupina2019ComboBox.KeyDown,
        BrigadniOmezeni2025ComboBox.KeyDown, BrigadniOmezeni2024ComboBox.KeyDown, BrigadniOmezeni2023ComboBox.KeyDown, BrigadniOmezeni2022ComboBox.KeyDown, BrigadniOmezeni2021ComboBox.KeyDown,
        BrigadniOmezeni2020ComboBox.KeyDown, BrigadniOmezeni2019ComboBox.KeyDown, CPTextBox.KeyDown, BrigadniVyuzitiTextBox.KeyDown, ClenOdRokuTextBox.KeyDown, PSCTextBox.KeyDown,
        UpozorneniTextBox.KeyDown
        ' Each handled control's Tag holds its place in the focus order and is read as an Integer,
        ' so every one of them needs a numeric Tag.
        Dim PosunFocusu As Integer = sender.Tag
        ' Enter, Right and Down step forward, and 54 wraps to 10. For example, a Tag of 54 with
        ' Enter moves focus to Tag 10.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If PosunFocusu = 54 Then
                PosunFocusu = 10
            Else
                PosunFocusu = PosunFocusu + 1
            End If
        End If
        ' Left and Up step back, and 10 wraps to 54. Any other key leaves the number unchanged, so
        ' focus is set again on the same control.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If PosunFocusu = 10 Then
                PosunFocusu = 54
            Else
                PosunFocusu = PosunFocusu - 1
            End If
        End If
        ' The candidates are the direct children of TabPage1 plus the children of GroupBox1 to
        ' GroupBox6, found by name anywhere in the form. Each of those names has to exist exactly
        ' once for SingleOrDefault and the cast to succeed.
        Dim CoUZaSkupiny As List(Of Control) = TabPage1.Controls.OfType(Of Control)().ToList()
        For GroupBoxIndex As Integer = 1 To 6
            CoUZaSkupiny.AddRange(CType(Controls.Find("GroupBox" & GroupBoxIndex, True).SingleOrDefault, GroupBox).Controls.OfType(Of Control)().ToList())
        Next
        ' The target is found by Tag, so each number from 10 to 54 must belong to exactly one
        ' control in that collected list.
        CoUZaSkupiny.SingleOrDefault(Function(XX) XX.Tag = PosunFocusu).Focus()
        ' Only the navigation keys are marked handled, so ordinary typing still reaches text boxes
        ' while those keys no longer do their default work, such as changing a combo box item.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub
    Private Sub BlokujZmenuComboBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
        Handles StavClenstvi2025ComboBox.KeyPress, StavClenstvi2024ComboBox.KeyPress, StavClenstvi2023ComboBox.KeyPress, StavClenstvi2022ComboBox.KeyPress, StavClenstvi2021ComboBox.KeyPress,
        StavClenstvi2020ComboBox.KeyPress, StavClenstvi2019ComboBox.KeyPress, VekovaSkupina2025ComboBox.KeyPress, VekovaSkupina2024ComboBox.KeyPress, VekovaSkupina2023ComboBox.KeyPress,
        VekovaSkupina2022ComboBox.KeyPress, VekovaSkupina2021ComboBox.KeyPress, VekovaSkupina2020ComboBox.KeyPress, VekovaSkupina2019ComboBox.KeyPress, Skupina2025ComboBox.KeyPress,
        Skupina2024ComboBox.KeyPress, Skupina2023ComboBox.KeyPress, Skupina2022ComboBox.KeyPress, Skupina2021ComboBox.KeyPress, Skupina2020ComboBox.KeyPress, Skupina2019ComboBox.KeyPress,
        BrigadniOmezeni2025ComboBox.KeyPress, BrigadniOmezeni2024ComboBox.KeyPress, BrigadniOmezeni2023ComboBox.KeyPress, BrigadniOmezeni2022ComboBox.KeyPress,
        BrigadniOmezeni2021ComboBox.KeyPress, BrigadniOmezeni2020ComboBox.KeyPress, BrigadniOmezeni2019ComboBox.KeyPress
        ' Every character typed into these yearly combo boxes is discarded, Enter included, so
        ' their text changes only by picking from the list.
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Mono leaves a list's text as it was when the item picked is the one the list had selected
    ''' already (e.g. the group of the card shown before a new one); the picked item is put into the
    ''' text here, so that it is saved.
    ''' </summary>
    Private Sub ZapisVyber(sender As Object, e As EventArgs) _
        Handles Skupina2019ComboBox.SelectionChangeCommitted, Skupina2020ComboBox.SelectionChangeCommitted, Skupina2021ComboBox.SelectionChangeCommitted, Skupina2022ComboBox.SelectionChangeCommitted, Skupina2023ComboBox.SelectionChangeCommitted,
        Skupina2024ComboBox.SelectionChangeCommitted, Skupina2025ComboBox.SelectionChangeCommitted, VekovaSkupina2019ComboBox.SelectionChangeCommitted, VekovaSkupina2020ComboBox.SelectionChangeCommitted, VekovaSkupina2021ComboBox.SelectionChangeCommitted,
        VekovaSkupina2022ComboBox.SelectionChangeCommitted, VekovaSkupina2023ComboBox.SelectionChangeCommitted, VekovaSkupina2024ComboBox.SelectionChangeCommitted, VekovaSkupina2025ComboBox.SelectionChangeCommitted, StavClenstvi2019ComboBox.SelectionChangeCommitted,
        StavClenstvi2020ComboBox.SelectionChangeCommitted, StavClenstvi2021ComboBox.SelectionChangeCommitted, StavClenstvi2022ComboBox.SelectionChangeCommitted, StavClenstvi2023ComboBox.SelectionChangeCommitted, StavClenstvi2024ComboBox.SelectionChangeCommitted,
        StavClenstvi2025ComboBox.SelectionChangeCommitted, BrigadniOmezeni2019ComboBox.SelectionChangeCommitted, BrigadniOmezeni2020ComboBox.SelectionChangeCommitted, BrigadniOmezeni2021ComboBox.SelectionChangeCommitted, BrigadniOmezeni2022ComboBox.SelectionChangeCommitted,
        BrigadniOmezeni2023ComboBox.SelectionChangeCommitted, BrigadniOmezeni2024ComboBox.SelectionChangeCommitted, BrigadniOmezeni2025ComboBox.SelectionChangeCommitted, ListekVydalComboBox.SelectionChangeCommitted
        ' SelectionChangeCommitted fires when the user picks an item, not when code or data
        ' binding changes the selection, so loading a card does not pass through here.
        CType(sender, ComboBox).Text = CStr(CType(sender, ComboBox).SelectedItem)
    End Sub
End Class
