Partial Class KartyClenu
    Inherits System.Windows.Forms.Form

End Class
