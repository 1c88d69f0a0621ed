Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Encrypts (JakSifrovat = "S") or decrypts (JakSifrovat = "D") the database file at AdresaDatabaze,
''' then closes itself. The encrypted file is the mark Hlavicka, a 16-byte salt, a 16-byte IV and the
''' whole original file in AES (key from the fixed passphrase and the salt). A file without the mark is
''' taken as not encrypted, so decrypting a plain file or encrypting an encrypted one leaves it as it is.
''' </summary>
Public Class DialogSifrovani

    Private Shared ReadOnly Hlavicka As Byte() = System.Text.Encoding.ASCII.GetBytes("DBSIFRA1")
    Private Const Heslo As String = "Rybarska-evidence/MO/Data-v-klidu/2017"
    Private Const Iteraci As Integer = 10000

    ''' <summary>
    ''' The work starts from the timer, so the window is painted first. The default instance is shown
    ''' again for a second run (decrypted at start, encrypted at the end), hence VisibleChanged rather
    ''' than Load or Shown, which come only once.
    ''' </summary>
    Private Sub DialogSifrovani_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ProgressBar1.Value = 0
            If JakSifrovat = "D"c Then
                LabelStav.Text = "Dešifrování databáze, čekejte prosím..."
            Else
                LabelStav.Text = "Šifrování databáze, čekejte prosím..."
            End If
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Dim Docasny As String = AdresaDatabaze & ".tmp"
        Try
            If JakSifrovat = "D"c Then
                Desifrovat(AdresaDatabaze, Docasny)
            ElseIf JakSifrovat = "S"c Then
                Zasifrovat(AdresaDatabaze, Docasny)
            End If
        Catch ex As Exception
            ' The original file is replaced only after the whole new file was written, so on any
            ' failure it stays as it was and only the unfinished copy is removed.
            If File.Exists(Docasny) Then File.Delete(Docasny)
            If JakSifrovat = "D"c Then
                MsgBox("Databázi se nepodařilo dešifrovat!" & vbCr & ex.Message)
            Else
                MsgBox("Databázi se nepodařilo zašifrovat!" & vbCr & ex.Message)
            End If
        End Try
        Me.Close()
    End Sub

    Private Sub Zasifrovat(cesta As String, docasny As String)
        If JeZasifrovana(cesta) Then
            LabelStav.Text = "Databáze je již zašifrovaná."
            LabelStav.Refresh()
            Exit Sub
        End If
        Dim Sul(15) As Byte
        Using Generator As RandomNumberGenerator = RandomNumberGenerator.Create()
            Generator.GetBytes(Sul)
        End Using
        Using Sifra As Aes = Aes.Create()
            Sifra.Key = Klic(Sul)
            Sifra.GenerateIV()
            Using Vstup As FileStream = File.OpenRead(cesta), Vystup As FileStream = File.Create(docasny)
                Vystup.Write(Hlavicka, 0, Hlavicka.Length)
                Vystup.Write(Sul, 0, Sul.Length)
                Vystup.Write(Sifra.IV, 0, Sifra.IV.Length)
                Using Sifrovac As New CryptoStream(Vystup, Sifra.CreateEncryptor(), CryptoStreamMode.Write)
                    Kopirovat(Vstup, Sifrovac)
                End Using
            End Using
        End Using
        Nahradit(docasny, cesta)
        LabelStav.Text = "Databáze zašifrována."
        LabelStav.Refresh()
    End Sub

    Private Sub Desifrovat(cesta As String, docasny As String)
        If Not JeZasifrovana(cesta) Then
            LabelStav.Text = "Databáze není zašifrovaná."
            LabelStav.Refresh()
            Exit Sub
        End If
        Using Vstup As FileStream = File.OpenRead(cesta)
            Dim Znacka(Hlavicka.Length - 1) As Byte
            Dim Sul(15) As Byte
            Dim IV(15) As Byte
            Vstup.Read(Znacka, 0, Znacka.Length)
            Vstup.Read(Sul, 0, Sul.Length)
            Vstup.Read(IV, 0, IV.Length)
            Using Sifra As Aes = Aes.Create()
                Sifra.Key = Klic(Sul)
                Sifra.IV = IV
                ' A wrong key or a damaged file fails on the padding at the end of the data, before
                ' the original is touched.
                Using Vystup As FileStream = File.Create(docasny), Desifrovac As New CryptoStream(Vystup, Sifra.CreateDecryptor(), CryptoStreamMode.Write)
                    Kopirovat(Vstup, Desifrovac)
                End Using
            End Using
        End Using
        Nahradit(docasny, cesta)
        LabelStav.Text = "Databáze dešifrována."
        LabelStav.Refresh()
    End Sub

    ''' <summary>True when the file starts with the mark of an encrypted database.</summary>
    Private Function JeZasifrovana(cesta As String) As Boolean
        Dim Znacka(Hlavicka.Length - 1) As Byte
        Dim Precteno As Integer
        Using Vstup As FileStream = File.OpenRead(cesta)
            Precteno = Vstup.Read(Znacka, 0, Znacka.Length)
        End Using
        Return Precteno = Hlavicka.Length AndAlso Znacka.SequenceEqual(Hlavicka)
    End Function

    Private Function Klic(sul As Byte()) As Byte()
        Using Odvozeni As New Rfc2898DeriveBytes(Heslo, sul, Iteraci)
            Return Odvozeni.GetBytes(32)
        End Using
    End Function

    ''' <summary>Copies the rest of the input into the output and moves the progress bar.</summary>
    Private Sub Kopirovat(vstup As Stream, vystup As Stream)
        Dim Zacatek As Long = vstup.Position
        Dim Celkem As Long = Math.Max(vstup.Length - Zacatek, 1)
        Dim Buffer(65535) As Byte
        Dim Precteno As Integer = vstup.Read(Buffer, 0, Buffer.Length)
        While Precteno > 0
            vystup.Write(Buffer, 0, Precteno)
            ProgressBar1.Value = CInt(Math.Min(100, 100 * (vstup.Position - Zacatek) \ Celkem))
            ProgressBar1.Refresh()
            Precteno = vstup.Read(Buffer, 0, Buffer.Length)
        End While
    End Sub

    ''' <summary>Puts the finished temporary file in place of the database file.</summary>
    Private Sub Nahradit(docasny As String, cesta As String)
        File.Delete(cesta)
        File.Move(docasny, cesta)
    End Sub

End Class
