' Lets the user choose filters for a payment report and turns them into an Access SQL query and a
' report caption. On load, the payment-type list is filled from CiselnikPlatby for the year
' Letopocet, and the cashier list from CiselnikPovolenkuVydal, both through Jet OLE DB on
' AdresaDatabaze. The print button resets and rebuilds SQLTiskPlatby and PopisSestavy, sets
' RokTisku and CisloSestavy, then closes this form and shows TiskoveSestavy, so those shared
' values must be set before that call. A key handler moves focus between controls by their numeric
' Tag.
Imports System.Data.OleDb

Public Class FiltrTiskPlateb

    Private Sub FiltrTiskPlateb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Tisk plateb - rok " & Letopocet
        ComboBoxMesic.Text = "leden"
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)

        'deklarace naší datových proměnných
        Dim provider As String
        Dim DataSource As String
        Dim sql As String
        provider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource = "Data Source = " & AdresaDatabaze
        Dim conn As New OleDbConnection()
        conn.ConnectionString = provider & DataSource
        'Select Query string declaration
        sql = "SELECT TextPopis FROM CiselnikPlatby WHERE PlatnostRok = " & Letopocet & " ORDER BY TextPopis"
        'Data Adaptor declaration
        Dim adapter As New OleDbDataAdapter(sql, conn)
        Dim dataTable As New DataTable()
        ' Fill opens the closed connection and closes it again itself, which is why neither
        ' connection is opened or closed explicitly.
        adapter.Fill(dataTable)
        'ukládání názvu míst

        For i = 0 To dataTable.Rows.Count - 1
            ComboBoxTextPopis.Items.Add(dataTable.Rows(i)("TextPopis"))
        Next


        ' The alphabetically first payment type becomes the default selection; if the year has no
        ' types, the combo stays empty.
        If dataTable.Rows.Count > 0 Then
            ComboBoxTextPopis.Text = dataTable.Rows(0)("TextPopis")
        End If

        'ukládání názvu pokladních
        Dim conn2 As New OleDbConnection()
        conn2.ConnectionString = provider & DataSource
        Dim adapter2 As New OleDbDataAdapter("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", conn2)
        Dim dataTable2 As New DataTable()
        adapter2.Fill(dataTable2)

        For i = 0 To dataTable2.Rows.Count - 1
            ComboBoxPokladni.Items.Add(dataTable2.Rows(i)("PovolenkuVydal"))
        Next
        ' "všechny" is not a table row, and Button1_Click treats exactly this text as no cashier
        ' filter, so the two strings must stay identical.
        ComboBoxPokladni.Text = "všechny"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The report year comes from the combo, so it can differ from Letopocet, the year the
        ' payment-type list was loaded for.
        RokTisku = ComboBoxDataZaRok.Text

        ' SWITCH turns the boolean Hotovost into text: False gives 'Hotově', True gives
        ' 'Převodem'. Every later filter is appended as " AND ...", so this WHERE on Rok must come
        ' first.
        SQLTiskPlatby = "SELECT Doklad, TextPopis, PlatilPrevzal, Datum, CastkaPrijem, CastkaVydej, SWITCH(Hotovost = False,'Hotově',Hotovost = True,'Převodem') AS ZpusobPlatby FROM Platby WHERE Rok = " & RokTisku

        'jedno období
        Dim ObdobiSQL As String = ""

        ' No date condition is added here, because the Rok filter already limits the query to the
        ' whole year.
        If RadioButtonA1.Checked Then
            PopisSestavy = "Za období: rok " & RokTisku
        End If

        If RadioButtonA2.Checked Then
            ' Access date literals inside #...# are month/day/year, so březen 2024 gives Datum >=
            ' #03/01/2024# AND Datum <= #03/31/2024#, with both ends inclusive.
            Select Case ComboBoxMesic.Text
                Case "leden"
                    ObdobiSQL = "Datum >= #01/01/" & RokTisku & "# AND Datum <= #01/31/" & RokTisku & "#"
                Case "únor"
                    ' The leap year is decided only by divisibility by 4: 2024 ends February on
                    ' 02/29, and 2023 ends it on 02/28.
                    If RokTisku Mod 4 = 0 Then
                        ObdobiSQL = "Datum >= #02/01/" & RokTisku & "# AND Datum <= #02/29/" & RokTisku & "#"
                    Else
                        ObdobiSQL = "Datum >= #02/01/" & RokTisku & "# AND Datum <= #02/28/" & RokTisku & "#"
                    End If
                Case "březen"
                    ObdobiSQL = "Datum >= #03/01/" & RokTisku & "# AND Datum <= #03/31/" & RokTisku & "#"
                Case "duben"
                    ObdobiSQL = "Datum >= #04/01/" & RokTisku & "# AND Datum <= #04/30/" & RokTisku & "#"
                Case "květen"
                    ObdobiSQL = "Datum >= #05/01/" & RokTisku & "# AND Datum <= #05/31/" & RokTisku & "#"
                Case "červen"
                    ObdobiSQL = "Datum >= #06/01/" & RokTisku & "# AND Datum <= #06/30/" & RokTisku & "#"
                Case "červenec"
                    ObdobiSQL = "Datum >= #07/01/" & RokTisku & "# AND Datum <= #07/31/" & RokTisku & "#"
                Case "srpen"
                    ObdobiSQL = "Datum >= #08/01/" & RokTisku & "# AND Datum <= #08/31/" & RokTisku & "#"
                Case "září"
                    ObdobiSQL = "Datum >= #09/01/" & RokTisku & "# AND Datum <= #09/30/" & RokTisku & "#"
                Case "říjen"
                    ObdobiSQL = "Datum >= #10/01/" & RokTisku & "# AND Datum <= #10/31/" & RokTisku & "#"
                Case "listopad"
                    ObdobiSQL = "Datum >= #11/01/" & RokTisku & "# AND Datum <= #11/30/" & RokTisku & "#"
                Case "prosinec"
                    ObdobiSQL = "Datum >= #12/01/" & RokTisku & "# AND Datum <= #12/31/" & RokTisku & "#"
            End Select
            SQLTiskPlatby = SQLTiskPlatby & " AND " & ObdobiSQL
            PopisSestavy = "Za období: " & ComboBoxMesic.Text & " " & RokTisku
        End If

        'rozsah období
        If RadioButtonA3.Checked Then
            Try
                Dim Datum1, Datum2 As Date
                ' CType parses the typed text by the current culture. A failed parse jumps to the
                ' Catch, which shows a message and exits with the form still open and no report
                ' shown.
                Datum1 = CType(TextBox1.Text, Date)
                Datum2 = CType(TextBox2.Text, Date)


                ' Month and day are zero-padded to build MM/DD/YYYY; for example, 5 March 2024
                ' becomes #03/05/2024#.
                ObdobiSQL = "Datum >= #"
                If Datum1.Month < 10 Then
                    ObdobiSQL = ObdobiSQL & "0"
                End If
                ObdobiSQL = ObdobiSQL & Datum1.Month & "/"
                If Datum1.Day < 10 Then
                    ObdobiSQL = ObdobiSQL & "0"
                End If
                ObdobiSQL = ObdobiSQL & Datum1.Day & "/" & Datum1.Year & "# AND Datum <= #"

                If Datum2.Month < 10 Then
                    ObdobiSQL = ObdobiSQL & "0"
                End If
                ObdobiSQL = ObdobiSQL & Datum2.Month & "/"
                If Datum2.Day < 10 Then
                    ObdobiSQL = ObdobiSQL & "0"
                End If
                ObdobiSQL = ObdobiSQL & Datum2.Day & "/" & Datum2.Year & "#"

                SQLTiskPlatby = SQLTiskPlatby & " AND " & ObdobiSQL
                ' The caption repeats the dates exactly as typed, not the reformatted values.
                PopisSestavy = "Za období od " & TextBox1.Text & " do " & TextBox2.Text

            Catch ex As Exception
                MsgBox("Chybně zadané datum v rozsahu Za období!")
                Exit Sub
            End Try
        End If

        'jen příjmy
        If RadioButtonB2.Checked Then
            ' Income rows are recognised by a positive CastkaPrijem, and expense rows below by a
            ' positive CastkaVydej.
            SQLTiskPlatby = SQLTiskPlatby & " AND CastkaPrijem > 0"
            PopisSestavy = PopisSestavy & ", pouze příjmy"
        End If

        'jen výdeje
        If RadioButtonB3.Checked Then
            SQLTiskPlatby = SQLTiskPlatby & " AND CastkaVydej > 0"
            PopisSestavy = PopisSestavy & ", pouze výdeje"
        End If

        'vybrat jeden typ platby
        If RadioButtonB4.Checked Then
            ' Single quotes are doubled so a name containing an apostrophe stays inside the SQL
            ' string literal.
            SQLTiskPlatby = SQLTiskPlatby & " AND TextPopis = '" & Replace(ComboBoxTextPopis.Text, "'", "''") & "'"
            PopisSestavy = PopisSestavy & ", pouze " & ComboBoxTextPopis.Text
        End If


        'způsob platby
        If RadioButtonC2.Checked Then
            'hotově
            SQLTiskPlatby = SQLTiskPlatby & " AND Hotovost = False"
            PopisSestavy = PopisSestavy & ", pouze hotově"
        End If
        If RadioButtonC3.Checked Then
            'převodem
            SQLTiskPlatby = SQLTiskPlatby & " AND Hotovost = True"
            PopisSestavy = PopisSestavy & ", pouze převodem"
        End If

        'vybrat jeden typ pokladní
        If ComboBoxPokladni.Text <> "všechny" Then
            ' The same quote doubling is applied to the cashier name, which is compared with the
            ' Pokladni column.
            SQLTiskPlatby = SQLTiskPlatby & " AND Pokladni = '" & Replace(ComboBoxPokladni.Text, "'", "''") & "'"
            PopisSestavy = PopisSestavy & ", pokladní - " & ComboBoxPokladni.Text
        End If

        'setřídění
        SQLTiskPlatby = SQLTiskPlatby & " ORDER BY Datum, Doklad"

        ' CisloSestavy is 601 for D1 and 602 for D2; if neither is checked, it keeps whatever
        ' value it already had.
        If RadioButtonD1.Checked Then 'přehled plateb
            CisloSestavy = 601
        End If
        If RadioButtonD2.Checked Then 'uzávěrka plateb
            CisloSestavy = 602
        End If

        ' The form is closed before TiskoveSestavy is shown; all shared values it needs were
        ' assigned above.
        Close()
        TiskoveSestavy.Show()

    End Sub

    ''' <summary>
    ''' Tags 10 to 14 form a cycle. Enter, Right and Down go to the next tag, wrapping 14 to 10, and
    ''' Left and Up go back, wrapping 10 to 14; for example, tag 12 with Down moves to 13.
    ''' </summary>
    Private Sub PohybFocusu(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, ComboBoxTextPopis.KeyDown, ComboBoxMesic.KeyDown, ComboBoxPokladni.KeyDown


        Dim LokaceText As Integer
        ' Tag is converted to Integer, so every control wired to this handler needs a numeric Tag.
        LokaceText = CType(sender, Control).Tag

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If LokaceText = 14 Then
                LokaceText = 10
            Else
                LokaceText = LokaceText + 1
            End If

        End If

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If LokaceText = 10 Then
                LokaceText = 14
            Else
                LokaceText = LokaceText - 1
            End If
        End If

        ' The controls of the three group boxes are merged, and the one whose Tag equals the
        ' target receives focus. SingleOrDefault throws if two controls share that tag and returns
        ' Nothing if none has it, so each tag from 10 to 14 must appear exactly once across these
        ' boxes.
        GroupBox1.Controls.OfType(Of Control).ToList().Union(GroupBox2.Controls.OfType(Of Control).ToList()).Union(GroupBox5.Controls.OfType(Of Control).ToList()).SingleOrDefault(Function(XX) XX.Tag = LokaceText).Focus()

        ' Any other key leaves the tag as it is, so focus stays put; only Enter and the arrows are
        ' marked handled, so the control still acts on the other keys.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub


End Class
