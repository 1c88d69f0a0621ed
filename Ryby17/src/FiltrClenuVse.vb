''' <summary>
''' "Všechny karty": opens KartyClenu over every member card. Only the order is chosen here; it is
''' the same ParametrRazeni that FiltrClenuSmart keeps.
''' </summary>
Public Class FiltrClenuVse

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrClenuVse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo holds the same three orders as FiltrClenuSmart; an empty ParametrRazeni means
        ' the first.
        If ParametrRazeni = "" Then
            ComboBoxRazeni.SelectedIndex = 0
        Else
            ComboBoxRazeni.Text = ParametrRazeni
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ParametrRazeni = ComboBoxRazeni.Text
        SQLKartyClenu = "SELECT * FROM Cleni" & RazeniKaret(ComboBoxRazeni.SelectedIndex)

        Me.Close()
        ZobrazKartyClenu()
    End Sub
End Class
