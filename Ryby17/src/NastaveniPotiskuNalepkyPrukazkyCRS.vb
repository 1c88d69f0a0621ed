' Form for editing the X and Y print offsets stored in the first row of the
' TiskNalepkyLegitimaceCRS table of the Jet database at AdresaDatabaze. Loading copies PosunX and
' PosunY into TextBox1 and TextBox2. Button3 puts default values into the boxes without saving
' them. Button1 checks both boxes and writes them back through a command builder. Arrow and Enter
' keys move focus between the controls tagged 10 and 11.
Imports System.Data.OleDb
Public Class NastaveniPotiskuNalepkyPrukazkyCRS

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        TextBox1.Text = "4200"
        TextBox2.Text = "240"
    End Sub

    Private Sub NastaveniPotiskuNalepkyPrukazkyCRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim SpojeniSDatabazi As OleDbConnection = New OleDbConnection
        Dim ProviderDatabaze, ZdrojDatabaze As String

        ProviderDatabaze = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojDatabaze = "Data Source = " & AdresaDatabaze
        SpojeniSDatabazi.ConnectionString = ProviderDatabaze & ZdrojDatabaze

        Dim TabulkaTiskNak As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM TiskNalepkyLegitimaceCRS", SpojeniSDatabazi)
        Dim MyTable As DataTable = New DataTable()
        TabulkaTiskNak.Fill(MyTable)

        ' Only the first row is read, so the table is expected to hold exactly the one settings
        ' row.
        TextBox1.Text = MyTable.Rows(0).Item("PosunX")
        TextBox2.Text = MyTable.Rows(0).Item("PosunY")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim SpojeniSDatabazi As OleDbConnection = New OleDbConnection
        Dim ProviderDatabaze, ZdrojDatabaze As String

        Dim myDataSet As DataSet
        Dim myDataAdapter As OleDbDataAdapter
        Dim myCommand As OleDbCommandBuilder

        ProviderDatabaze = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojDatabaze = "Data Source = " & AdresaDatabaze
        SpojeniSDatabazi.ConnectionString = ProviderDatabaze & ZdrojDatabaze

        myDataAdapter = New OleDbDataAdapter("SELECT * FROM TiskNalepkyLegitimaceCRS", SpojeniSDatabazi)
        myDataSet = New DataSet
        myDataAdapter.Fill(myDataSet, "TiskNalepkyLegitimaceCRS")
        ' The builder derives the UPDATE command from the SELECT above, which the Update call at
        ' the end relies on.
        myCommand = New OleDbCommandBuilder(myDataAdapter)

        Dim posun As Long

        Try
            ' Non-numeric text makes CLng throw, and the Catch shows the same range message. For
            ' example, "9000" is rejected, while "8000" and "0" pass.
            posun = CLng(TextBox1.Text)
            If posun < 0 Or posun > 8000 Then
                MsgBox("Nepovolený rozsah posunu!")
                TextBox1.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu!")
            Exit Sub
        End Try

        Try
            posun = CLng(TextBox2.Text)
            If posun < 0 Or posun > 1500 Then
                MsgBox("Nepovolený rozsah posunu!")
                TextBox2.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu!")
            Exit Sub
        End Try

        ' Both values are written only after both checks pass, so a bad Y leaves X unsaved too.
        myDataSet.Tables(0).Rows(0).Item("PosunX") = CLng(TextBox1.Text)
        myDataSet.Tables(0).Rows(0).Item("PosunY") = CLng(TextBox2.Text)

        Try
            myDataAdapter.Update(myDataSet, "TiskNalepkyLegitimaceCRS")
            MsgBox("Uloženo!")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit nastavení potisku!" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub

    Private Sub PohybFocusu(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown

        ' Each box's Tag holds its position number, 10 or 11.
        Dim PozicePrvkuTagHled As Int32 = CInt(CType(sender, Control).Tag)

        ' A navigation key swaps 10 and 11. Any other key keeps the tag, so focus stays on the
        ' same box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Enter Then
            'Jedná se o šipku kurzoru
            If PozicePrvkuTagHled = 11 Then
                PozicePrvkuTagHled = 10
            Else
                PozicePrvkuTagHled = 11
            End If
        End If

        Me.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = PozicePrvkuTagHled).Focus()
        ' Marking navigation keys as handled stops the text box from also processing them.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub
End Class
