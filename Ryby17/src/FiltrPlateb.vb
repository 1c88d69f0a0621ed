''' <summary>
''' Lets the user narrow the payment list for the working year Letopocet by payment group, cashier,
''' date range, document number and cash or non-cash, then stores the resulting Jet SQL query in the
''' shared SQLPlatby. On load, both combo boxes are filled from lookup tables in the Access database
''' at AdresaDatabaze, and the date boxes are set to the whole year. The buttons and month menu
''' items only rewrite the two date boxes as day.month.year text. Button1 turns them into a query,
''' closes this form and shows Platby. Arrow and Enter keys move focus around the fields in the
''' order held in their Tag values.
''' </summary>
Public Class FiltrPlateb

    Private Sub FiltrPlateb_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' nastavit výchozí hodnoty
        ComboBox1.Text = "všechny"
        ComboBox2.Text = "všechny"
        ' The default range covers the whole working year, the same as Button3.
        TextBox1.Text = "1.1." & Letopocet
        TextBox2.Text = "31.12." & Letopocet

        Dim ConnPre As New OleDb.OleDbConnection

        ' The Jet 4.0 OLE DB provider opens the Access database file whose path is in
        ' AdresaDatabaze.
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze

        ConnPre.ConnectionString = Provider & Zdroj

        ' seznam skupin plateb
        Dim Dadap As New OleDb.OleDbDataAdapter( _
             "SELECT TextPopis FROM CiselnikPlatby" & _
             " WHERE PlatnostRok = " & CStr(Letopocet) & " ORDER BY TextPopis", ConnPre)

        Dim v As Integer

        Dim Dtabp As New DataTable

        ' Fill opens the closed connection itself and closes it again afterwards, so no Open or
        ' Close call is needed.
        Dadap.Fill(Dtabp)

        ' Rows are added after Text was set, so the box keeps showing "všechny" until the user
        ' picks a group.
        For v = 0 To Dtabp.Rows.Count - 1

            ComboBox1.Items.Add(Dtabp.Rows(v).Item("TextPopis"))

        Next v

        ' seznam pokladen
        Dim Conn As New OleDb.OleDbConnection
        Conn.ConnectionString = Provider & Zdroj

        ' Unlike the groups, cashiers are neither filtered by year nor sorted.
        Dim Dada As New OleDb.OleDbDataAdapter( _
             "SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", Conn)

        Dim Dtab As New DataTable

        Dada.Fill(Dtab)

        For v = 0 To Dtab.Rows.Count - 1

            ComboBox2.Items.Add(Dtab.Rows(v).Item("PovolenkuVydal"))

        Next v

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' sestavit SQL příkaz - filtrovat platby

        SQLPlatby = "SELECT * FROM Platby WHERE Rok = " & CStr(Letopocet)

        ' skupina
        If Not ComboBox1.Text = "všechny" Then

            ' Doubling apostrophes keeps the value inside the SQL string literal, so a'b becomes
            ' 'a''b'.
            SQLPlatby = SQLPlatby & " AND TextPopis = '" & ComboBox1.Text.Replace("'", "''") & "'"

        End If

        ' pokladní
        If Not ComboBox2.Text = "všechny" Then

            SQLPlatby = SQLPlatby & " AND Pokladni = '" & ComboBox2.Text.Replace("'", "''") & "'"

        End If

        ' datum od/do
        Dim DatumOd As Date
        Dim DatumDo As Date

        Try
            ' CDate parses using the current culture. If either box fails to parse, the sub exits
            ' with the form still open, and the next click rebuilds SQLPlatby from its first
            ' assignment.
            DatumOd = CDate(TextBox1.Text)
            DatumDo = CDate(TextBox2.Text)
        Catch ex As Exception
            MsgBox("Chybně uvedené datum v některé z kolonek pro nastavení data od/do!")
            Exit Sub
        End Try

        ' Jet date literals are month first regardless of the day.month text, so "31.12." &
        ' Letopocet becomes #12/31/Letopocet#.
        SQLPlatby = SQLPlatby & " AND Datum >= #" & DatumOd.Month & "/" & DatumOd.Day & "/" & DatumOd.Year & "# " & _
            "AND Datum <= #" & DatumDo.Month & "/" & DatumDo.Day & "/" & DatumDo.Year & "#"

        If CheckBox1.Checked Then
            ' The match on Doklad is exact, and an empty TextBox3 matches only Doklad = ''.
            SQLPlatby = SQLPlatby & " AND Doklad = '" & TextBox3.Text.Replace("'", "''") & "'"
        End If

        ' RadioButton2 keeps only non-cash payments and RadioButton3 only cash ones. With neither
        ' checked, no Hotovost condition is added.
        If RadioButton2.Checked = True Then
            SQLPlatby = SQLPlatby & " AND Hotovost = False"
        End If

        If RadioButton3.Checked = True Then
            SQLPlatby = SQLPlatby & " AND Hotovost = True"
        End If

        SQLPlatby = SQLPlatby & " ORDER BY Datum"

        ' SQLPlatby is complete before Platby is shown.
        Me.Close()
        Platby.Show()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        'tlačítko celý rok - vypíše od 1. ledna do 31. prosince aktuálního roku
        TextBox1.Text = "1.1." & Letopocet
        TextBox2.Text = "31.12." & Letopocet

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        'tlačítko aktuální měsíc - vypíše od 1. dne do posledního dne aktuálního měsíce
        TextBox1.Text = "1." & Today.Month & "." & Letopocet

        Select Case Today.Month
            Case 1, 3, 5, 7, 8, 10, 12
                TextBox2.Text = "31." & Today.Month & "." & Letopocet
            Case 4, 6, 9, 11
                TextBox2.Text = "30." & Today.Month & "." & Letopocet
            Case 2
                ' v každém čtvrtém roce je dvacátý devátý února
                If Letopocet Mod 4 = 0 Then
                    TextBox2.Text = "29." & Today.Month & "." & Letopocet
                Else
                    TextBox2.Text = "28." & Today.Month & "." & Letopocet
                End If
            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' In January the previous month would be December of the year before Letopocet, so the
        ' range is refused.
        If Today.Month = 1 Then

            MsgBox("V lednu nemůžete nastavit minulý měsíc - pracovali byste totiž se záznamy minulého roku!")

        Else

            ' tlačítko minulý měsíc - vypíše od 1. dne do posledního dne minulého měsíce
            TextBox1.Text = "1." & Today.Month - 1 & "." & Letopocet

            ' In March, for example, Month - 1 = 2, which gives 28 or 29 depending on Letopocet
            ' Mod 4.
            Select Case Today.Month - 1
                Case 1, 3, 5, 7, 8, 10, 12
                    TextBox2.Text = "31." & Today.Month - 1 & "." & Letopocet
                Case 4, 6, 9, 11
                    TextBox2.Text = "30." & Today.Month - 1 & "." & Letopocet
                Case 2
                    If Letopocet Mod 4 = 0 Then
                        TextBox2.Text = "29." & Today.Month - 1 & "." & Letopocet
                    Else
                        TextBox2.Text = "28." & Today.Month - 1 & "." & Letopocet
                    End If
                Case Else
                    Exit Sub
            End Select

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Closing here leaves SQLPlatby as it was.
        Me.Close()

    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles ComboBox1.KeyDown, _
        TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown, ComboBox2.KeyDown

        ' Tag holds the order number as text, and CType turns it into an Integer. The order is
        ' ComboBox1 10, ComboBox2 11, TextBox3 12, TextBox1 13, TextBox2 14. Any key not listed
        ' below is left to the control's own default handling.
        Dim PoziceAktualni As Integer = CType(sender, Control).Tag
        Select Case e.KeyCode
            ' potvrzení příkazu
            Case Keys.Enter, Keys.Right, Keys.Down
                ' The order wraps, so Enter on Tag 14 goes to 10 and Left on 10 goes to 14.
                If PoziceAktualni = 14 Then PoziceAktualni = 10 Else PoziceAktualni += 1
            Case Keys.Left, Keys.Up
                If PoziceAktualni = 10 Then PoziceAktualni = 14 Else PoziceAktualni -= 1
            Case Else
                Exit Sub
        End Select
        ' Controls lists only direct children, so Tags 13 and 14 (the date boxes) are looked up
        ' inside GroupBox1 and lower Tags on the form itself.
        If PoziceAktualni < 13 Then
            Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = PoziceAktualni).Focus()
        Else
            GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = PoziceAktualni).Focus()
        End If
        ' The key is marked as consumed, so the control does not also act on the arrow or Enter
        ' after focus has moved.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Each month menu item sets the first and last day of that month in Letopocet.
    ''' </summary>
    Private Sub LedenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LedenToolStripMenuItem.Click

        TextBox1.Text = "1.1." & Letopocet
        TextBox2.Text = "31.1." & Letopocet

    End Sub

    Private Sub ÚnorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÚnorToolStripMenuItem.Click

        TextBox1.Text = "1.2." & Letopocet

        ' Only February depends on the year: a Letopocet divisible by 4 ends the month on 29.2.,
        ' any other on 28.2.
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
End Class
