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

    ''' <summary>
    ''' Disposes every window the test opened, hidden default instances too, so that the next test gets
    ''' new ones; disposing asks nothing, where closing the main window would ask to end the program.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each okno In Application.OpenForms.Cast(Of Form)().ToList()
            okno.Dispose()
        Next
        For Each pole In GetType(MyProject.MyForms).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            Dim okno = TryCast(pole.GetValue(Formulare), Form)
            If okno IsNot Nothing Then okno.Dispose()
        Next
    End Sub
End Class
