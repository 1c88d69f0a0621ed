Imports System.Data.OleDb

''' <summary>
''' Finds a member by card number (Legitimace) or by the beginning of the surname and writes the
''' card number of the chosen one into Platby.IDClenaLabel1.
''' </summary>
Public Class NajdiIDClena

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Hledany As String = Trim(TextBox1.Text)
        If Hledany = "" Then Exit Sub

        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze
        Dim Adapter As OleDbDataAdapter
        ' A number is taken as a card number, any other text as the beginning of the surname.
        If IsNumeric(Hledany) Then
            Adapter = New OleDbDataAdapter("SELECT Legitimace, Legitimace & ', ' & Prijmeni & ' ' & Jmeno AS Popis FROM Cleni WHERE Legitimace = ? ORDER BY Prijmeni, Jmeno", Spojeni)
            Adapter.SelectCommand.Parameters.AddWithValue("Legitimace", CLng(Hledany))
        Else
            Adapter = New OleDbDataAdapter("SELECT Legitimace, Legitimace & ', ' & Prijmeni & ' ' & Jmeno AS Popis FROM Cleni WHERE InStr(1, Prijmeni, ?) = 1 ORDER BY Prijmeni, Jmeno", Spojeni)
            Adapter.SelectCommand.Parameters.AddWithValue("Prijmeni", Hledany)
        End If
        Dim Tabulka As New DataTable
        Adapter.Fill(Tabulka)

        ListBox1.DataSource = Tabulka
        ListBox1.DisplayMember = "Popis"
        ListBox1.ValueMember = "Legitimace"
        If Tabulka.Rows.Count = 0 Then
            MsgBox("Žádný člen nebyl nalezen!")
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Platby.IDClenaLabel1.Text = ListBox1.SelectedValue.ToString
        Me.Close()
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Button2.PerformClick()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
