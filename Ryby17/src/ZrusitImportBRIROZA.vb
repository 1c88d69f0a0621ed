Imports System.Data.OleDb

''' <summary>
''' Removes the rows that the three ÚS Ostrava imports wrote for one year:
''' - catches on union-wide permits of own members (ImportBRIROZAUlovkyCelosvazoveVlastni): Ulovky with
'''   a coupon starting with "8" and a real member ID, the same rows that import takes as a sign of an
'''   earlier run;
''' - catches on the club's grounds from permits of other clubs (ImportBRIROZAUlovkyReviryCiziPovolenky):
'''   Ulovky with IDClena 999999999 and the coupon "00000" + two-digit year + "0" + club number;
''' - guard checks (ImportBRIROZAKontrolyRS): KontrolyRS with IDClena 999999999.
''' </summary>
Public Class ZrusitImportBRIROZA

    Private Const PodminkaCelosvazove As String = "Rok = ? AND InStr(1, Kupon, '8') = 1 AND IDClena <> 999999999"
    Private Const PodminkaCiziPovolenky As String = "Rok = ? AND IDClena = 999999999 AND InStr(1, Kupon, ?) = 1"
    Private Const PodminkaKontrolyRS As String = "Rok = ? AND IDClena = 999999999"

    Private Sub ZrusitImportBRIROZA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxRok.Text = Letopocet
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Rok As Integer = CInt(ComboBoxRok.Text)
        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

        Dim PocetCelosvazove, PocetCiziPovolenky, PocetKontrolyRS As Integer
        If CheckBox1.Checked Then PocetCelosvazove = Prikaz("SELECT COUNT(*) AS Pocet FROM Ulovky WHERE " & PodminkaCelosvazove, Rok, Spojeni).Rows(0).Item("Pocet")
        If CheckBox2.Checked Then PocetCiziPovolenky = Prikaz("SELECT COUNT(*) AS Pocet FROM Ulovky WHERE " & PodminkaCiziPovolenky, Rok, Spojeni).Rows(0).Item("Pocet")
        If CheckBox3.Checked Then PocetKontrolyRS = Prikaz("SELECT COUNT(*) AS Pocet FROM KontrolyRS WHERE " & PodminkaKontrolyRS, Rok, Spojeni).Rows(0).Item("Pocet")

        If PocetCelosvazove + PocetCiziPovolenky + PocetKontrolyRS = 0 Then
            MsgBox("Pro rok " & Rok & " nebyla nalezena žádná importovaná data!")
            Exit Sub
        End If

        If MsgBox("Budou odstraněna data importovaná z ÚS Ostrava za rok " & Rok & ":" & vbCr &
                  "- úlovky z celosvazových povolenek členů vlastní MO, počet záznamů: " & PocetCelosvazove & vbCr &
                  "- úlovky na revírech MO z povolenek vydaných jinou MO, počet záznamů: " & PocetCiziPovolenky & vbCr &
                  "- kontroly RS, počet záznamů: " & PocetKontrolyRS & vbCr & vbCr &
                  "Skutečně odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            If CheckBox1.Checked Then Prikaz("DELETE * FROM Ulovky WHERE " & PodminkaCelosvazove, Rok, Spojeni)
            If CheckBox2.Checked Then Prikaz("DELETE * FROM Ulovky WHERE " & PodminkaCiziPovolenky, Rok, Spojeni)
            If CheckBox3.Checked Then Prikaz("DELETE * FROM KontrolyRS WHERE " & PodminkaKontrolyRS, Rok, Spojeni)
        Catch ex As Exception
            MsgBox("Nepodařilo se odstranit importovaná data!" & vbCr & ex.ToString)
            Exit Sub
        End Try

        MsgBox("Hotovo!" & vbCr & "Import za rok " & Rok & " byl zrušen.")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs one command of the conditions above: the first "?" is the year, a second one the coupon
    ''' prefix of permits of other clubs ("00000" + year - 2000, as the import builds it).
    ''' </summary>
    Private Function Prikaz(sql As String, rok As Integer, spojeni As OleDbConnection) As DataTable
        Dim Adapter As New OleDbDataAdapter(sql, spojeni)
        Adapter.SelectCommand.Parameters.AddWithValue("?", rok)
        If sql.Contains("InStr(1, Kupon, ?)") Then
            Adapter.SelectCommand.Parameters.AddWithValue("?", "00000" & (rok - 2000))
        End If
        Dim Vysledek As New DataTable
        Adapter.Fill(Vysledek)
        Return Vysledek
    End Function
End Class
