''' <summary>
''' Form where the user picks which data groups to transfer for the year in Letopocet. On load, the
''' caption names that year, and Label1 describes replacing data when VolbaPrenosuDat is "N" or
''' adding to it when it is "D". The confirm button writes each checkbox state as 1 or 0 into the
''' shared arrays DataA (slots 1–14) and DataB (slots 1–12). It then counts the selections and, if
''' at least one group is chosen, closes this form and opens NahraniDat.
''' </summary>
Public Class VolbaDat

	Private Sub VolbaDat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Text = "Volba dat za rok " & Letopocet
		' Any value other than "N" or "D" leaves Label1 with its designer text.
		If VolbaPrenosuDat = "N" Then
			Label1.Text = "Nahrání dat" & vbCrLf & "Z hlavní databáze budou nejprve nenávratně smazána všechna data zvolené skupiny a následně budou načtena veškerá data zvolené skupiny obsažená ve zvoleném souboru ..."
		End If
		If VolbaPrenosuDat = "D" Then
			Label1.Text = "Doplnění dat" & vbCrLf & "Původní data zvolené skupiny dat v hlavní datbázi zůstanou a budou doplněna o data zvolené skupiny, která jsou ve zvoleném souboru a zároveň nejsou v hlavní databázi..."
		End If
	End Sub

	Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
		Me.Close()
	End Sub

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		'Načtení uživatelské volby A
		If CheckBoxA1.Checked Then DataA(1) = 1 Else DataA(1) = 0
		If CheckBoxA2.Checked Then DataA(2) = 1 Else DataA(2) = 0
		If CheckBoxA3.Checked Then DataA(3) = 1 Else DataA(3) = 0
		If CheckBoxA4.Checked Then DataA(4) = 1 Else DataA(4) = 0
		If CheckBoxA5.Checked Then DataA(5) = 1 Else DataA(5) = 0
		If CheckBoxA6.Checked Then DataA(6) = 1 Else DataA(6) = 0
		If CheckBoxA7.Checked Then DataA(7) = 1 Else DataA(7) = 0
		If CheckBoxA8.Checked Then DataA(8) = 1 Else DataA(8) = 0
		If CheckBoxA9.Checked Then DataA(9) = 1 Else DataA(9) = 0
		If CheckBoxA10.Checked Then DataA(10) = 1 Else DataA(10) = 0
		If CheckBoxA11.Checked Then DataA(11) = 1 Else DataA(11) = 0
		If CheckBoxA12.Checked Then DataA(12) = 1 Else DataA(12) = 0
		If CheckBoxA13.Checked Then DataA(13) = 1 Else DataA(13) = 0
		If CheckBoxA14.Checked Then DataA(14) = 1 Else DataA(14) = 0
		'Načtení uživatelské volby B
		If CheckBoxB1.Checked Then DataB(1) = 1 Else DataB(1) = 0
		If CheckBoxB2.Checked Then DataB(2) = 1 Else DataB(2) = 0
		If CheckBoxB3.Checked Then DataB(3) = 1 Else DataB(3) = 0
		If CheckBoxB4.Checked Then DataB(4) = 1 Else DataB(4) = 0
		If CheckBoxB5.Checked Then DataB(5) = 1 Else DataB(5) = 0
		If CheckBoxB6.Checked Then DataB(6) = 1 Else DataB(6) = 0
		If CheckBoxB7.Checked Then DataB(7) = 1 Else DataB(7) = 0
		If CheckBoxB8.Checked Then DataB(8) = 1 Else DataB(8) = 0
		If CheckBoxB9.Checked Then DataB(9) = 1 Else DataB(9) = 0
		If CheckBoxB10.Checked Then DataB(10) = 1 Else DataB(10) = 0
		If CheckBoxB11.Checked Then DataB(11) = 1 Else DataB(11) = 0
		If CheckBoxB12.Checked Then DataB(12) = 1 Else DataB(12) = 0
		' KK% counts the checked groups across both arrays; for example, checking A3 and B5 gives
		' 2.
		Dim I%, KK%
		KK% = 0
		For I% = 1 To 14
			If DataA(I%) = 1 Then KK% = KK% + 1
		Next I%
		For I% = 1 To 12
			If DataB(I%) = 1 Then KK% = KK% + 1
		Next I%
		' With nothing checked the form stays open so the user can choose again, though both
		' arrays now hold only zeros.
		If KK% = 0 Then
			MsgBox("Nebyla označena žádná data ke zpracování! nelze proto pokračovat!")
			Exit Sub
		End If
		' Both arrays are fully set before NahraniDat is shown.
		Me.Close()
		NahraniDat.Show()

	End Sub
End Class
