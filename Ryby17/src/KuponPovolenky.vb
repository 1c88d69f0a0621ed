Imports System.Data.OleDb

''' <summary>
''' First step of entering returned catch reports: the coupon number of the permit whose report
''' came back. The permit is looked up among the permits of Letopocet. Its coupon goes to
''' CisloKuponuPovolenky and its holder to IDClenaUlovky, which NoveUlovky and
''' HromadnyZaznamKontrolRS read, and NoveUlovky opens for the catch. Those forms open this one
''' again for the next report, so reports are entered in a loop until "Zavřít".
''' </summary>
Public Class KuponPovolenky

    Private Sub KuponPovolenky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Vrácení výkazu úlovků a docházek za rok " & Letopocet
        TextBox1.Clear()
    End Sub

    Private Sub KuponPovolenky_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Kupon As String = Trim(TextBox1.Text)
        If Kupon = "" Then
            MsgBox("Zadejte číslo kuponu povolenky!")
            TextBox1.Focus()
            Exit Sub
        End If

        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze
        Dim Adapter As New OleDbDataAdapter("SELECT IDClena, Drzitel, Adresa, Kupon FROM Povolenky WHERE Rok = " & Letopocet & " AND Kupon = ?", Spojeni)
        Adapter.SelectCommand.Parameters.AddWithValue("@Kupon", Kupon)
        Dim Tabulka As New DataTable
        Adapter.Fill(Tabulka)

        If Tabulka.Rows.Count = 0 Then
            ' The form stays open so that the number can be corrected.
            MsgBox("Povolenka s číslem kuponu " & Kupon & " nebyla v roce " & Letopocet & " vydána!")
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        End If

        ' A report already marked as returned is not refused here: NoveUlovky warns about it when
        ' it opens and still lets the catch be entered.
        CisloKuponuPovolenky = Tabulka.Rows(0).Item("Kupon").ToString
        If IsDBNull(Tabulka.Rows(0).Item("IDClena")) Then
            IDClenaUlovky = 0
        Else
            IDClenaUlovky = Tabulka.Rows(0).Item("IDClena")
        End If

        ' NoveUlovky saves the catch under LabelKupon and shows the holder in LabelDrzitel.
        NoveUlovky.LabelKupon.Text = CisloKuponuPovolenky
        NoveUlovky.LabelDrzitel.Text = Tabulka.Rows(0).Item("Drzitel").ToString & vbCrLf & Tabulka.Rows(0).Item("Adresa").ToString
        Me.Close()
        NoveUlovky.Show()
    End Sub

End Class
