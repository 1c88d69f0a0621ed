Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the dialogs that open while a test drives a form, as a user would: a message box gets the
''' button whose caption is next in Odpovedi (Mono captions them OK, Yes, No, Cancel), a file dialog gets
''' the next path typed into its file-name box and Open or Save pressed. The texts of the message boxes
''' are kept in Zpravy. With no answer left a message box gets OK, or No where it has no OK.
''' </summary>
Friend Class Obsluha
    Implements IDisposable

    Private ReadOnly _casovac As New Timer With {.Interval = 100}
    Public ReadOnly Odpovedi As New Queue(Of String)
    Public ReadOnly Zpravy As New List(Of String)

    Public Sub New(ParamArray odpovedi() As String)
        For Each odpoved In odpovedi
            Me.Odpovedi.Enqueue(odpoved)
        Next
        AddHandler _casovac.Tick, AddressOf Tik
        _casovac.Start()
    End Sub

    Friend Shared Function Vse(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Vse(x)))
    End Function

    Private Sub Tik(sender As Object, e As EventArgs)
        For Each okno In Application.OpenForms.Cast(Of Form)().ToList()
            Dim typ = okno.GetType().FullName
            If typ = "System.Windows.Forms.MessageBox+MessageBoxForm" AndAlso okno.Visible Then
                Zpravy.Add(CStr(okno.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno)))
                Dim tlacitka = okno.Controls.OfType(Of Button)().ToList()
                Dim odpoved = If(Odpovedi.Count > 0, Odpovedi.Dequeue(), If(tlacitka.Any(Function(b) b.Text = "OK"), "OK", "No"))
                tlacitka.First(Function(b) b.Text = odpoved).PerformClick()
            ElseIf typ = "System.Windows.Forms.CommonDialog+DialogForm" AndAlso okno.Visible AndAlso Odpovedi.Count > 0 Then
                Dim nazev = Vse(okno).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList AndAlso c.GetType() Is GetType(ComboBox))
                nazev.Text = Odpovedi.Dequeue()
                Vse(okno).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _casovac.Stop()
        _casovac.Dispose()
    End Sub
End Class
