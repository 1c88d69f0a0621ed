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
        SQLKartyClenu = "SELECT * FROM Cleni"
        Select Case ComboBoxRazeni.SelectedIndex
            Case 1
                SQLKartyClenu = SQLKartyClenu & " ORDER BY Legitimace"
            Case 2
                SQLKartyClenu = SQLKartyClenu & " ORDER BY DatumNarozeni, Prijmeni, Jmeno"
            Case Else
                SQLKartyClenu = SQLKartyClenu & " ORDER BY Prijmeni, Jmeno"
        End Select

        Me.Close()
        ' An open card loads its rows only in Load, so it is closed first (offering to save its
        ' changes) and opened again over all cards.
        If Application.OpenForms.OfType(Of KartyClenu)().Any() Then KartyClenu.Close()
        ZpracovaniDat.Show()
        Application.DoEvents()
        KartyClenu.Show()
    End Sub
End Class
