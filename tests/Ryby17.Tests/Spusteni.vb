Imports Ryby17.My

''' <summary>
''' The program started in the test's own process the way a user starts it: VolbaDatabaze (the update
''' check fails here, the demo licence is read), "data v jiné složce" and Připojit data with the test's
''' database, then the main window. Forms are the program's default instances of this thread.
''' </summary>
Public MustInherit Class TestProgramu
    Implements IDisposable

    Protected ReadOnly Slozka As String = NovaSlozka()
    Protected ReadOnly Databaze As String = NovaData17(Slozka)

    Friend Shared ReadOnly Property Formulare As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    ''' <summary>Connects the database through VolbaDatabaze; the answers go to the dialogs that open on the way.</summary>
    Friend Function Pripoj(ParamArray odpovedi() As String) As Obsluha
        Dim obsluha As New Obsluha({"OK", "OK", Databaze}.Concat(odpovedi).ToArray())
        Formulare.VolbaDatabaze.Show()
        Formulare.VolbaDatabaze.RadioButton2.Checked = True
        Formulare.VolbaDatabaze.PřipojitDataToolStripMenuItem.PerformClick()
        Return obsluha
    End Function

    ''' <summary>Closes what the test opened; the main window is only disposed, since closing it asks to end the program.</summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each okno In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf okno Is Hlavni OrElse TypeOf okno Is OveritUzivatele Then okno.Dispose() Else okno.Close()
        Next
    End Sub
End Class
