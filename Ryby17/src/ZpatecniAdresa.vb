Imports System.Data.OleDb

''' <summary>
''' Editor of the return address printed on envelopes: column Adresa of the one row of ZpetnaAdresa,
''' which VolbaObalky reads.
''' </summary>
Public Class ZpatecniAdresa

    Private Sub ZpatecniAdresa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

        Dim adapter As New OleDbDataAdapter("SELECT * FROM ZpetnaAdresa", spojeni)
        Dim data As New DataTable
        adapter.Fill(data)

        If data.Rows.Count > 0 Then
            TextBox1.Text = data.Rows(0).Item("Adresa").ToString
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

        Dim adapter As New OleDbDataAdapter("SELECT * FROM ZpetnaAdresa", spojeni)
        Dim data As New DataSet
        adapter.Fill(data, "ZpetnaAdresa")
        ' The builder makes the UPDATE (or INSERT, if the table has no row yet) that Update sends.
        Dim builder As New OleDbCommandBuilder(adapter)

        If data.Tables("ZpetnaAdresa").Rows.Count = 0 Then
            data.Tables("ZpetnaAdresa").Rows.Add(data.Tables("ZpetnaAdresa").NewRow())
        End If
        data.Tables("ZpetnaAdresa").Rows(0).Item("Adresa") = TextBox1.Text

        Try
            adapter.Update(data, "ZpetnaAdresa")
            MsgBox("Uloženo!")
            Me.Close()
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit zpáteční adresu!" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
