' Records that a member has returned the catch and attendance report for the previous year's
' permit. The confirm button first checks that the coupon number has 12 characters. It then
' verifies that a permit with that coupon for year Letopocet - 1 belongs to member HledanyClenID
' and sets that permit's Vraceno flag to 1. Finally it re-queries the member's unreturned permits
' and writes them into LabelPovolenky on the Obsluha form. All queries share the connection of
' KartyClenu.CleniTableAdapter.
Imports System.Data.OleDb
Public Class VraceniVykazuUlovku

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Surrounding spaces are ignored by the length check, so " 123456789012 " passes.
        If Len(Trim(TextBox1.Text)) <> 12 Then
            MsgBox("Číslo kuponu povolenky musí být 12-i místné!")
            Exit Sub
        End If

        Dim nastaveni = New OleDbConnection
        Dim pol1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" : Dim pol2 As String = "Data Source = " + AdresaDatabaze
        ' The shared adapter connection is pointed at AdresaDatabaze first, because the three
        ' queries below all run on it.
        KartyClenu.CleniTableAdapter.Connection.ConnectionString = pol1 + pol2

        ' For Letopocet 2018 or lower, nothing is checked or written, and the form just closes.
        If Letopocet > 2018 Then 'je akceptovatelný pouze rok 2019 a výš

            'Zjištění, zda zadané číslo povolenky entitě je přidělena
            Dim adapter1 As New OleDbDataAdapter("SELECT Kupon FROM Povolenky WHERE Rok = ? AND Kupon = ? " & "AND IDClena = " & HledanyClenID, KartyClenu.CleniTableAdapter.Connection)
            ' OleDb matches ? placeholders by position, not by name, so the parameters must be
            ' added in the order Rok, then Kupon.
            adapter1.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet - 1)
            adapter1.SelectCommand.Parameters.AddWithValue("@Kupon", TextBox1.Text)
            ' Naplnění tabulky rozkliknutého člena
            Dim tabulka As New DataTable

            nastaveni.ConnectionString = pol1 + pol2
            adapter1.Fill(tabulka)

            ' Exactly one matching row is required. No match or duplicate rows stop here, before
            ' the database is changed.
            If tabulka.Rows.Count <> 1 Then
                MsgBox("Povolenky s hledaným číslem kuponu nebyla danému člena vydána!")
                Exit Sub
            End If
            'Konec zjištění, zda zadané číslo povolenky entitě je přidělena

            'Nastavení vráceného výkazu v databázi
            Dim adapter2 = New OleDbDataAdapter("UPDATE Povolenky SET Vraceno = 1 WHERE Rok = ? AND Kupon = ?" + _
                " AND IDClena = " & HledanyClenID, KartyClenu.CleniTableAdapter.Connection)
            adapter2.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet - 1)
            adapter2.SelectCommand.Parameters.AddWithValue("@Kupon", TextBox1.Text)
            tabulka = New DataTable
            ' Fill executes the UPDATE statement. It returns no rows, so the table stays empty.
            adapter2.Fill(tabulka)

            'Zpětná kontrola
            Dim adapter3 As New OleDbDataAdapter("SELECT Kupon FROM Povolenky WHERE Rok = ? AND IDClena = " & HledanyClenID &
                " AND Vraceno = 0", KartyClenu.CleniTableAdapter.Connection)
            adapter3.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet - 1)
            ' Naplnění tabulky rozkliknutého člena
            tabulka = New DataTable

            adapter3.Fill(tabulka)

            ' Jak dopadla kontrola
            If tabulka.Rows.Count = 0 Then

                ' With no unreturned permits left, the label goes back to black. Otherwise it
                ' turns red and lists every open coupon.
                Obsluha.LabelPovolenky.ForeColor = Color.Black
                Obsluha.LabelPovolenky.Text = "Nevrácené výkazy - 0"

            Else

                Obsluha.LabelPovolenky.ForeColor = Color.Red
                Obsluha.LabelPovolenky.Text = "Nevrácené výkazy : "


                For kt = 0 To tabulka.Rows.Count - 1
                    Obsluha.LabelPovolenky.Text += tabulka.Rows(kt).Item("Kupon").ToString + ", "

                Next

            End If

        End If

        Me.Close()

    End Sub

    Private Sub VraceniVykazuUlovku_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The previous year is used: Letopocet 2020 means the permits of 2019.
        Me.Text = "Vrácení výkazu ulovků a docházek za rok " + (Letopocet - 1).ToString

        ' Clears any coupon left from an earlier opening and puts the cursor in the field.
        TextBox1.Clear()
        TextBox1.Focus()

    End Sub

End Class
