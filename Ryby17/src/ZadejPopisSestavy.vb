''' <summary>
''' Asks for the description printed under the title of a report (PopisSestavy). FiltrPovolenek
''' opens it with ShowDialog before report 401 and shows the report whatever the answer, so every
''' way out of the dialog leaves PopisSestavy set: the typed text after "Pokračuj", otherwise "".
''' </summary>
Public Class ZadejPopisSestavy

    ''' <summary>
    ''' Load runs on every ShowDialog, so a text left over from an earlier report is never used.
    ''' </summary>
    Private Sub ZadejPopisSestavy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopisSestavy = ""
        TextBox1.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PopisSestavy = Trim(TextBox1.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
