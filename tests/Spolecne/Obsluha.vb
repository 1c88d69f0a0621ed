Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the dialogs that open while a test drives a form, as a user would: a message box gets the
''' button whose caption is next in Odpovedi (Mono captions them OK, Yes, No, Cancel), a file dialog gets
''' the next path typed into its file-name box and Open or Save pressed. The texts of the message boxes
''' are kept in Zpravy. With no answer left a message box gets OK, or No where it has no OK. Pri gives
''' what to do in a form of the program once it shows (e.g. type a password and press Enter).
''' </summary>
Friend Class Obsluha
    Implements IDisposable

    Private ReadOnly _casovac As New Timer With {.Interval = 100}
    Public ReadOnly Odpovedi As New Queue(Of String)
    Public ReadOnly Zpravy As New List(Of String)
    Private ReadOnly _akce As New Dictionary(Of String, Action(Of Form))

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

    ''' <summary>Runs the action in the first form of that name that shows.</summary>
    Public Sub Pri(formular As String, akce As Action(Of Form))
        _akce(formular) = akce
    End Sub

    ''' <summary>Picks the item of a drop-down list as a user does: the list has the focus, the item is selected and the pick committed.</summary>
    Friend Shared Sub Vyber(seznam As ComboBox, polozka As String)
        seznam.Focus()
        seznam.SelectedIndex = seznam.Items.Cast(Of Object)().ToList().FindIndex(Function(p) p.ToString() = polozka)
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(seznam, {EventArgs.Empty})
    End Sub

    ''' <summary>Calls a handler of the form as the control's event would (e.g. Enter in a text box).</summary>
    Friend Shared Sub Udalost(okno As Form, obsluha As String, odesilatel As Object, argumenty As EventArgs)
        okno.GetType().GetMethod(obsluha, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(okno, {odesilatel, argumenty})
    End Sub

    Private Sub Tik(sender As Object, e As EventArgs)
        For Each okno In Application.OpenForms.Cast(Of Form)().ToList()
            Dim typ = okno.GetType().FullName
            Dim akce As Action(Of Form) = Nothing
            If okno.Visible AndAlso _akce.TryGetValue(okno.GetType().Name, akce) Then
                _akce.Remove(okno.GetType().Name)
                ' Posted, not run here: a dialog the action opens must find the timer free to answer it.
                okno.BeginInvoke(akce, okno)
            ElseIf typ = "System.Windows.Forms.MessageBox+MessageBoxForm" AndAlso okno.Visible Then
                Zpravy.Add(CStr(okno.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno)))
                Dim tlacitka = okno.Controls.OfType(Of Button)().ToList()
                Dim odpoved = If(Odpovedi.Count > 0, Odpovedi.Dequeue(), If(tlacitka.Any(Function(b) b.Text = "OK"), "OK", "No"))
                ' An answer the box does not offer is noted among the messages (the test then fails on
                ' them) and the box gets its first button, so that nothing waits for ever.
                If Not tlacitka.Any(Function(b) b.Text = odpoved) Then
                    Zpravy.Add("(bez tlačítka " & odpoved & ")")
                    odpoved = tlacitka(0).Text
                End If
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
