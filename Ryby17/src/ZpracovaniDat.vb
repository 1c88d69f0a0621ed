''' <summary>
''' Small "please wait" window. Obsluha and the member filters show it just before KartyClenu
''' loads its data, and KartyClenu_Activated closes it once the card is on screen.
''' </summary>
Public Class ZpracovaniDat

    Private Sub ZpracovaniDat_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The caller goes straight on into a long load on the same thread, so the text is painted
        ' now, while the window is new.
        Me.Refresh()
        ' Activated needs the window manager to hand the card the focus, which does not happen
        ' everywhere (Mono without a window manager never raises it), so the card's first showing,
        ' which comes right after its load, closes this window too.
        AddHandler KartyClenu.Shown, AddressOf KartaZobrazena
    End Sub

    Private Sub KartaZobrazena(sender As Object, e As EventArgs)
        RemoveHandler CType(sender, Form).Shown, AddressOf KartaZobrazena
        ' Where Activated came first, this window is already closed.
        If Not Me.IsDisposed Then Me.Close()
    End Sub
End Class
