''' <summary>
''' Form that lets the user named in LabelUzivatel set a new password. Button1 validates the two
''' entries, turns the password into a numeric value and writes it to that user's Heslo column in
''' the Access database at AdresaDatabaze. Button2 closes the form without saving. Enter and arrow
''' keys move focus between the two password boxes by their Tag values.
''' </summary>
Public Class NastavitNoveHeslo
    'Storno
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox2.Text <> TextBox3.Text Then
            MsgBox("Nové heslo a potvrzení hesla se neshodují!")
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox2.Focus()
            Exit Sub
        End If
        ' Comparing the trimmed text with the original rejects leading or trailing spaces. Because
        ' of this check, the length test below always passes.
        If Len(Trim(TextBox2.Text)) < 6 Or Trim(TextBox2.Text) <> TextBox2.Text Then
            MsgBox("Heslo musí být dlouhé nejméně 6 znaků!" & vbCrLf & "(na začátku a na konci nesmí obsahovat mezery)")
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox2.Focus()
            Exit Sub
        End If

        Dim i As Long
        Dim Poradi As Long
        Dim TotalPocet As Long
        If Len(Trim(TextBox2.Text)) > 0 Then
            ' Each character's code plus its 1-based position is summed, then scaled. For example,
            ' "aaaaaa" gives 6×97 + (1+…+6) = 603, and 603×31 + 113 = 18806, which is what gets
            ' stored.
            For i = 1 To Len(Trim(TextBox2.Text))
                Poradi = Asc(Mid(TextBox2.Text, i, 1))
                TotalPocet = TotalPocet + Poradi + i
            Next
            TotalPocet = TotalPocet * 31 + 113
        End If

        Dim Adapter As System.Data.OleDb.OleDbDataAdapter
        Dim DtSet As System.Data.DataSet
        Dim SQLPrikaz1 As String
        Dim spojeni As System.Data.OleDb.OleDbConnection
        spojeni = New System.Data.OleDb.OleDbConnection
        Dim ss As String
        Dim tt As String
        ss = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        tt = "Data Source = " & AdresaDatabaze
        spojeni.ConnectionString = ss & tt
        SQLPrikaz1 = "SELECT * FROM Uzivatele WHERE Uzivatel = ?"
        Adapter = New System.Data.OleDb.OleDbDataAdapter(SQLPrikaz1, spojeni)
        ' OleDb binds parameters by position to the "?" placeholder, so the name given here does
        ' not affect matching.
        Adapter.SelectCommand.Parameters.AddWithValue("Uzivatel", Trim(LabelUzivatel.Text))
        DtSet = New System.Data.DataSet
        Adapter.Fill(DtSet, "Uzivatele")
        ' The builder creates the UPDATE command that Adapter.Update needs.
        Dim pzz As New System.Data.OleDb.OleDbCommandBuilder(Adapter)
        Try
            ' If no row matches the user, Rows(0) throws and the failure message is shown.
            DtSet.Tables("Uzivatele").Rows(0).Item("Heslo") = TotalPocet
            Adapter.Update(DtSet, "Uzivatele")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit změnu hesla! - " & ex.ToString)
            Me.Close()
            Exit Sub
        End Try
        MsgBox("Při příštím příhlášení se přihlašte novým heslem!")
        Me.Close()
    End Sub
    Private Sub NastavitNoveHeslo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox2.Focus()
    End Sub
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown, TextBox3.KeyDown
        Dim TagTextBoxu As Integer = sender.Tag
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            ' Navigation keys swap between tags 10 and 11. Any other key leaves focus on the
            ' current box.
            If TagTextBoxu = 11 Then TagTextBoxu = 10 Else TagTextBoxu = 11
        End If
        Dim XX As Control = (From XX1 As Control In Me.Controls.OfType(Of Control)() Where XX1.Tag = TagTextBoxu).SingleOrDefault()
        XX.Focus()
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub
End Class
