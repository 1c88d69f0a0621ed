''' <summary>
''' Collects a date range and a mail-direction choice, then builds a query over the Posta table in
''' the shared SQLTiskKnihaPosty, sets the report title and report number 2001, and opens
''' TiskoveSestavy. On load the range defaults to the current calendar year, while the month and
''' quarter menu items fill both boxes with that period's bounds for Letopocet. Arrow and Enter keys
''' move focus between the two date boxes through their Tag numbers.
''' </summary>
Public Class FiltrTiskKnihaPosty
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim datumOd, datumDo As Date
        Try
            ' Text is converted to Date implicitly using the current culture; unparsable text
            ' throws, so the user sees the message and no query is built.
            datumOd = TextBox1.Text
            datumDo = TextBox2.Text
        Catch ex As Exception
            MsgBox("Chybě zadané datum rozsahu výběru (filtru) pošty!")
            Exit Sub
        End Try
        ' SWITCH turns the boolean Dorucena into a label for the Druh column. The always-true ID >
        ' 0 condition lets every later filter start with AND.
        SQLTiskKnihaPosty = "SELECT Doruceno, SWITCH(Dorucena = True, 'Doručená', Dorucena = False, 'Odeslaná') AS Druh, ZpusobDoruceni, Adresa1, Obsah, Postovne FROM Posta Where ID > 0"
        ' If neither radio button is checked, no direction filter is added and both received and
        ' sent items are listed.
        If RadioButton1.Checked = True Then SQLTiskKnihaPosty += " AND Dorucena = True AND Odeslana = False"
        If RadioButton2.Checked = True Then SQLTiskKnihaPosty += " AND Odeslana = True AND Dorucena = False"
        ' Date literals are built as #month/day/year# whatever the input format, so 1.4.2024
        ' becomes #4/1/2024#. Both bounds are inclusive.
        SQLTiskKnihaPosty += " AND Doruceno >= #" & datumOd.Month & "/" & datumOd.Day & "/" & datumOd.Year & "# AND Doruceno <= #" & datumDo.Month & "/" & datumDo.Day & "/" & datumDo.Year & "#"
        SQLTiskKnihaPosty += " ORDER BY Doruceno"
        NadpisSestavy = "Kniha pošty za období od " & Trim(TextBox1.Text) & " do " & Trim(TextBox2.Text)
        ' Closing first and then showing the report works because every value the report needs is
        ' already stored in the shared variables.
        Me.Close()
        CisloSestavy = 2001
        TiskoveSestavy.Show()
    End Sub

    Private Sub FiltrTiskKnihaPosty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This uses the current year, unlike the menu items, which use Letopocet.
        TextBox1.Text = "1.1." & Year(Today.Date)
        TextBox2.Text = "31.12." & Year(Today.Date)
    End Sub

    Private Sub ČtvrtletíToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČtvrtletíToolStripMenuItem.Click
        TextBox1.Text = "1.1." & Letopocet
        TextBox2.Text = "31.3." & Letopocet
    End Sub

    Private Sub ČtvrtletíToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ČtvrtletíToolStripMenuItem1.Click
        TextBox1.Text = "1.4." & Letopocet
        TextBox2.Text = "30.6." & Letopocet
    End Sub

    Private Sub ČtvrtletíToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ČtvrtletíToolStripMenuItem2.Click
        TextBox1.Text = "1.7." & Letopocet
        TextBox2.Text = "30.9." & Letopocet
    End Sub

    Private Sub ČtvrtletíToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ČtvrtletíToolStripMenuItem3.Click
        TextBox1.Text = "1.10." & Letopocet
        TextBox2.Text = "31.12." & Letopocet
    End Sub

    Private Sub LedenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LedenToolStripMenuItem.Click
        TextBox1.Text = "1.1." & Letopocet
        TextBox2.Text = "31.1." & Letopocet
    End Sub

    Private Sub ÚnorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÚnorToolStripMenuItem.Click
        TextBox1.Text = "1.2." & Letopocet
        ' The end day is 29 whenever Letopocet is divisible by 4 and 28 otherwise. For example,
        ' 2024 gives 29.2.2024 and 2023 gives 28.2.2023.
        If Letopocet Mod 4 = 0 Then
            TextBox2.Text = "29.2." & Letopocet
        Else
            TextBox2.Text = "28.2." & Letopocet
        End If
    End Sub

    Private Sub BřezenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BřezenToolStripMenuItem.Click
        TextBox1.Text = "1.3." & Letopocet
        TextBox2.Text = "31.3." & Letopocet
    End Sub

    Private Sub DubenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DubenToolStripMenuItem.Click
        TextBox1.Text = "1.4." & Letopocet
        TextBox2.Text = "30.4." & Letopocet
    End Sub

    Private Sub KvětenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KvětenToolStripMenuItem.Click
        TextBox1.Text = "1.5." & Letopocet
        TextBox2.Text = "31.5." & Letopocet
    End Sub
    Private Sub ČervenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČervenToolStripMenuItem.Click
        TextBox1.Text = "1.6." & Letopocet
        TextBox2.Text = "30.6." & Letopocet
    End Sub

    Private Sub ČervenecToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ČervenecToolStripMenuItem.Click
        TextBox1.Text = "1.7." & Letopocet
        TextBox2.Text = "31.7." & Letopocet
    End Sub

    Private Sub SrpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SrpenToolStripMenuItem.Click
        TextBox1.Text = "1.8." & Letopocet
        TextBox2.Text = "31.8." & Letopocet
    End Sub

    Private Sub ZáříToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZáříToolStripMenuItem.Click
        TextBox1.Text = "1.9." & Letopocet
        TextBox2.Text = "30.9." & Letopocet
    End Sub

    Private Sub ŘíjenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ŘíjenToolStripMenuItem.Click
        TextBox1.Text = "1.10." & Letopocet
        TextBox2.Text = "31.10." & Letopocet
    End Sub

    Private Sub ListopadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListopadToolStripMenuItem.Click
        TextBox1.Text = "1.11." & Letopocet
        TextBox2.Text = "30.11." & Letopocet
    End Sub

    Private Sub ProsinecToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProsinecToolStripMenuItem.Click
        TextBox1.Text = "1.12." & Letopocet
        TextBox2.Text = "31.12." & Letopocet
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown
        ' Each box's Tag holds its position number. The handler steps through tags 10 and 11 and
        ' wraps around at both ends.
        Dim cb As Integer = CInt(CType(sender, Control).Tag)
        ' Enter, Right and Down move forward, and from 11 they wrap back to 10.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If cb = 11 Then
                cb = 10
            Else
                cb = cb + 1
            End If
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If cb = 10 Then
                cb = 11
            Else
                cb = cb - 1
            End If
        End If
        ' This looks up the GroupBox2 control whose Tag equals cb. For any other key cb is
        ' unchanged, so focus is set again on the sender.
        GroupBox2.Controls.OfType(Of Control).SingleOrDefault(Function(XX As Control) XX.Tag = cb).Focus()
        ' Marking only the navigation keys as handled stops their default behaviour, while
        ' ordinary typing still reaches the box.
        e.Handled = (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up)
    End Sub
End Class
