' Handles the data-entry side of the guest permit form: it checks a guest's card number against
' members, offers the next receipt number, keeps income and expense totals up to date, and fills
' coupon validity dates. Database handlers build a Jet OLE DB connection string from the shared
' AdresaDatabaze path. The load menu items set the shared SQLNactiHosta and ZRoku before showing
' NactiHostaPovolenky. The code buttons set RadekMRS before opening VlozitMRSKodPovolenky.
Imports System.Data.OleDb
Partial Public Class VydejHostovskePovolenky
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Marking every key press as handled throws away typed characters, so a value can only be
        ' picked from the list.
        e.Handled = True
    End Sub
    ''' <summary>
    ''' If the user declines, the handler ends. Otherwise it parses TextBox2, looks up that card
    ''' number in Cleni, and reports either the clashing member or that there is no clash.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim OdpovedVokno2 As MsgBoxResult
        OdpovedVokno2 = MsgBox("U hostů je možné zadávat do čísla legitimace číslo 0 (nula). " &
                               "Samozřejmě je možné zadat i skutečné číslo legitimace. Pokud by " &
                               "bylo zadáno číslo shodné s číslem legitimace některého člena vaší " &
                               "MO, byla by mu tato povolenka přiřazena! Chcete ověřit, že toto číslo " &
                               "žádný člen vyší MO nemá?", MsgBoxStyle.YesNo)
        If OdpovedVokno2 = MsgBoxResult.No Then Exit Sub
        Dim SpojeniDatabaze As New OleDbConnection
        Dim ConstrRyb As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ConSTrDT As String = "Data Source = " + AdresaDatabaze
        SpojeniDatabaze.ConnectionString = ConstrRyb + ConSTrDT
        Dim DT As DataTable
        Dim CisloLegitimace As Long
        Try
            ' An empty, non-numeric or decimal card number makes Long.Parse throw, which is reported
            ' and ends the check. Zero is accepted and is looked up like any other number.
            CisloLegitimace = Long.Parse(TextBox2.Text)
        Catch ex As Exception
            MsgBox("Není zadáno číslo legitimace!")
            Exit Sub
        End Try
        ' The card number goes in through the positional ? placeholder rather than being
        ' concatenated. Fill opens the closed connection and closes it again itself.
        Dim DatA As New OleDbDataAdapter("SELECT Legitimace, Jmeno, Prijmeni, DatumNarozeni FROM Cleni WHERE Legitimace = ?", SpojeniDatabaze)
        DatA.SelectCommand.Parameters.AddWithValue("@Legitimace", CisloLegitimace)
        DT = New DataTable
        DatA.Fill(DT)
        If DT.Rows.Count > 0 Then
            ' Only the first matching row is reported, even if several members share the number.
            MsgBox("POZOR: Toto číslo legitimace má člen vaší MO " & DT.Rows(0)("Jmeno").ToString & " " & DT.Rows(0)("Prijmeni").ToString & ", dat.nar. " & CDate(DT.Rows(0)("DatumNarozeni")))
        Else
            MsgBox("OK! Číslo legitimace hosta není shodné s žádným evidovaným číslem legitimece z databáze...")
        End If
    End Sub
    Private Sub ZLetošníhoRokuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZLetošníhoRokuToolStripMenuItem.Click
        ' DISTINCT collapses identical guest rows from the current year. The query and ZRoku are
        ' stored before the empty-form check, so they change even when loading is refused.
        SQLNactiHosta = "SELECT DISTINCT Drzitel, Legitimace, Adresa, DatumNarozeni, ZMO, ListekCislo, ListekVydal, ListekPlatnost FROM Povolenky WHERE Rok = " & Letopocet & " AND Host = True ORDER BY Drzitel"
        ZRoku = Letopocet
        ' Loading is allowed only while the holder name box is empty, so data already entered is
        ' not overwritten.
        If Trim(TextBox1.Text) <> "" Then
            MsgBox("Načíst údaje je možné pouze do prázdného fomuláře (části Držitel povolenky)!")
            Exit Sub
        End If
        NactiHostaPovolenky.Show()
    End Sub
    Private Sub ZMinuléhoRokuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZMinuléhoRokuToolStripMenuItem.Click
        ' This is the same flow as the current-year item, but both the query filter and ZRoku use
        ' the year before Letopocet.
        SQLNactiHosta = "SELECT DISTINCT Drzitel, Legitimace, Adresa, DatumNarozeni, ZMO, ListekCislo, ListekVydal, ListekPlatnost FROM Povolenky WHERE Rok = " & Letopocet - 1 & " AND Host = True ORDER BY Drzitel"
        ZRoku = Letopocet - 1
        If Trim(TextBox1.Text) <> "" Then
            MsgBox("Načíst údaje je možné pouze do prázdného fomuláře (části Držitel povolenky)!")
            Exit Sub
        End If
        NactiHostaPovolenky.Show()
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim SpojeniDatabaze As New OleDbConnection
        Dim ConstrRyb As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ConSTrDT As String = "Data Source = " + AdresaDatabaze
        SpojeniDatabaze.ConnectionString = ConstrRyb + ConSTrDT
        ' Sorting by ID descending makes row 0 the most recently stored payment of the current
        ' year.
        Dim DatA As New OleDbDataAdapter("SELECT ID, Doklad FROM Platby WHERE Rok = " & Letopocet & " ORDER BY ID DESC", SpojeniDatabaze)
        Dim DT As DataTable
        DT = New DataTable
        DatA.Fill(DT)
        If DT.Rows.Count = 0 Then
            MsgBox("Nelze načíst naposledy uložené číslo dokladu - nebyl ještě žádný uložen nebo poslední uložený záznam neobsahuje číslo dokladu. Číslo generujte ručně. Doporučený formát je RRRRDDDDD - např. 201500001!")
            Exit Sub
        End If
        Dim OdpoVok As MsgBoxResult
        OdpoVok = MsgBox("Naposledy uložené číslo dokladu je " & DT.Rows(0)("Doklad") & "." & vbNewLine & "Mám vložit číslo o jedničku vyšší?", MsgBoxStyle.YesNo)
        If OdpoVok = MsgBoxResult.Yes Then
            Try
                ' A stored Doklad of 201500001 becomes 201500002 in the text box. A null or
                ' non-numeric value makes CLng throw, and that case is reported instead.
                TextBoxDoklad.Text = CLng(DT.Rows(0)("Doklad")) + 1
            Catch ex As Exception
                MsgBox("Naposledu uložené číslo dokladu obsahuje nečíselné znaky a nelze proto vygenerovat další číslo dokladu (o jedničku vyšší)!")
            End Try
        End If
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' RadekMRS tells the code dialog that row 11 is being filled. It must be set before
        ' ShowDialog, which blocks until the dialog closes.
        RadekMRS = 11
        VlozitMRSKodPovolenky.ShowDialog()
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' This is the same as Button11, but for row 12.
        RadekMRS = 12
        VlozitMRSKodPovolenky.ShowDialog()
    End Sub
    Private Sub SmažLístekToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SmažLístekToolStripMenuItem.Click
        If MsgBox("Opravdu chcete vymazat údaje v kolonkách státního rybářského lístu" & vbNewLine & _
                  "(číslo, paltnost a vydal)?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' These three boxes are cleared only after the user confirms.
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
    End Sub

#Region "Soucet penez"
    ''' <summary>
    ''' Blank or whitespace-only boxes are skipped. A single Try covers all ten conversions, so one
    ''' non-numeric box makes both labels show Err, not just the affected total. For example, income
    ''' boxes holding "100" and "50" with the rest blank give "150.00". CSng follows the current
    ''' culture's decimal separator.
    ''' </summary>
    Private Sub SoucetPenez()
        Dim Prijem As Single = 0
        Dim Vydej As Single = 0
        Try
            If Len(Trim(TextBoxPrijem1.Text)) > 0 Then Prijem = Prijem + CSng(TextBoxPrijem1.Text)
            If Len(Trim(TextBoxPrijem2.Text)) > 0 Then Prijem = Prijem + CSng(TextBoxPrijem2.Text)
            If Len(Trim(TextBoxPrijem3.Text)) > 0 Then Prijem = Prijem + CSng(TextBoxPrijem3.Text)
            If Len(Trim(TextBoxPrijem4.Text)) > 0 Then Prijem = Prijem + CSng(TextBoxPrijem4.Text)
            If Len(Trim(TextBoxPrijem5.Text)) > 0 Then Prijem = Prijem + CSng(TextBoxPrijem5.Text)
            If Len(Trim(TextBoxVydej1.Text)) > 0 Then Vydej = Vydej + CSng(TextBoxVydej1.Text)
            If Len(Trim(TextBoxVydej2.Text)) > 0 Then Vydej = Vydej + CSng(TextBoxVydej2.Text)
            If Len(Trim(TextBoxVydej3.Text)) > 0 Then Vydej = Vydej + CSng(TextBoxVydej3.Text)
            If Len(Trim(TextBoxVydej4.Text)) > 0 Then Vydej = Vydej + CSng(TextBoxVydej4.Text)
            If Len(Trim(TextBoxVydej5.Text)) > 0 Then Vydej = Vydej + CSng(TextBoxVydej5.Text)
            LabelPrijem.Text = Format(Prijem, "0.00")
            LabelVydej.Text = Format(Vydej, "0.00")
        Catch ex As Exception
            LabelPrijem.Text = "Err"
            LabelVydej.Text = "Err"
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all ten boxes, so any edit recomputes both totals from scratch.
    ''' </summary>
    Private Sub TextBoxPrijem1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPrijem1.TextChanged, TextBoxVydej1.TextChanged, TextBoxPrijem2.TextChanged, TextBoxVydej2.TextChanged, TextBoxPrijem3.TextChanged, TextBoxVydej3.TextChanged, TextBoxPrijem4.TextChanged, TextBoxVydej4.TextChanged, TextBoxPrijem5.TextChanged, TextBoxVydej5.TextChanged
        SoucetPenez()
    End Sub
#End Region

#Region "Texboxy plati od a do ke kuponum"
    Private Sub TextBoxKupon1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxKupon1.TextChanged
        ' Dates are filled only for 12-character codes whose fifth character is "1". The third
        ' character then picks the period: "1", "2" or "6" give the whole year, and "3", "4", "5"
        ' or "7" give 16.4. to 30.11. For example, "AB3C1DEFGHIJ" yields 16.4. to 30.11. of
        ' Letopocet. Any other code leaves the date boxes untouched.
        If Len(TextBoxKupon1.Text) = 12 And Mid(TextBoxKupon1.Text, 5, 1) = "1" Then
            Select Case Mid(TextBoxKupon1.Text, 3, 1)
                Case "1", "2", "6"
                    TextBoxPlatiOd1.Text = "1.1." & Letopocet
                    TextBoxPlatiDo1.Text = "31.12." & Letopocet
                Case "3", "4", "5", "7"
                    TextBoxPlatiOd1.Text = "16.4." & Letopocet
                    TextBoxPlatiDo1.Text = "30.11." & Letopocet
            End Select
        End If
    End Sub
    Private Sub TextBoxKupon2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxKupon2.TextChanged
        ' This applies the same rule as the first coupon, writing to the second pair of date
        ' boxes.
        If Len(TextBoxKupon2.Text) = 12 And Mid(TextBoxKupon2.Text, 5, 1) = "1" Then
            Select Case Mid(TextBoxKupon2.Text, 3, 1)
                Case "1", "2", "6"
                    TextBoxPlatiOd2.Text = "1.1." & Letopocet
                    TextBoxPlatiDo2.Text = "31.12." & Letopocet
                Case "3", "4", "5", "7"
                    TextBoxPlatiOd2.Text = "16.4." & Letopocet
                    TextBoxPlatiDo2.Text = "30.11." & Letopocet
            End Select
        End If
    End Sub
#End Region
End Class
