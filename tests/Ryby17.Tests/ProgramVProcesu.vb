Imports System.Reflection

''' <summary>
''' Ryby17.exe started as its own process in a folder of its own, with its Data17.mdb beside it, and
''' driven through the X display with xdotool, for the paths that end the program with End. Where to
''' click is read from the program's own forms laid out in the test's process.
''' </summary>
Friend Class ProgramVProcesu
    Implements IDisposable

    Public ReadOnly Slozka As String = NovaSlozka()
    Public ReadOnly Databaze As String
    Private _proces As Process

    Public Sub New(Optional licence As String = Nothing)
        For Each soubor In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim jmeno = IO.Path.GetFileName(soubor)
            If jmeno.StartsWith("Ryby17.exe") OrElse jmeno.EndsWith(".dll") Then
                IO.File.Copy(soubor, IO.Path.Combine(Slozka, jmeno))
            End If
        Next
        Databaze = NovaData17(Slozka)
        If licence IsNot Nothing Then IO.File.WriteAllText(IO.Path.Combine(Slozka, "Licence.17"), licence)
    End Sub

    Public ReadOnly Property Proces As Process
        Get
            Return _proces
        End Get
    End Property

    Public Sub Spust()
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(Slozka, "Ryby17.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = Slozka}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        _proces = Process.Start(start)
    End Sub

    Private Shared Function Xdotool(argumenty As String) As String
        Dim start As New ProcessStartInfo("xdotool", argumenty) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using proces = Process.Start(start)
            Dim vystup = proces.StandardOutput.ReadToEnd()
            proces.WaitForExit()
            Return vystup.Trim()
        End Using
    End Function

    ''' <summary>The title as xdotool's pattern: it compares bytes, so a letter with a diacritic matches any bytes.</summary>
    Private Shared Function Vzor(titulek As String) As String
        Return """^" & String.Concat(titulek.Select(Function(z) If(AscW(z) < 128, z.ToString(), ".+"))) & "$"""
    End Function

    ''' <summary>Waits until a window with this title shows; returns its id.</summary>
    Public Function CekejNaOkno(titulek As String) As String
        For pokus = 1 To 300
            Dim okna = Xdotool("search --onlyvisible --name " & Vzor(titulek))
            If okna <> "" Then
                Threading.Thread.Sleep(700)
                Return okna.Split(ControlChars.Lf).Last()
            End If
            If _proces.HasExited Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException("Okno """ & titulek & """ se neukázalo.")
    End Function

    ''' <summary>Waits for a message box with this title, confirms it with Enter and waits until it is gone.</summary>
    Public Sub Potvrd(titulek As String)
        Dim okno = CekejNaOkno(titulek)
        ' The keys go to the window under the pointer, so the pointer is put into the box first; Enter
        ' is pressed again until the box is gone, as one pressed before it takes the focus is lost.
        For pokus = 1 To 10
            Klikni(okno, New Drawing.Point(5, 5))
            Stiskni("Return")
            For cekani = 1 To 25
                Threading.Thread.Sleep(200)
                If Not Xdotool("search --onlyvisible --name " & Vzor(titulek)).Split(ControlChars.Lf).Contains(okno) Then Return
            Next
        Next
    End Sub

    ''' <summary>Clicks the point of a window (client coordinates).</summary>
    Public Sub Klikni(okno As String, bod As Drawing.Point)
        Xdotool("mousemove --window " & okno & " " & bod.X & " " & bod.Y & " click 1")
    End Sub

    ''' <summary>The centre of a top-level menu item, as the form lays it out.</summary>
    Public Shared Function StredPolozky(polozka As ToolStripItem) As Drawing.Point
        Dim lista = polozka.Owner
        lista.FindForm().CreateControl()
        lista.PerformLayout()
        Return New Drawing.Point(lista.Left + polozka.Bounds.Left + polozka.Width \ 2, lista.Top + polozka.Bounds.Top + polozka.Height \ 2)
    End Function

    ''' <summary>The centre of a control of a form, in the form's client coordinates.</summary>
    Public Shared Function StredPrvku(prvek As Control) As Drawing.Point
        Dim bod = New Drawing.Point(prvek.Width \ 2, prvek.Height \ 2)
        Dim c = prvek
        While Not TypeOf c Is Form
            bod.Offset(c.Left, c.Top)
            c = c.Parent
        End While
        Return bod
    End Function

    Public Sub Napis(text As String)
        Xdotool("type --delay 30 """ & text & """")
    End Sub

    Public Sub Stiskni(klavesa As String)
        Xdotool("key " & klavesa)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _proces IsNot Nothing AndAlso Not _proces.HasExited Then _proces.Kill()
    End Sub
End Class
