' Builds an encoded yearly report for the MO in LicenceCisloMO and the year in Letopocet. On load
' the form counts rows in Cleni, CiselnikRS, Povolenky, Ulovky and KontrolyRS in the Jet database
' at AdresaDatabaze and shows each count in a label. It then joins the labels into a digit string
' ending in their sum. Each digit is swapped for a randomly picked character, and the result is
' written to a .hus file beside the executable. The button only closes the form and says where the
' file is.
Imports System.Data.OleDb

Public Class KontrolniHlaseni
    Private Sub KontrolniHlaseni_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LblMO.Text = LicenceCisloMO
        LblRok.Text = Letopocet
        'kontrolní součet
        Dim OleDBConnection1 As New OleDbConnection()
        Dim Radek1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim stDat = ("Data Source = " + AdresaDatabaze)
        ' The connection is never opened explicitly; each Fill below opens the closed connection
        ' and closes it again.
        OleDBConnection1.ConnectionString = Radek1 + stDat

        ' Member status is kept in one column per year, so the year is appended to the column
        ' name; only rows whose status for Letopocet is 'Člen' are counted.
        Dim OleDBDataAdapter1 As New OleDbDataAdapter("SELECT COUNT(Legitimace) As Pocet FROM Cleni WHERE StavClenstvi" & CStr(Letopocet) & " = 'Člen'", OleDBConnection1)
        Dim vysledek1 As New DataTable
        OleDBDataAdapter1.Fill(vysledek1)
        ' COUNT returns a single row even when nothing matches, so Rows(0) exists; the count is
        ' kept only as label text and read back from there later.
        LblKarty.Text = vysledek1.Rows(0)("Pocet")
        vysledek1.Clear()

        ' Unlike the other four counts, this one has no year filter.
        Dim OleDBDataAdapter2 As New OleDbDataAdapter("SELECT COUNT(CisloRS) As Pocet FROM CiselnikRS", OleDBConnection1)
        vysledek1 = New DataTable
        OleDBDataAdapter2.Fill(vysledek1)
        LblCleniRS.Text = vysledek1.Rows(0)("Pocet")
        vysledek1.Clear()

        Dim OleDBDataAdapter3 As New OleDbDataAdapter("SELECT COUNT(Kupon) As Pocet FROM Povolenky WHERE Rok =  " & CStr(Letopocet), OleDBConnection1)
        vysledek1 = New DataTable
        OleDBDataAdapter3.Fill(vysledek1)
        LblPovolenky.Text = vysledek1.Rows(0)("Pocet")
        vysledek1.Clear()

        Dim OleDBDataAdapter4 As New OleDbDataAdapter("SELECT COUNT(ID) As Pocet FROM Ulovky WHERE Rok = " & CStr(Letopocet), OleDBConnection1)
        vysledek1 = New DataTable
        OleDBDataAdapter4.Fill(vysledek1)
        LblUlovky.Text = vysledek1.Rows(0)("Pocet")
        vysledek1.Clear()

        Dim OleDBDataAdapter5 As New OleDbDataAdapter("SELECT COUNT(ID) As Pocet FROM KontrolyRS WHERE Rok = " & CStr(Letopocet), OleDBConnection1)
        vysledek1 = New DataTable
        OleDBDataAdapter5.Fill(vysledek1)
        LblKontroly.Text = vysledek1.Rows(0)("Pocet")
        vysledek1.Clear()

        ' MO and year each get exactly one leading zero, with no padding to a fixed width.
        Dim Retezec As String = "0" + LblMO.Text + "0" + LblRok.Text
        ' Each comparison converts the label text to a number; the four checks pad a count to five
        ' digits, e.g. 42 passes three of them and becomes 00042, while 100000 or more is appended
        ' unpadded.
        If LblKarty.Text < 10000 Then Retezec = Retezec + "0"
        If LblKarty.Text < 1000 Then Retezec = Retezec + "0"
        If LblKarty.Text < 100 Then Retezec = Retezec + "0"
        If LblKarty.Text < 10 Then Retezec = Retezec + "0"
        Retezec = Retezec + (LblKarty.Text)
        If LblCleniRS.Text < 10000 Then Retezec = Retezec + "0"
        If LblCleniRS.Text < 1000 Then Retezec = Retezec + "0"
        If LblCleniRS.Text < 100 Then Retezec = Retezec + "0"
        If LblCleniRS.Text < 10 Then Retezec = Retezec + "0"
        Retezec = Retezec + (LblCleniRS.Text)
        If LblPovolenky.Text < 10000 Then Retezec = Retezec + "0"
        If LblPovolenky.Text < 1000 Then Retezec = Retezec + "0"
        If LblPovolenky.Text < 100 Then Retezec = Retezec + "0"
        If LblPovolenky.Text < 10 Then Retezec = Retezec + "0"
        Retezec = Retezec + (LblPovolenky.Text)
        If LblUlovky.Text < 10000 Then Retezec = Retezec + "0"
        If LblUlovky.Text < 1000 Then Retezec = Retezec + "0"
        If LblUlovky.Text < 100 Then Retezec = Retezec + "0"
        If LblUlovky.Text < 10 Then Retezec = Retezec + "0"
        Retezec = Retezec + (LblUlovky.Text)
        If LblKontroly.Text < 10000 Then Retezec = Retezec + "0"
        If LblKontroly.Text < 1000 Then Retezec = Retezec + "0"
        If LblKontroly.Text < 100 Then Retezec = Retezec + "0"
        If LblKontroly.Text < 10 Then Retezec = Retezec + "0"
        Retezec = Retezec + (LblKontroly.Text)
        Dim Soucet As Long
        ' The sum is padded to six digits the same way, e.g. 3456 passes the checks against 100000
        ' and 10000 and becomes 003456.
        Soucet = CLng(LblMO.Text) + CLng(LblRok.Text) + CLng(LblKarty.Text) + CLng(LblCleniRS.Text) + CLng(LblPovolenky.Text) + CLng(LblUlovky.Text) + CLng(LblKontroly.Text)
        If Soucet < 100000 Then Retezec = Retezec + "0"
        If Soucet < 10000 Then Retezec = Retezec + "0"
        If Soucet < 1000 Then Retezec = Retezec + "0"
        If Soucet < 100 Then Retezec = Retezec + "0"
        If Soucet < 10 Then Retezec = Retezec + "0"
        Retezec = Retezec + (CStr(Soucet))

        Dim Hlaseni As String
        Randomize()
        Hlaseni = ""
        Dim Text1 As String
        Dim Text2 As String
        ' Each digit becomes one character picked at random from its own set; the ten sets share
        ' no character, so every output character maps back to exactly one digit while the file
        ' text differs from run to run. Characters other than 0 to 9 match no Case and add
        ' nothing.
        For Pocitadlo = 1 To Len(Retezec)
            ' Static keeps one Random for the whole loop instead of creating a new one on each
            ' pass.
            Static Generator As New Random
            Select Case Mid(Retezec, Pocitadlo, 1)
                Case "0"
                    Text1 = "CFGKOPRT"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "1"
                    Text1 = "ADI"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "2"
                    Text1 = "BEL"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "3"
                    Text1 = "HJZ"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "4"
                    Text1 = "MSX"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "5"
                    Text1 = "NQV"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "6"
                    Text1 = "179"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "7"
                    Text1 = "258"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "8"
                    Text1 = "036"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
                Case "9"
                    Text1 = "4UY"
                    Hlaseni = Hlaseni + CStr(Text1(Generator.Next(Text1.Length)))
            End Select
        Next
        ' The path drops the last 11 characters of the executable path; the name carries MO and
        ' year, so rerunning for the same pair overwrites the file.
        Text2 = Mid(Windows.Forms.Application.ExecutablePath, 1, Len(Windows.Forms.Application.ExecutablePath) - 11) + "/Hlaseni-" + LblMO.Text + "-" + LblRok.Text + ".hus"
        Try
            Dim MyFile As New System.IO.StreamWriter(Text2)
            MyFile.Write(Hlaseni)
            MyFile.Close()
        Catch ex As Exception
            ' Any failure in creating or writing the file ends here, and the counts stay on the
            ' form.
            MsgBox("Nepodařilo se zapsat soubor Hlášení!")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        ' The message names the file from the same globals used on load.
        MsgBox("Soubor Hlaseni-" + CStr(LicenceCisloMO) + "-" + CStr(Letopocet) + ".hus naleznete ve složce programu Ryby17." + vbCrLf + "Odešlete ho na ÚS Ostrava!")
    End Sub
End Class
