Imports System.IO
Imports System.IO.Compression
Imports System.Data.OleDb
Public Class VolbaDatabaze
    ''' <summary>
    ''' Full path of the licence file; it is set and read only inside VolbaDatabaze_Load.
    ''' </summary>
    Private AdresaLicence As String
    Private Sub KonecToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonecToolStripMenuItem.Click
        End
    End Sub
    ''' <summary>
    ''' Replaces every licence value with fixed demo values, including a ten-member limit and 2019
    ''' as the only usable year. It is called whenever the licence file is missing or unreadable, or
    ''' its checksum does not match.
    ''' </summary>
    Private Sub NactiDemo()
        LicenceUzivatel = "Demoverze"
        LicenceCislo = 0
        LicenceCisloMO = 0
        LicencePocetClenuMO = 10
        LicenceRokPlatnosti = 2019
        LicenceDatum = "1.1.2019"
        MaxLetopocet = 2019
        MsgBox("Demoverzi lze testovat pouze v rámci roku 2019!")
    End Sub
    ''' <summary>
    ''' Writes the unpacked copy beside the source file, with the last extension removed.
    ''' File.Create overwrites any existing file of that name. A copy error is rethrown after the
    ''' Using blocks close the streams, so a partly written output file can remain for the caller to
    ''' delete.
    ''' </summary>
    Private Sub Decompress(fileToDecompress As FileInfo)
        Using originalFileStream As FileStream = fileToDecompress.OpenRead()
            Dim currentFileName As String = fileToDecompress.FullName
            ' Example: for C:\App\Aktualizator17.exe.gz the extension ".gz" is two plus one
            ' characters long, so the result is C:\App\Aktualizator17.exe.
            Dim newFileName As String = currentFileName.Remove(currentFileName.Length - fileToDecompress.Extension.Length)
            Using decompressedFileStream As FileStream = File.Create(newFileName)
                Using decompressionStream As GZipStream = New GZipStream(originalFileStream, CompressionMode.Decompress)
                    Try
                        decompressionStream.CopyTo(decompressedFileStream)
                    Catch ex As Exception
                        Throw
                    End Try
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Downloads a small version file and compares it with VerzeProgramu/PodverzeProgramu, so both
    ''' must be set before this runs. If an update applies, it fetches and unpacks the updater,
    ''' closes the form, starts the updater and ends the program.
    ''' </summary>
    Private Sub OverAktualizaci()
        Dim CestaDoSlozky As String
        Dim VerzeInternet As Integer
        Dim PodverzeInternet As Integer
        ' Cuts the last ten characters off the executable path. This assumes the executable's file
        ' name is exactly ten characters, so the result is the folder ending in a backslash.
        CestaDoSlozky = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 10)
        ' An old copy is removed first so that stale content is not read as fresh; a failed delete
        ' is ignored.
        If IO.File.Exists(CestaDoSlozky & "verze17.txt") = True Then
            Try
                IO.File.Delete(CestaDoSlozky & "verze17.txt")
            Catch ex As Exception
            End Try
        End If
        Try
            My.Computer.Network.DownloadFile("http://updates.example/podpora/verze17.txt", CestaDoSlozky & "verze17.txt")
        Catch ex As Exception
            MsgBox("Nepodařilo se zjistit, zda na internetu existuje novější verze programu." & Chr(13) &
                    "Pro ověření dostupnosti nové aktualizace připojte váš počítač  k internetu a program znovu spuťte!")
            Exit Sub
        End Try
        If IO.File.Exists(CestaDoSlozky & "verze17.txt") = True Then
            Dim cteni As New IO.StreamReader(CestaDoSlozky & "verze17.txt")
            Dim ObsahVerze As String
            Try
                ObsahVerze = cteni.ReadToEnd
                ' The expected format has the major version in characters 1–2 and the minor
                ' version from character 4, e.g. "17.5" gives 17 and 5. Non-numeric text makes the
                ' implicit Integer conversion throw, which zeroes both.
                VerzeInternet = Mid(ObsahVerze, 1, 2)
                PodverzeInternet = Mid(ObsahVerze, 4)
            Catch ex As Exception
                MsgBox("Nepodařilo se zjistit, zda neexistuje novější verze programu...")
                VerzeInternet = 0
                PodverzeInternet = 0
            Finally
                cteni.Close()
            End Try
        Else
            MsgBox("Nepodařilo se zjistit, zda neexistuje novější verze programu...")
            VerzeInternet = 0
            PodverzeInternet = 0
        End If
        ' The single-pass loop exists only so that Exit For can skip the update steps. Same major
        ' with minor ≤ current, or an older major, means no update. A newer major asks first. Same
        ' major with a newer minor, e.g. 17.5 against 17.4, falls through to the download without
        ' asking.
        For i As Int32 = 1 To 1
            If VerzeInternet = VerzeProgramu And PodverzeInternet <= PodverzeProgramu Then Exit For
            If VerzeInternet < VerzeProgramu Then Exit For
            ' AndAlso keeps the Yes/No prompt from appearing unless the major version is newer.
            If VerzeInternet > VerzeProgramu AndAlso MsgBox("Je dostupná nová verze " & VerzeInternet & "." & PodverzeInternet & ". Bude ale třeba doinstalovat nové verze komponent Crystal Report Runtime Engine a pokud váš operační systém neobsahuje, pak i vyšší verzi Framework (4.6.1). Stažení a instalace je zdarma a postup, včetně odkazů ke stažení, naleznete v novém staženém manuálu. Instalaci příliš neodkládejte, podpora starší verze tímto končí. Instalovat nyní?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit For
            If System.IO.File.Exists(CestaDoSlozky & "Aktualizator17.exe.gz") = True Then
                Try
                    IO.File.Delete(CestaDoSlozky & "Aktualizator17.exe.gz")
                Catch ex As Exception
                End Try
            End If
            Try
                My.Computer.Network.DownloadFile("https://updates.example/podpora/Aktualizator17.exe.gz", CestaDoSlozky & "Aktualizator17.exe.gz")
            Catch ex As Exception
                MsgBox("Nepodařilo se stáhnout aktuálizátor programu...." & Chr(13) & ex.ToString)
                Exit Sub
            End Try
            ' The exact file name pattern matches at most the one downloaded archive.
            Dim dir As New DirectoryInfo(CestaDoSlozky)
            Try
                For Each foundFile As FileInfo In dir.GetFiles("Aktualizator17.exe.gz")
                    Decompress(foundFile)
                Next foundFile
            Catch ex As Exception
                ' If unpacking fails, any partly written executable is removed before the message
                ' is shown.
                Try
                    IO.File.Delete(CestaDoSlozky & "Aktualizator17.exe")
                Catch ex2 As Exception
                End Try
                MsgBox("Nepodařilo se rozbalit aktualizátor programu...." & Chr(13) & ex.ToString)
                Exit Sub
            End Try
            If System.IO.File.Exists(CestaDoSlozky & "Aktualizator17.exe.gz") = True Then
                Try
                    IO.File.Delete(CestaDoSlozky & "Aktualizator17.exe.gz")
                Catch ex As Exception
                End Try
            End If
            ' End inside the Try stops the whole process once the updater has started; if the
            ' start throws, only this method is left.
            Me.Close()
            Try
                Process.Start(CestaDoSlozky & "Aktualizator17.exe")
                End
            Catch ex As Exception
            End Try
            Exit Sub
        Next

    End Sub
    ''' <summary>
    ''' The current version is set first because OverAktualizaci compares against it. After that,
    ''' the licence is read, and any failure falls back to demo mode.
    ''' </summary>
    Private Sub VolbaDatabaze_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VerzeProgramu = 17
        PodverzeProgramu = 4
        OverAktualizaci()

        Try
            AdresaLicence = "F:\Licence.17"

            ' This value replaces the fixed path assigned on the previous line.
            AdresaLicence = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 10) & "Licence.17"

            ' The first line holds fixed-width fields: number (1–5), organisation number (6–9),
            ' member count (10–14), year (15–18), date (19–28), user name (29–70) and 15 check
            ' characters (71–85). A non-numeric field throws during the implicit conversion.
            Dim przzr As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(AdresaLicence)
            Dim RadekLicence As String
            RadekLicence = przzr.ReadLine()
            LicenceCislo = Mid(RadekLicence, 1, 5)
            LicenceCisloMO = Mid(RadekLicence, 6, 4)
            LicencePocetClenuMO = Mid(RadekLicence, 10, 5)
            LicenceRokPlatnosti = Mid(RadekLicence, 15, 4)
            MaxLetopocet = LicenceRokPlatnosti
            LicenceDatum = Mid(RadekLicence, 19, 10)
            LicenceUzivatel = Trim(Mid(RadekLicence, 29, 42))

            ' A leading "ČRS MO" is expanded. Mid from 8 skips those six characters and the
            ' following space, e.g. "ČRS MO Brno" becomes "ČRS, z.s., MO Brno".
            If InStr(1, LicenceUzivatel, "ČRS MO") = 1 Then
                LicenceUzivatel = "ČRS, z.s., MO " & Mid(LicenceUzivatel, 8)
            End If
            If InStr(1, LicenceUzivatel, "MRS MO") = 1 Then
                LicenceUzivatel = "MRS, z.s., MO " & Mid(LicenceUzivatel, 8)
            End If

            Dim SoucetSifra As Long
            Dim SifraV10 As Long
            Dim SifraV3 As String = ""
            Dim ZnakSifry As String

            SoucetSifra = 0
            ' Sums the Asc codes of every character except the last 15, so for an 85-character
            ' line the check characters are left out of the sum.
            For i As Int32 = 1 To Len(RadekLicence) - 15
                SoucetSifra = SoucetSifra + Asc(Mid(RadekLicence, i, 1))
            Next

            ' Each check character is mapped to one base-3 digit. A character that matches no Case
            ' adds nothing, so SifraV3 ends up shorter than 15, and CInt of an empty Mid result
            ' below throws, which leads to demo mode.
            For i As Int32 = 71 To 85
                ZnakSifry = Mid(RadekLicence, i, 1)
                Select Case ZnakSifry
                    Case "0", "3", "5", "8", "B", "C", "D", "E", "X", "Z"
                        SifraV3 = SifraV3 & "1"
                    Case "1", "6", "7", "9", "F", "H", "I", "P", "Q", "R"
                        SifraV3 = SifraV3 & "2"
                    Case "2", "4", "A", "G", "J", "K", "L", "O", "S", "Y"
                        SifraV3 = SifraV3 & "0"
                End Select
            Next

            SifraV10 = 0
            ' Reads SifraV3 as a base-3 number with the first digit most significant. For example,
            ' "000000000000012" gives 1·3 + 2·1 = 5, and the largest possible value is 3^15 − 1 =
            ' 14348906.
            For i As Int32 = 1 To 15
                SifraV10 = SifraV10 + CInt(Mid(SifraV3, i, 1)) * 3 ^ (15 - i)
            Next

            przzr.Close()

            ' On a match, the values read from the file stay in effect.
            If SoucetSifra = SifraV10 Then
            Else
                NactiDemo()
            End If
        Catch ex As Exception
            NactiDemo()

        End Try

        RadioButton1.Checked = True
    End Sub
    ''' <summary>
    ''' Probes the database by reading the Cleni table. Any failure, including a missing file, is
    ''' treated as an encrypted database: JakSifrovat is set to "D" and DialogSifrovani is shown
    ''' modally.
    ''' </summary>
    Private Sub Desifrovani()
        Dim OleConViz As New OleDb.OleDbConnection
        Dim Dodavatel As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ZdrojDat As String = "Data Source = " & AdresaDatabaze
        OleConViz.ConnectionString = Dodavatel & ZdrojDat

        Dim dtRadk As DataTable
        Dim Test As Char

        Try
            Dim SqlPrikaz As String = "SELECT ID FROM Cleni"
            Dim dtaAdap1 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(SqlPrikaz, OleConViz)
            dtRadk = New DataTable
            dtaAdap1.Fill(dtRadk)
            ' The table serves only as a probe; its rows are never used.
            dtRadk.Dispose()
            Test = "N"c
        Catch ex As Exception
            Test = "A"c
        End Try

        If Test = "A" Then
            JakSifrovat = "D"c
            DialogSifrovani.ShowDialog()
        End If

    End Sub
    Private Sub PřipojitDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PřipojitDataToolStripMenuItem.Click
        Dim dtRadk As DataTable
        ' RadioButton1 selects Data17.mdb in the program folder, using the same ten-character trim
        ' as the licence path. Otherwise the user picks a file.
        If RadioButton1.Checked = True Then
            AdresaDatabaze = "F:\Data17.mdb"
            AdresaDatabaze = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 10) & "Data17.mdb"
        Else
            Try

                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Title = "Připojení databáze"
                OpenFileDialog1.Filter = "(*.mdb)|*.mdb"
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    AdresaDatabaze = OpenFileDialog1.FileName
                Else
                    MsgBox("Data nepřipojena - nelze pokračovat!")
                    Exit Sub
                End If
            Catch ex As Exception
                ' After this message, execution still continues with whatever AdresaDatabaze
                ' already holds.
                MsgBox("Nepodařilo se otevřít databázi!" & Chr(13) & ex.ToString)
            End Try
        End If

        ' The form is hidden before the decryption and login dialogs, and Hlavni is shown at the
        ' end.
        Me.Visible = False
        VyhledaniParametru = False
        Desifrovani()
        Dim OleConViz As New OleDb.OleDbConnection
        Dim Dodavatel As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"



        Dim ZdrojDat As String = "Data Source = " & AdresaDatabaze
        OleConViz.ConnectionString = Dodavatel & ZdrojDat

        Dim SqlPrikaz As String
        Try
            ' A True value in P2 of the admin row means the login dialog is required. If no admin
            ' row exists, Rows(0) throws, the error message is shown and the program ends.
            SqlPrikaz = "SELECT P2 FROM Uzivatele WHERE Uzivatel = 'admin'"
            Dim dtaAdap1 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(SqlPrikaz, OleConViz)
            dtRadk = New DataTable
            dtaAdap1.Fill(dtRadk)

            ' This default is set before the optional login dialog runs.
            PrihlasenyUzivatel = "neověřený"
            If dtRadk.Rows(0).Item("P2") = True Then
                OveritUzivatele.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox("Program nenašel data v tabulce Uzivatele! Databázi se nepodařilo dešifrovat nebo jste neprovedli aktualizaci struktury databáze č.7... Bez této aktualizace nelze pokračovat!")
            End
        End Try

        Hlavni.Show()

    End Sub
End Class
