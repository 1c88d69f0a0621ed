Imports System.Media
Imports System.Data.OleDb
Imports System.Data
Imports System.IO
Imports System.IO.Compression

Partial Public Class Hlavni
    Inherits System.Windows.Forms.Form

    'Je vyžadována pro Návrháře Windows Forms

    Private Sub KontrolyRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontrolyRSToolStripMenuItem.Click
        ImportBRIROZAKontrolyRS.Show()
    End Sub

    Private Sub NálepkaPrůkazkyČRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NálepkaPrůkazkyČRSToolStripMenuItem.Click
        NastaveniPotiskuNalepkyPrukazkyCRS.Show()

    End Sub

    Private Sub SestavaVysokýchBrigádToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavaVysokýchBrigádToolStripMenuItem.Click
        ' The filter form is shown with report 304 already set in CisloSestavy.
        CisloSestavy = 304
        FiltrVysokeBrigady.Show()
    End Sub

    Private Sub VyznamenáníAKárnáOpatřeníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VyznamenáníAKárnáOpatřeníToolStripMenuItem.Click
        VolbaHodnoceni.Show()

    End Sub

    Private Sub KontrolníHlášeníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontrolníHlášeníToolStripMenuItem.Click
        KontrolniHlaseni.Show()
    End Sub

    Private Sub ZáznamyMajetkuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ZáznamyMajetkuToolStripMenuItem1.Click
        ' The asset code lists must have rows. If a list is empty, the check has already shown its
        ' message and returned "N".
        TestCiselnikuMajetku()
        If TestCiselniku = "N" Then Exit Sub
        FiltrMajetku.Show()
    End Sub

    Private Sub TiskovéSestavyMajetkuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskovéSestavyMajetkuToolStripMenuItem.Click
        TestCiselnikuMajetku()
        If TestCiselniku = "N" Then Exit Sub
        FiltrTiskMajetku.Show()
    End Sub

    Private Sub ZáznamyPoštyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZáznamyPoštyToolStripMenuItem.Click
        FiltrPosty.Show()
    End Sub

    Private Sub TiskováSestavaPoštyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskováSestavaPoštyToolStripMenuItem.Click
        FiltrTiskKnihaPosty.Show()
    End Sub


    Private Sub ZpátečníAdresaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZpátečníAdresaToolStripMenuItem.Click
        ZpatecniAdresa.Show()
    End Sub

    Private Sub ObsluhaČlenaVSítiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ObsluhaČlenaVSítiToolStripMenuItem.Click
        FiltrClenaSit.Show()
    End Sub

    Private Sub ÍslaKuponůPovolenekToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÍslaKuponůPovolenekToolStripMenuItem.Click
        CarovyKodPovolenky.Show()

    End Sub

    Private Sub SestavaÚlovkůČlenůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavaÚlovkůČlenůToolStripMenuItem.Click
        ' Report 504 opens TiskoveSestavy directly, with no filter form in between.
        CisloSestavy = 504
        TiskoveSestavy.Show()
    End Sub

    Private Sub ČíslaLegitimacíToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČíslaLegitimacíToolStripMenuItem.Click
        CarovyKodPrukazky.Show()

    End Sub

    Private Sub SumareUlovkuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SumareUlovkuToolStripMenuItem.Click
        FiltrTiskSumare.Show()
    End Sub

    Private Sub ZáznamPlatbyHostaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZáznamPlatbyHostaToolStripMenuItem.Click
        ' The same guest-permit form opens with HostPlatba "A" here and with "N" from the permit
        ' issue item.
        HostPlatba = "A"c
        VydejHostovskePovolenky.Show()
    End Sub

    Private Sub PrůkazkaMRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrůkazkaMRSToolStripMenuItem.Click
        NastaveniPotiskuPrukazkyMRS.Show()
    End Sub

    Private Sub ČRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČRSToolStripMenuItem.Click
        ' The check runs before CisloSestavy is set, so a failed check leaves the earlier report
        ' number in place.
        TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        CisloSestavy = 150
        FiltrPrukazu.Show()

    End Sub

    Private Sub MRSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MRSToolStripMenuItem.Click
        TestCiselnikuClenu()
        If TestCiselniku = "N" Then Exit Sub
        CisloSestavy = 153
        FiltrPrukazu.Show()
    End Sub

    Private Sub ČleniSVydanouPovolenkouToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČleniSVydanouPovolenkouToolStripMenuItem.Click
        ' Unlike reports 150 and 153, report 403 opens FiltrPrukazu without the member code list
        ' check.
        CisloSestavy = 403
        FiltrPrukazu.Show()

    End Sub

    Private Sub EditaceUživatelůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditaceUživatelůToolStripMenuItem.Click
        ' Only the value "N" blocks the user; any other value of Spravce opens the form.
        If Spravce = "N" Then
            MsgBox("Právo nahlížet a editovat záznamy uživatelů má pouze uživatel admin!")
            Exit Sub
        End If
        EditaceUzivatelu.Show()
    End Sub

    Private Sub ZměnaHeslaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZměnaHeslaToolStripMenuItem.Click
        ' The label is filled before ShowDialog so the modal dialog shows the logged-in user.
        NastavitNoveHeslo.LabelUzivatel.Text = PrihlasenyUzivatel
        NastavitNoveHeslo.ShowDialog()
    End Sub

    Private Sub PřehledPřihlášeníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PřehledPřihlášeníToolStripMenuItem.Click
        CisloSestavy = 3000
        TiskoveSestavy.Show()
    End Sub

    Private Sub OdstranitStatistikuStarýchPřipojeníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OdstranitStatistikuStarýchPřipojeníToolStripMenuItem.Click
        If MsgBox("Je připraveno smazání záznamů statistiky připojení starších než 30 dní." & vbNewLine & "Opravdu smazat tyto staré záznamy připojení?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Dim Connection As New OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze 'DatabaseName
        Connection.ConnectionString = Provider & Zdroj
        Dim MyData As OleDbDataAdapter
        Dim DataS As DataTable
        Dim SQLPrikaz As String
        ' The cutoff is thirty days before the present moment. The SQL below uses only its date
        ' part, which Jet reads as midnight, so rows from the cutoff day itself are kept.
        Dim StatistikaPripojeni As Date = DateAdd(DateInterval.Day, -30, Date.Now)

        ' A Jet #...# literal is read month first, which is why Month comes before Day whatever
        ' the regional settings are.
        SQLPrikaz = "DELETE FROM Pripojeni WHERE Datum < #" & StatistikaPripojeni.Month & "/" & StatistikaPripojeni.Day & "/" & StatistikaPripojeni.Year & "#"

        MyData = New OleDbDataAdapter(SQLPrikaz, Connection)
        DataS = New DataTable
        Try
            ' Fill sends the DELETE through the adapter's select command and opens and closes the
            ' connection itself. No rows come back, so DataS stays empty.
            MyData.Fill(DataS)
        Catch ex As Exception
            MsgBox("Nepodařilo se odstranit staré záznamy připojení!" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
        MsgBox("Hotovo!")
    End Sub

    Private Sub DeaktivaceAktivacePřihlášeníHeslemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeaktivaceAktivacePřihlášeníHeslemToolStripMenuItem.Click
        If Spravce = "N" Then
            MsgBox("Nastavení této funkce může provést pouze uživatel skupiny správce (admin)!")
            Exit Sub
        End If

        Dim Connection3 As New OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze 'DatabaseName
        Connection3.ConnectionString = Provider & Zdroj
        Dim MyData3 As OleDbDataAdapter
        Dim DataS3 As DataSet
        Dim SQLPrikaz3 As String
        SQLPrikaz3 = "SELECT * FROM Uzivatele WHERE Uzivatel = 'admin'"
        MyData3 = New OleDbDataAdapter(SQLPrikaz3, Connection3)
        DataS3 = New DataSet
        ' The login switch is the P2 column of the admin row, so that row must exist for Rows(0)
        ' below.
        MyData3.Fill(DataS3, "Uzivatele")

        ' The question always offers the opposite of the current P2 state.
        If DataS3.Tables("Uzivatele").Rows(0).Item("P2") = False Then
            If MsgBox("Přihlašování heslem je deaktivované. Chcete ho aktivovat?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Else
            If MsgBox("Přihlašování heslem je aktivované. Chcete ho deaktivovat?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        End If

        ' The command builder derives the UPDATE from the SELECT above. That works only if the
        ' select returns a primary key or a unique column.
        Dim Prkz As New OleDbCommandBuilder(MyData3) 'creating object for automatic creating of update command
        ' P2 is inverted in memory, and Update writes the changed row back.
        DataS3.Tables("Uzivatele").Rows(0).Item("P2") = Not DataS3.Tables("Uzivatele").Rows(0).Item("P2")
        Try
            MyData3.Update(DataS3, "Uzivatele")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit změnu aktivace/deaktivace přihlášení heslem! - " & ex.ToString)
            ' Closing the main form runs its FormClosing handler, which opens the closing dialog.
            Me.Close()
            Exit Sub
        End Try
        ' The new value of P2 is read only when the program starts.
        MsgBox("Změna nastavení se projeví při následujícím spuštění programu!")

    End Sub
 
    Private Sub ZrušitImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZrušitImportToolStripMenuItem.Click
        ZrusitImportBRIROZA.Show()
    End Sub

    Private Sub KontrolaPlatebPovolenekToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontrolaPlatebPovolenekToolStripMenuItem.Click
        NastaveniKontrolyPovolenek.Show()

    End Sub

    Private Sub SestavaStatistikyKontrolČlenůToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SestavaStatistikyKontrolČlenůToolStripMenuItem.Click
        CisloSestavy = 703
        TiskoveSestavy.Show()
    End Sub

    Private Sub ÚlovkyNaRevírechMOZPovolenekVydanýchJinouMOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÚlovkyNaRevírechMOZPovolenekVydanýchJinouMOToolStripMenuItem.Click
        ImportBRIROZAUlovkyReviryCiziPovolenky.ShowDialog()
    End Sub

    Private Sub RevíryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevíryToolStripMenuItem.Click
        CisloSestavy = 550
        TiskoveSestavy.Show()
    End Sub

    Private Sub UVšechPřihlášeníNastavitOdhlášenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UVšechPřihlášeníNastavitOdhlášenToolStripMenuItem.Click
        Dim Connection As New OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze 'DatabaseName
        Connection.ConnectionString = Provider & Zdroj
        Dim MyData As OleDbDataAdapter
        Dim DataS As DataTable
        Dim SQLPrikaz As String

        ' OleDb parameters are positional, so the single ? takes the one value added below,
        ' whatever its name.
        SQLPrikaz = "UPDATE Pripojeni SET Pripojen = 'N' WHERE Uzivatel <> ?"

        MyData = New OleDbDataAdapter(SQLPrikaz, Connection)
        ' When PrihlasenyUzivatel is Nothing, the placeholder gets an empty string, so the
        ' parameter always has a value.
        MyData.SelectCommand.Parameters.AddWithValue("?", If(PrihlasenyUzivatel, ""))
        DataS = New DataTable
        Try
            MyData.Fill(DataS)
            MsgBox("HOTOVO! U všech záznamů připojení uživatelů, kromě vás (" & PrihlasenyUzivatel & ") bylo do logů zapsáno ukončení připojení!")
        Catch ex As Exception
            MsgBox("Nepodařilo se zapsal ukončení připojení...")
        End Try

    End Sub


    ''' <summary>
    ''' The last extension is removed from the name, for example "Aktualizator.exe.gz" minus ".gz"
    ''' gives "Aktualizator.exe". File.Create overwrites any file already at that path.
    ''' </summary>
    Private Sub Decompress(ByVal fileToDecompress As FileInfo)
        Using originalFileStream As FileStream = fileToDecompress.OpenRead()

            Dim currentFileName As String = fileToDecompress.FullName
            Dim newFileName As String = currentFileName.Remove(currentFileName.Length - fileToDecompress.Extension.Length)

            Using decompressedFileStream As FileStream = File.Create(newFileName)
                Using decompressionStream As GZipStream = New GZipStream(originalFileStream, CompressionMode.Decompress)
                    Try
                        decompressionStream.CopyTo(decompressedFileStream)
                    Catch ex As Exception
                        ' The output stream is closed before File.Delete, because Windows does not
                        ' delete a file that is still open. The partial file is then removed and
                        ' the error passes to the caller.
                        decompressedFileStream.Close()
                        File.Delete(newFileName)
                        Throw
                    End Try
                End Using
            End Using

        End Using
    End Sub

    Private Sub VynucenáAktualizaceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VynucenáAktualizaceToolStripMenuItem.Click
        Dim AdresaSouboru As String

        ' The last 10 characters of the executable path are cut off, which leaves the folder when
        ' the program file name has exactly 10 characters. For example, "C:\Ryby\Ryby17.exe"
        ' becomes "C:\Ryby\".
        AdresaSouboru = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 10)

        ' An older archive is removed first. A failed delete is ignored.
        If System.IO.File.Exists(AdresaSouboru & "Aktualizator.exe.gz") Then
            Try
                System.IO.File.Delete(AdresaSouboru & "Aktualizator.exe.gz")
            Catch ex As Exception
            End Try
        End If

        Try
            ' A failed download only shows a message and the method goes on. Without an archive
            ' the loop below does nothing, and the start step uses whatever Aktualizator.exe is
            ' already in the folder.
            My.Computer.Network.DownloadFile("https://www.updates.example/podpora/Aktualizator.exe.gz", AdresaSouboru & "Aktualizator.exe.gz")
        Catch ex As Exception
            MsgBox("Nepodařilo se stáhnout aktuálizátor programu...." & vbCr & ex.ToString)
        End Try
        Dim directory As New DirectoryInfo(AdresaSouboru)

        Dim file As FileInfo
        ' The pattern has no wildcards, so the loop handles at most the one archive.
        For Each file In directory.GetFiles("Aktualizator.exe.gz")
            Try
                Decompress(file)
            Catch ex As Exception
                MsgBox("Nepodařilo se rozbalit aktualizátor programu...." & vbCr & ex.ToString)
                Exit Sub
            End Try
        Next


        ' After extraction only Aktualizator.exe stays in the folder. A failed delete of the
        ' archive is ignored.
        If System.IO.File.Exists(AdresaSouboru & "Aktualizator.exe.gz") Then
            Try
                System.IO.File.Delete(AdresaSouboru & "Aktualizator.exe.gz")
            Catch ex As Exception
            End Try
        End If

        Try
            ' Once the updater has started, End stops this program at once, without going through
            ' the FormClosing dialog.
            System.Diagnostics.Process.Start(AdresaSouboru & "Aktualizator.exe")
            End
        Catch ex As Exception
            MsgBox("Nepodařilo se spustit aktualizátor programu...." & vbCr & ex.ToString)
        End Try

    End Sub

    Private Sub LetosUkončiliToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LetosUkončiliToolStripMenuItem.Click
        CisloSestavy = 108
        ' SWITCH chooses the name layout by which titles are filled, for example TitulPred "Ing."
        ' with an empty TitulZa gives "Ing. Jan Novák". For working year N the query picks members
        ' whose StavClenstvi(N-1) is Člen or Čestné and whose StavClenstviN is neither. DateDiff
        ' in years to 31.12. of year N gives the age reached in that year.
        SQLTiskClenu = "SELECT TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS Jmeno, Legitimace, DatumNarozeni, Telefon, Email, Ulice + ' ' + CP + ', ' +  Mesto + ', ' + STR(PSC) AS Mesto, YEAR(DatumNarozeni) AS RokNarozeni, DateDiff('yyyy', DatumNarozeni, '31.12." & Letopocet & "') AS Vek FROM Cleni WHERE (StavClenstvi" & Letopocet - 1 & " = 'Člen' OR StavClenstvi" & Letopocet - 1 & " = 'Čestné') AND StavClenstvi" & Letopocet & " <> 'Člen' AND StavClenstvi" & Letopocet & " <> 'Čestné'  ORDER BY Prijmeni, Jmeno"
        TiskoveSestavy.Show()
    End Sub


    Private Sub PodkladyNaSchůziToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PodkladyNaSchůziToolStripMenuItem.Click
        ' Report 170 opens TiskoveSestavy directly, with no filter form in between.
        CisloSestavy = 170
        TiskoveSestavy.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit Dispose. The base class Dispose
            ' always runs, because it sits in Finally.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
