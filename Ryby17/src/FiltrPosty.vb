' Builds an Access-style SQL query for mail records from a date range, a delivered/sent choice and
' an optional text search, stores it in the shared SQLPosta, then closes this form and shows
' KnihaPosty. The load handler fills defaults covering the current year. The month and quarter
' menu items overwrite both date boxes with ranges in the year held in Letopocet. A shared key
' handler moves focus between four tagged controls that sit in two group boxes.
Option Explicit On

Imports System.Data.OleDb
Public Class FiltrPosty

    Private Sub FiltrPosty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.Text = "Adresát"
        ' Dates are typed as day.month.year text. CDate parses them later using the current
        ' culture, so the boxes stay free text until the filter is confirmed.
        TextBox1.Text = "1.1." & Year(Today.Date)
        TextBox2.Text = "31.12." & Year(Today.Date)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim lokOd As Date, lokDo As Date
        Try
            ' If either box cannot be parsed, CDate throws. The message is shown and the handler
            ' exits before SQLPosta is changed.
            lokOd = CDate(TextBox1.Text)
            lokDo = CDate(TextBox2.Text)
        Catch ex As Exception
            MsgBox("Chybě zadané datum rozsahu výběru (filtru) pošty!")
            Exit Sub
        End Try
        ' The always-true "ID > 0" opens the WHERE clause, so every following condition can start
        ' with AND.
        SQLPosta = "SELECT * FROM Posta Where ID > 0"

        ' When neither radio button is checked, no status condition is added and both delivered
        ' and sent mail are included.
        If RadioButton1.Checked Then SQLPosta &= " AND Dorucena = True AND Odeslana = False"
        If RadioButton2.Checked Then SQLPosta &= " AND Odeslana = True AND Dorucena = False"

        ' Dates are written as #month/day/year# literals, which Access SQL reads independently of
        ' locale. For example, 1.4.2024 becomes #4/1/2024#. Both bounds are inclusive.
        SQLPosta &= " AND Doruceno >= #" & lokOd.Month & "/" & lokOd.Day & "/" & lokOd.Year & "# AND Doruceno <= #" & lokDo.Month & "/" & lokDo.Day & "/" & lokDo.Year & "#"

        If CheckBox1.Checked Then
            ' At this point SQLPosta already holds the partial query. Exiting here leaves the form
            ' open so the user can enter the search text.
            If Trim(TextBox3.Text) = "" Then
                MsgBox("Pokud aktivujete filtrování textu v poště, pak musíte zadat hledaný text!")
                Exit Sub
            End If
            ' Any ComboBox text other than these two values adds no text condition.
            Select Case ComboBox1.Text
                Case "Adresát"
                    ' Single quotes are doubled so the search text stays inside the SQL string
                    ' literal. INSTR(...)>0 matches the text anywhere in the field.
                    SQLPosta &= " AND INSTR(1, Adresa1, '" & Replace(Trim(TextBox3.Text), "'", "''") & "')>0"
                Case "Obsah"
                    SQLPosta &= " AND INSTR(1, Obsah, '" & Replace(Trim(TextBox3.Text), "'", "''") & "')>0"
            End Select
        End If

        SQLPosta &= " ORDER BY Doruceno"

        ' This form is closed before KnihaPosty is shown, and SQLPosta is complete by then.
        Close()
        KnihaPosty.Show()

    End Sub


    ''' <summary>
    ''' The quarter and month items use Letopocet rather than today's year. This lets the range
    ''' target whichever year that shared value holds.
    ''' </summary>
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
        ' The divisible-by-four test picks the end of February. For example, 2024 gives 29.2. and
        ' 2023 gives 28.2.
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
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, ComboBox1.KeyDown, _
        TextBox3.KeyDown
        '------
        Dim Index As Integer, Pozice As Integer, UbranaPozice As Integer
        ' Each control's Tag holds its position number, from 10 to 13.
        Index = CInt(CType(sender, Control).Tag) : Pozice = Index Mod 10 : UbranaPozice = Index - Pozice
        '------
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right, Keys.Down
                ' Forward keys wrap from 13 back to 10, and backward keys wrap from 10 to 13. Any
                ' other key leaves focus alone.
                If Index = 13 Then Index = 10 Else Index += 1
            Case Keys.Left, Keys.Up
                If Index = 10 Then Index = 13 Else Index -= 1
            Case Else
                Exit Sub
        End Select
        '------
        If Index < 12 Then GroupBox2.Controls.OfType(Of Control).SingleOrDefault(Function(XX As Control) XX.Tag = Index).Focus() Else GroupBox3.Controls.OfType(Of Control).SingleOrDefault(Function(XX As Control) XX.Tag = Index).Focus()
        ' Marking the key as handled stops the focused control from also acting on it, for example
        ' moving the caret.
        e.Handled = True


    End Sub

End Class
