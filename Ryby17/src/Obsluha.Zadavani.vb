Partial Public Class Obsluha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves focus between the entry boxes by their numeric Tag, cycling through tags 10 to 43.
    ''' Enter, Right and Down go to the next tag, and Left and Up go to the previous one. The form's
    ''' other keyboard handling is left to the boxes themselves.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles _
    ComboBoxText6.KeyDown, ComboBoxText5.KeyDown, ComboBoxText4.KeyDown, ComboBoxText3.KeyDown, ComboBoxText2.KeyDown, ComboBoxText1.KeyDown _
    , TextBoxVydej6.KeyDown, TextBoxVydej5.KeyDown, TextBoxVydej4.KeyDown, TextBoxVydej3.KeyDown, TextBoxVydej2.KeyDown, TextBoxVydej1.KeyDown _
    , TextBoxPrijem6.KeyDown, TextBoxPrijem5.KeyDown, TextBoxPrijem4.KeyDown, TextBoxPrijem3.KeyDown, TextBoxPrijem2.KeyDown, TextBoxPrijem1.KeyDown _
    , TextBoxPlatiDo4.KeyDown, TextBoxPlatiDo3.KeyDown, TextBoxPlatiDo2.KeyDown, TextBoxPlatiDo1.KeyDown _
    , TextBoxPlatiOd4.KeyDown, TextBoxPlatiOd3.KeyDown, TextBoxPlatiOd2.KeyDown, TextBoxPlatiOd1.KeyDown _
    , TextBoxKupon4.KeyDown, TextBoxKupon3.KeyDown, TextBoxKupon2.KeyDown, TextBoxKupon1.KeyDown _
    , TextBoxBrigady1.KeyDown, TextBoxBrigady2.KeyDown _
    , TextBoxDatum.KeyDown, TextBoxDoklad.KeyDown
        ' Every box listed in Handles must carry a numeric Tag, because CInt cannot convert a
        ' non-numeric Tag.
        Dim ZjistiTag As Integer = CInt(CType(sender, Control).Tag)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right, Keys.Down
                ' The order wraps around at the ends. For example, Enter in the box tagged 43 goes
                ' to tag 10, and Up in tag 10 goes to tag 43.
                If ZjistiTag = 43 Then
                    ZjistiTag = 10
                Else
                    ZjistiTag += 1
                End If
            Case Keys.Left, Keys.Up
                If ZjistiTag = 10 Then
                    ZjistiTag = 43
                Else
                    ZjistiTag -= 1
                End If
            Case Else
                ' Any other key returns without setting Handled, so typing and editing keys keep
                ' their normal effect.
                Exit Sub
        End Select
        ' The target is searched for in the four group boxes together. Each tag from 10 to 43 must
        ' belong to exactly one control there, as SingleOrDefault requires a single match.
        GroupBox2.Controls.OfType(Of Control).ToList.Union(
        GroupBox5.Controls.OfType(Of Control).ToList).Union(
        GroupBox3.Controls.OfType(Of Control).ToList).Union(
        GroupBox7.Controls.OfType(Of Control).ToList).SingleOrDefault(
        Function(XX) XX.Tag = ZjistiTag).Focus()
        ' Marking the key handled stops it from also doing its usual job, such as moving the caret
        ' or changing a ComboBox selection.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Offers the next document number for the working year. It reads the year's payments in
    ''' descending ID order and adds one to the Doklad of the first row, so 201500041 becomes
    ''' 201500042. The row with the highest ID decides, not the highest number.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Dim OleDbConnection As New OleDb.OleDbConnection
        Dim Zprava1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zprava2 As String = "Data Source = " & AdresaDatabaze
        Dim UplnaZprava As String = Zprava1 & Zprava2
        OleDbConnection.ConnectionString = UplnaZprava
        Dim vydelecek As New OleDb.OleDbDataAdapter("SELECT ID, Doklad FROM Platby WHERE Rok = " & Letopocet & " ORDER BY ID DESC", OleDbConnection)
        Dim poslednicislo As New DataTable
        vydelecek.Fill(poslednicislo)
        ' A year with no payments yet gives no row, so the user is asked to enter the number by
        ' hand.
        If poslednicislo.Rows.Count = 0 Then
            MsgBox("Nelze načíst naposledy uložené číslo dokladu - nebyl ještě žádný uložen nebo poslední uložený záznam neobsahuje číslo dokladu. Číslo generujte ručně. Doporučený formát je RRRRDDDDD - např. 201500001!")
            Exit Sub
        End If
        If MsgBox("Naposledy uložené číslo dokladu je " & poslednicislo.Rows(0)("Doklad") & "." & vbNewLine & "Mám vložit číslo o jedničku vyšší?", vbYesNo) = vbYes Then
            Try
                ' CLng fails on a Doklad containing non-digit characters, and the Catch then
                ' explains this instead of filling the box.
                TextBoxDoklad.Text = CStr(CLng(poslednicislo.Rows(0)("Doklad")) + 1)
            Catch ex As Exception
                MsgBox("Naposledy uložené číslo dokladu obsahuje nečíselné znaky a nelze proto vygenerovat další číslo dokladu (o jedničku vyšší)! Číslo dokladu vygenerujte ručně!")
            End Try
        End If
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        ' RadekMRS is set before the modal dialog opens. Button27 opens the same dialog with 2.
        RadekMRS = 1
        VlozitMRSKodPovolenky.ShowDialog()
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        RadekMRS = 2
        VlozitMRSKodPovolenky.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sums the six income boxes and the six expense boxes into two labels with two decimals. For
    ''' example, income boxes holding 100 and 50 show 150.00. Blank or whitespace-only boxes are
    ''' skipped. Any box CSng cannot read under the current culture makes both labels show "Err".
    ''' </summary>
    Private Sub SoucetPenez()
        Dim OutPohledavka As Single = 0
        Dim OutZavazek As Single = 0
        Try
            If Len(Trim(TextBoxPrijem1.Text)) > 0 Then OutPohledavka += CSng(TextBoxPrijem1.Text)
            If Len(Trim(TextBoxPrijem2.Text)) > 0 Then OutPohledavka += CSng(TextBoxPrijem2.Text)
            If Len(Trim(TextBoxPrijem3.Text)) > 0 Then OutPohledavka += CSng(TextBoxPrijem3.Text)
            If Len(Trim(TextBoxPrijem4.Text)) > 0 Then OutPohledavka += CSng(TextBoxPrijem4.Text)
            If Len(Trim(TextBoxPrijem5.Text)) > 0 Then OutPohledavka += CSng(TextBoxPrijem5.Text)
            If Len(Trim(TextBoxPrijem6.Text)) > 0 Then OutPohledavka += CSng(TextBoxPrijem6.Text)
            If Len(Trim(TextBoxVydej1.Text)) > 0 Then OutZavazek += CSng(TextBoxVydej1.Text)
            If Len(Trim(TextBoxVydej2.Text)) > 0 Then OutZavazek += CSng(TextBoxVydej2.Text)
            If Len(Trim(TextBoxVydej3.Text)) > 0 Then OutZavazek += CSng(TextBoxVydej3.Text)
            If Len(Trim(TextBoxVydej4.Text)) > 0 Then OutZavazek += CSng(TextBoxVydej4.Text)
            If Len(Trim(TextBoxVydej5.Text)) > 0 Then OutZavazek += CSng(TextBoxVydej5.Text)
            If Len(Trim(TextBoxVydej6.Text)) > 0 Then OutZavazek += CSng(TextBoxVydej6.Text)
            LabelPrijem.Text = Format(OutPohledavka, "0.00")
            LabelVydej.Text = Format(OutZavazek, "0.00")
        Catch ex As Exception
            LabelPrijem.Text = "Err"
            LabelVydej.Text = "Err"
        End Try
    End Sub

    ''' <summary>
    ''' The totals are recomputed on every change to any of the twelve amount boxes.
    ''' </summary>
    Private Sub TextBoxPohybPenez_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPrijem1.TextChanged _
        , TextBoxPrijem2.TextChanged _
        , TextBoxPrijem3.TextChanged _
        , TextBoxPrijem4.TextChanged _
        , TextBoxPrijem5.TextChanged _
        , TextBoxPrijem6.TextChanged _
        , TextBoxVydej1.TextChanged _
        , TextBoxVydej2.TextChanged _
        , TextBoxVydej3.TextChanged _
        , TextBoxVydej4.TextChanged _
        , TextBoxVydej5.TextChanged _
        , TextBoxVydej6.TextChanged
        SoucetPenez()
    End Sub

    Private Sub TextBoxKupon_TextChanged(sender As Object, e As EventArgs) Handles TextBoxKupon1.TextChanged, TextBoxKupon2.TextChanged, TextBoxKupon3.TextChanged, TextBoxKupon4.TextChanged
        ' Substring(12) drops the twelve characters of "TextBoxKupon", leaving the box's number.
        ' For example, TextBoxKupon3 pairs with TextBoxPlatiOd3 and TextBoxPlatiDo3, which Find
        ' also looks for inside the group boxes.
        Dim SouvisejiciPlatiOd As System.Windows.Forms.TextBox = CType(Controls.Find("TextBoxPlatiOd" & sender.name.ToString.Substring(12), True).SingleOrDefault, Windows.Forms.TextBox)
        Dim SouvisejiciPlatiDo As System.Windows.Forms.TextBox = CType(Controls.Find("TextBoxPlatiDo" & sender.name.ToString.Substring(12), True).SingleOrDefault, Windows.Forms.TextBox)
        ' Dates are filled only for a 12-character coupon whose fifth character is "1". The third
        ' character then picks the validity period: 1, 2 or 6 give the whole year, and 3, 4, 5 or
        ' 7 give 16.4. to 30.11. Any other coupon leaves the dates as they are.
        If Len(sender.Text) = 12 And Mid(sender.Text, 5, 1) = "1" Then
            Select Case Val(Mid(CStr(sender.Text), 3, 1))
                Case 1, 2, 6
                    SouvisejiciPlatiOd.Text = "1.1." & Letopocet
                    SouvisejiciPlatiDo.Text = "31.12." & Letopocet
                Case 3, 4, 5, 7
                    SouvisejiciPlatiOd.Text = "16.4." & Letopocet
                    SouvisejiciPlatiDo.Text = "30.11." & Letopocet
            End Select
        End If
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        VraceniVykazuUlovku.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each time the form is activated, focus returns to the first coupon box.
    ''' </summary>
    Private Sub Obsluha_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.TextBoxKupon1.Focus()
    End Sub
End Class
