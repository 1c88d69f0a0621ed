''' <summary>
''' Prints the permits just issued onto the pre-printed permit forms, one button for each. The
''' caller puts up to two coupon numbers into LabelKupon1 and LabelKupon2 and makes the matching
''' Button1 and Button2 visible. A button prints the permit whose coupon stands in its label through
''' the report window: report 421 (MRS permit form) for a coupon starting with "6", otherwise 420
''' (ČRS permit form), with the coupon in HledanaPovolenka.
''' </summary>
Public Class PotiskPovolenek

    Private Sub TiskPovolenky(ByVal Kupon As String)
        If Mid(Kupon, 1, 1) = "6" Then
            CisloSestavy = 421
        Else
            CisloSestavy = 420
        End If
        HledanaPovolenka = Kupon
        ' Modal, because Obsluha opens this form with ShowDialog: the form for the next permit is
        ' put into the printer once the report window is closed.
        TiskoveSestavy.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TiskPovolenky(LabelKupon1.Text)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TiskPovolenky(LabelKupon2.Text)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A form closed after ShowDialog is only hidden and the default instance is used again, so
    ''' the buttons and coupons are cleared for the next caller.
    ''' </summary>
    Private Sub PotiskPovolenek_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Button1.Visible = False
        Button2.Visible = False
        LabelKupon1.Text = ""
        LabelKupon2.Text = ""
    End Sub

End Class
