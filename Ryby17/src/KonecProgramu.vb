Imports System.Data.OleDb
Public Class KonecProgramu

    Private Sub Odpojeni()
        Dim AdoConnect As New OleDbConnection 'připojení na databázi
        Dim Putb() As String = {"PROVIDER=Microsoft.Jet.OLEDB.4.0;", "Data Source = " & AdresaDatabaze}
        AdoConnect.ConnectionString = Putb(0) + Putb(1)
        Dim SpojeniSDatabazi As String 'dotaz do databáze
        Dim AdoPrikaz As OleDbDataAdapter 'vytvoření příkazu pro dotaz
        Dim TabulkaVysledkuDotazu As DataTable 'vytvoření prostor pro uchování výsledku dotazu - tabulka
        SpojeniSDatabazi = "UPDATE Pripojeni SET Pripojen = 'N' WHERE Uzivatel = ?" 'dotaz
        AdoPrikaz = New OleDbDataAdapter(SpojeniSDatabazi, AdoConnect)
        ' Jet OLE DB binds parameters by position, so the "?" name does not matter. Appending ""
        ' turns a Nothing user name into an empty string.
        AdoPrikaz.SelectCommand.Parameters.AddWithValue("?", PrihlasenyUzivatel & "")
        TabulkaVysledkuDotazu = New DataTable

        'vlastní SQL dotaz

        Try
            ' Fill only executes the UPDATE here; it returns no rows, so the table stays empty. A
            ' failure just shows a message and quitting goes on.
            AdoPrikaz.Fill(TabulkaVysledkuDotazu)
        Catch ex As Exception
            MsgBox("Nepodařilo se zapsat vaše odhlášení! - " & ex.ToString)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Odpojeni()
        JakSifrovat = "S"c
        DialogSifrovani.ShowDialog()
        ' End stops the process at once, without form closing events.
        Me.DestroyHandle()
        End
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Odpojeni()
        JakSifrovat = "S"c
        DialogSifrovani.ShowDialog()
        ' Hide, not DestroyHandle: on Mono a destroyed modal form ends the file dialog below at once.
        Me.Hide()
        'zálohovat s dialogem

        Try
            SaveFileDialog1.FileName = "Data17.mdb"
            SaveFileDialog1.Title = "Žáloha databáze"
            SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
            ' This copy is taken after the encryption dialog has run. Cancelling makes no copy, but
            ' the program still ends: the database is already encrypted and the logout written.
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                FileCopy(AdresaDatabaze, SaveFileDialog1.FileName)
                MsgBox("Záloha databáze vytvořena na adrese " & Chr(13) & SaveFileDialog1.FileName)
            Else
                MsgBox("Akce zrušena!")
                End
            End If
        Catch ex As Exception
            MsgBox("Nepodařilo se vytvořit zálohu databáze!" & Chr(13) & ex.ToString)
        End Try

        End

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        MsgBox("Vytvoření nezašifrované databáze přináší zvýšené riziko úniku osobních dat!!! Zacházejte s touto kopíí (zálohou) maximálně opatrně!")

        Try
            SaveFileDialog1.FileName = "Data17.mdb"
            SaveFileDialog1.Title = "Žáloha databáze"
            SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The file is copied before encryption runs, hence the warning that this backup is
                ' unencrypted.
                FileCopy(AdresaDatabaze, SaveFileDialog1.FileName)
                MsgBox("Záloha databáze vytvořena na adrese " & Chr(13) & SaveFileDialog1.FileName & Chr(13) & "POZOR, tato záloha není zašifrovaná a umožní neoprávněné osobě číst data!")
            Else
                MsgBox("Akce zrušena!")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepodařilo se vytvořit zálohu databáze!" & Chr(13) & ex.ToString)
        End Try

        Odpojeni()
        JakSifrovat = "S"c
        DialogSifrovani.ShowDialog()
        Me.DestroyHandle()
        End
    End Sub
End Class
