''' <summary>
''' Runs the login form: on load it confirms the database has the newer structure and fills the
''' combo box with user names, then on Enter it hashes the typed password, compares it with the
''' stored value, sets the global administrator flag and logged-in user, and records the login in
''' the Pripojeni table. The DalHeslo flag links the login check to the closing handler. It starts
''' as "N", and closing the form, pressing Button1 or any failed structure check runs
''' DialogSifrovani with JakSifrovat set to "S" and then ends the whole application with End. Only a
''' successful check sets it to "A", which lets the form close normally.
''' </summary>
Public Class OveritUzivatele
    Dim DalHeslo As Char = "N"
    Private Sub OveritUzivatele_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim OleDbConnection As New OleDb.OleDbConnection
        Dim Zprava1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zprava2 As String = "Data Source = " & AdresaDatabaze
        Dim UplnaZprava As String
        UplnaZprava = Zprava1 & Zprava2
        OleDbConnection.ConnectionString = UplnaZprava
        Dim vydelecek As OleDb.OleDbDataAdapter
        Dim upravadat As DataTable
        Dim citac As Integer
        'Ověření
        vydelecek = New OleDb.OleDbDataAdapter("SELECT Pripojen FROM Pripojeni", OleDbConnection)
        upravadat = New DataTable
        Try
            vydelecek.Fill(upravadat)
        Catch ex As Exception
            MsgBox("K provozování této verze programu je nutné provést aktualizaci struktury databáze č.9!")
            JakSifrovat = "S"
            DialogSifrovani.ShowDialog()
            Me.DestroyHandle()
            End
        End Try
        vydelecek.Dispose()
        upravadat.Dispose()
        vydelecek = New OleDb.OleDbDataAdapter("SELECT Uzivatel FROM Uzivatele ORDER BY Uzivatel", OleDbConnection)
        upravadat = New DataTable
        Try
            vydelecek.Fill(upravadat)
        Catch ex As Exception
            MsgBox("K provozování této verze programu je nutné provést aktualizaci struktury databáze č.7!")
            JakSifrovat = "S"
            DialogSifrovani.ShowDialog()
            Me.DestroyHandle()
            End
        End Try
        For citac = 0 To upravadat.Rows.Count - 1
            ComboBox1.Items.Add(upravadat.Rows(citac).Item("Uzivatel"))
        Next
        ComboBox1.Text = upravadat.Rows(0).Item("Uzivatel")
    End Sub
    ''' <summary>
    ''' The stored hash is the sum of each character code plus its 1-based position, times 31, plus
    ''' 113. For "ab": (97+1)+(98+2)=198, 198*31+113=6251. An empty or blank entry leaves Vypocet at
    ''' 0 with no +113, so it matches only a stored 0.
    ''' </summary>
    Private Sub KontrolaHesla()
        'ad 1 výpočet hesla zadaného uživatelem
        Dim DelkaHesla As Long
        Dim Vypocet As Long = 0
        If Len(Trim(TextBox1.Text)) > 0 Then
            For DelkaHesla = 1 To Len(Trim(TextBox1.Text))
                Vypocet += Asc(Mid(TextBox1.Text, DelkaHesla, 1)) + DelkaHesla
            Next
            Vypocet = (Vypocet * 31) + 113
        End If
        'ad 2 kontrola s uloženým heslem v MDB
        'načítání hesel z databáze
        Dim OleDbConnection As New OleDb.OleDbConnection
        Dim Zprava1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zprava2 As String = "Data Source = " & AdresaDatabaze
        Dim UplnaZprava As String
        UplnaZprava = Zprava1 & Zprava2
        OleDbConnection.ConnectionString = UplnaZprava
        Dim vydelecek As OleDb.OleDbDataAdapter
        Dim upravadat As DataTable
        ' Jet OLE DB parameters are matched by position, not by name, so the single ? takes the
        ' value added on the next line.
        vydelecek = New OleDb.OleDbDataAdapter("SELECT * FROM Uzivatele WHERE Uzivatel = ?", OleDbConnection)
        vydelecek.SelectCommand.Parameters.AddWithValue("Uzivatel", ComboBox1.Text)
        upravadat = New DataTable
        vydelecek.Fill(upravadat)
        ' If the selected name has no row, Rows(0) throws and the catch treats it as a failed
        ' verification that ends the program. A plain mismatch only clears the box for another
        ' attempt.
        Try
            If Vypocet <> upravadat.Rows(0).Item("Heslo") Then
                MsgBox("Neplatné heslo!")
                TextBox1.Clear()
                TextBox1.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nelze ověřit uživatele!")
            JakSifrovat = "S"
            DialogSifrovani.ShowDialog()
            Me.DestroyHandle()
            End
        End Try
        'ad 3 - jestliže první spuštění, nechat nastavit heslo
        'Povolení uzavření programu - bez proběhnutí přihlášení
        DalHeslo = "A"
        ' A stored hash of 0 marks a first login, so the user is asked to choose a password before
        ' continuing.
        If upravadat.Rows(0).Item("Heslo") = 0 Then
            MsgBox("Nyní je nutné nastavit vaše přístupové heslo!")
            NastavitNoveHeslo.LabelUzivatel.Text = ComboBox1.Text
            NastavitNoveHeslo.ShowDialog()
        End If
        If upravadat.Rows(0).Item("P1") = True Then
            Spravce = "A"
        Else
            Spravce = "N"
        End If
        PrihlasenyUzivatel = ComboBox1.Text
        vydelecek.Dispose()
        'zápis do databáze připojených uživatelů
        Dim vsechnapripojeni As String = "SELECT * FROM Pripojeni"
        vydelecek = New OleDb.OleDbDataAdapter(vsechnapripojeni, OleDbConnection)
        Dim Databaze As New DataSet
        vydelecek.Fill(Databaze, "Pripojeni")
        ' The command builder derives the INSERT statement from the SELECT * query, and Update
        ' needs that statement to write the new row.
        Dim ZapisZaznam As New OleDb.OleDbCommandBuilder(vydelecek)
        Dim NyniPripojenyUzivatel As DataRow
        NyniPripojenyUzivatel = Databaze.Tables("Pripojeni").NewRow
        NyniPripojenyUzivatel("Uzivatel") = PrihlasenyUzivatel
        NyniPripojenyUzivatel("Datum") = Date.Now
        NyniPripojenyUzivatel("Pripojen") = "A"
        Databaze.Tables("Pripojeni").Rows.Add(NyniPripojenyUzivatel)
        ' A failed write only shows a message. The login still completes and the form closes.
        Try
            vydelecek.Update(Databaze, "Pripojeni")
        Catch ex As Exception
            MsgBox("Nepodařilo se zapsat vaše přihlášení do statistiky! - " & ex.ToString)
        End Try
        Me.Close()
    End Sub
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Dim ZjistiTag As Integer = CInt(CType(sender, Control).Tag)
        ' Only Enter submits. Every other key goes on to the text box as normal input.
        If e.KeyCode = Keys.Enter Then KontrolaHesla()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' This runs on every close, including the Me.Close() after a successful check, so the flag
    ''' decides between a normal close and ending the program.
    ''' </summary>
    Private Sub OveritUzivatele_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DalHeslo = "N" Then
            JakSifrovat = "S"
            DialogSifrovani.ShowDialog()
            Me.DestroyHandle()
            End
        End If
    End Sub

    ''' <summary>
    ''' Button1 cancels the login and ends the program the same way an unverified close does.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        JakSifrovat = "S"
        DialogSifrovani.ShowDialog()
        Me.DestroyHandle()
        End
    End Sub
End Class
