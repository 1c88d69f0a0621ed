Imports System.Data.OleDb
Public Class VolbaExportBRIROZA

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The year is kept between 2019 and 2025 by these two buttons.
        If LabelZaRok.Text > 2019 Then LabelZaRok.Text = LabelZaRok.Text - 1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If LabelZaRok.Text < 2025 Then LabelZaRok.Text = LabelZaRok.Text + 1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'Kontrola čísla MO
        If Len(TextBox1.Text) < 4 Then
            MsgBox("Číslo MO musí být čtyřmístné!")
            Exit Sub
        End If

        Try
            ' Non-numeric text fails this conversion and lands in the Catch, which shows the same
            ' range message.
            Dim CisloMOInteger As Integer = TextBox1.Text
            ' Only numbers 7000 to 7999 inclusive are accepted.
            If CisloMOInteger < 7000 Or CisloMOInteger > 7999 Then
                MsgBox("Číslo MO ze svazu Vzorov musí být větší než 7000 a menší než 8000!")
                Exit Sub
            End If
            CisloMO = TextBox1.Text
        Catch ex As Exception
            MsgBox("Číslo MO ze svazu Vzorov musí být větší než 7000 a menší než 8000!")
            Exit Sub
        End Try

        RokExportuBRIROZA = LabelZaRok.Text 'Nastavíme si rok exportu
        ' The year is locked after counting, so the export year in Button4 matches the counted
        ' year.
        GroupBox1.Enabled = False 'Zamezíme  editaci roku, o který budeme exportovat
        Button3.Visible = False 'Skryjeme tlačítko pro ověření počtu záznamů

        Dim conColTest As New OleDbConnection 'Nastavujeme propojení s databází
        Dim ProviderCon As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" 'Nastavujeme parametr pro propojení
        Dim DataSourceCon As String = "Data Source = " & AdresaDatabaze 'Nastavujeme parametr pro propojení
        conColTest.ConnectionString = ProviderCon + DataSourceCon 'Napojení na databázi s patricnymi parametry

        'ČLENOVÉ
        Dim daceCol As OleDbDataAdapter 'Inicializace datového adaptéru
        Dim dtbdutCol As DataTable 'Deklarujeme sadu dat v paměti
        ' Membership status is kept in one column per year, so the year is appended to the column
        ' name, e.g. StavClenstvi2020 for 2020.
        daceCol = New OleDbDataAdapter("SELECT ID FROM Cleni WHERE StavClenstvi" & RokExportuBRIROZA & " = 'Člen' AND ID > 0", conColTest) 'Pokládáme SQL dotaz
        dtbdutCol = New DataTable 'Inicializace sady dat v paměti
        daceCol.Fill(dtbdutCol) 'Naplníme sadu dat
        LabelClenu.Text = dtbdutCol.Rows.Count

        'ÚLOVKY A DOCHÁZKY
        Dim dableCol As OleDbDataAdapter 'Inicializace datového adaptéru
        Dim dtbdubCol As DataTable 'Deklarujeme sadu dat v paměti
        dableCol = New OleDbDataAdapter("SELECT ID FROM Ulovky WHERE Rok = " & RokExportuBRIROZA, conColTest) 'Pokládáme SQL dotaz
        dtbdubCol = New DataTable 'Inicializace sady dat v paměti
        dableCol.Fill(dtbdubCol) 'Naplníme sadu dat
        LabelUlovky.Text = dtbdubCol.Rows.Count

        'KONTROLY RS
        Dim dacecCol As OleDbDataAdapter 'Inicializace datového adaptéru
        Dim dtbdutcCol As DataTable 'Deklarujeme sadu dat v paměti
        dacecCol = New OleDbDataAdapter("SELECT ID FROM KontrolyRS WHERE  Rok = " & RokExportuBRIROZA, conColTest) 'Pokládáme SQL dotaz
        dtbdutcCol = New DataTable 'Inicializace sady dat v paměti
        dacecCol.Fill(dtbdutcCol) 'Naplníme sadu dat
        LabelKontrolyRS.Text = dtbdutcCol.Rows.Count

        LabelInfo.Text = "Jsou-li počty záznamů v pořádku, pak spusťte export dat!"
        Button4.Visible = True
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The export needs at least one record in each of the three groups; any zero closes the
        ' dialog without exporting.
        If CLng(LabelClenu.Text) = 0 Or CLng(LabelUlovky.Text) = 0 Or CLng(LabelKontrolyRS.Text) = 0 Then
            MsgBox("Z důvodu nekompletnosti dat nelze pokračovat v exportu dat pro svaz Vzorov. Doplňte chybějící data!")
            Me.Close()
            Exit Sub
        End If

        RokExportuBRIROZA = LabelZaRok.Text 'Nastavíme si rok exportu
        Me.Close() 'Zavřeme formulář
        ExportBRIROZA.Show() 'Spustíme export
    End Sub

    Private Sub VolbaExportBRIROZA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = LicenceCisloMO

        ' The default is the previous year, but never earlier than 2019.
        If Letopocet > 2019 Then
            LabelZaRok.Text = Letopocet - 1
        Else
            LabelZaRok.Text = 2019
        End If
    End Sub
End Class
