''' <summary>
''' Builds a query for the Prestupky table from the form's choices into the shared SQLPrestupky
''' string, then closes and opens ZaznamyPrestupku to show the result.
''' </summary>
Public Class FiltrPrestupku

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Starting with "ID >0" lets each later condition be appended with AND.
        SQLPrestupky = "SELECT * FROM Prestupky WHERE ID >0"
        ' Apostrophes are doubled so a name like O'Neil stays inside the quoted literal.
        If RadioButtonB2.Checked Then SQLPrestupky &= " AND InStr(1, Osoba, '" & TextBox1.Text.Replace("'", "''") & "') > 0"
        If RadioButtonB3.Checked Then SQLPrestupky &= " AND IDClena = " & LabelIdentifikace.Text & ""
        ' Choosing "vše" adds no year condition.
        If ComboBoxZaRok.Text <> "vše" Then SQLPrestupky &= " AND YEAR(Datum) = " & ComboBoxZaRok.Text
        If RadioButtonC1.Checked Then SQLPrestupky &= " ORDER BY Datum"
        If RadioButtonC2.Checked Then SQLPrestupky &= " ORDER BY Osoba, Datum"
        Me.Close()
        ZaznamyPrestupku.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        AkceIdentifikace = "X"c
        IdentifikaceClena.Show()
    End Sub

    Private Sub FiltrPrestupku_Load(sender As Object, e As EventArgs) Handles Me.Load
        ComboBoxZaRok.Text = Letopocet.ToString
    End Sub

End Class
