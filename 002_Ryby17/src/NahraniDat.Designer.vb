Partial Class NahraniDat
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
End Class
