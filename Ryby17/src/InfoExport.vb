''' <summary>
''' Clicking Button1 closes this window, and the class has no other logic.
''' </summary>
Public Class InfoExport

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
