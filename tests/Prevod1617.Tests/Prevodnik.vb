''' <summary>
''' Prevod_16_17.exe started as its own process in a folder of its own, and driven through the X display
''' with xdotool, for the paths that end the program with End.
''' </summary>
Friend Module Prevodnik

    ' Centres of the menu items in the window, as Mono draws them.
    Private ReadOnly PolohaPolozek As New Dictionary(Of String, Integer) From {{"Najdi zdroj", 56}, {"Převeď data", 161}, {"Konec", 248}}

    Friend Function Spust() As Process
        Dim slozka = NovaSlozka()
        For Each soubor In {"Prevod_16_17.exe", "Mono.Data.Sqlite.dll"}
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, soubor), IO.Path.Combine(slozka, soubor))
        Next
        NovaData17(slozka)
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(slozka, "Prevod_16_17.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = slozka}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim program = Process.Start(start)
        CekejNaOkno(program, "Ryby z verze 16")
        Return program
    End Function

    Private Function Xdotool(argumenty As String) As String
        Dim start As New ProcessStartInfo("xdotool", argumenty) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using proces = Process.Start(start)
            Dim vystup = proces.StandardOutput.ReadToEnd()
            proces.WaitForExit()
            Return vystup.Trim()
        End Using
    End Function

    ''' <summary>Waits until a window whose title holds the text is shown.</summary>
    Friend Function CekejNaOkno(program As Process, titulek As String) As String
        For pokus = 1 To 150
            Dim okna = Xdotool("search --onlyvisible --name """ & titulek & """")
            If okna <> "" Then
                Threading.Thread.Sleep(500)
                Return okna.Split(ControlChars.Lf).Last()
            End If
            If program.HasExited Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException("Okno """ & titulek & """ se neukázalo.")
    End Function

    ''' <summary>Clicks an item of the converter's menu.</summary>
    Friend Sub Klikni(program As Process, polozka As String)
        Dim okno = CekejNaOkno(program, "Ryby z verze 16")
        Xdotool("mousemove --window " & okno & " " & PolohaPolozek(polozka) & " 14 click 1")
    End Sub

    ''' <summary>Types a path into the open file dialog and confirms it.</summary>
    Friend Sub NapisDoDialogu(cesta As String)
        Threading.Thread.Sleep(1500)
        Xdotool("type --delay 20 """ & cesta & """")
        Stiskni("Return")
    End Sub

    Friend Sub Stiskni(klavesa As String)
        Xdotool("key " & klavesa)
    End Sub

End Module
