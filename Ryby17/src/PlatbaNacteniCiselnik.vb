Imports System.Data.OleDb

''' <summary>
''' Picks an item of the payment price list of Letopocet for the payment shown in PlatbyDetail:
''' its text goes to TextPopis and its amount to CastkaPrijem or CastkaVydej by its Pohyb, the
''' other amount becoming 0. When the member has no payment yet, a new one is started. The change
''' is saved with the rest of PlatbyDetail.
''' </summary>
Public Class PlatbaNacteniCiselnik

    Private Sub PlatbaNacteniCiselnik_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Číselník plateb " & Letopocet

        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze
        Dim Adapter As New OleDbDataAdapter("SELECT TextPopis, Castka, Pohyb FROM CiselnikPlatby WHERE PlatnostRok = ? ORDER BY TextPopis", Spojeni)
        Adapter.SelectCommand.Parameters.AddWithValue("PlatnostRok", Letopocet)
        Dim Tabulka As New DataTable
        Adapter.Fill(Tabulka)

        CiselnikDataGridView.AutoGenerateColumns = False
        CiselnikDataGridView.DataSource = Tabulka
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CiselnikDataGridView.CurrentRow Is Nothing Then Exit Sub
        Dim Polozka As DataRowView = CType(CiselnikDataGridView.CurrentRow.DataBoundItem, DataRowView)

        If PlatbyDetail.PlatbyBindingSource.Current Is Nothing Then
            ' The new row takes IDClena, Rok and the other defaults set in PlatbyDetail_Load.
            PlatbyDetail.PlatbyBindingSource.AddNew()
        End If
        Dim Platba As DataRowView = CType(PlatbyDetail.PlatbyBindingSource.Current, DataRowView)
        Dim Prijem As Single = 0
        Dim Vydej As Single = 0
        ' Any Pohyb other than "Příjem" is an expense, as in Obsluha and Platby.
        If Polozka.Item("Pohyb").ToString = "Příjem" Then
            Prijem = Polozka.Item("Castka")
        Else
            Vydej = Polozka.Item("Castka")
        End If
        Platba.Item("TextPopis") = Polozka.Item("TextPopis")
        Platba.Item("CastkaPrijem") = Prijem
        Platba.Item("CastkaVydej") = Vydej
        PlatbyDetail.PlatbyBindingSource.EndEdit()
        ' The bound label and boxes are set as well, so that they show the new values at once.
        PlatbyDetail.TextPopisLabel1.Text = Polozka.Item("TextPopis").ToString
        PlatbyDetail.CastkaPrijemTextBox.Text = Format(Prijem, "0.00")
        PlatbyDetail.CastkaVydejTextBox.Text = Format(Vydej, "0.00")
        Me.Close()
    End Sub

    Private Sub CiselnikDataGridView_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles CiselnikDataGridView.CellDoubleClick
        If e.RowIndex >= 0 Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
