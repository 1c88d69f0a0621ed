' Fills the guest permit and payment form when it loads, then reacts to the user's picks and key
' presses. On load it reads the list of issuers and the payment codebook for year Letopocet from
' the Jet database at AdresaDatabaze. It keeps the payment rows in DTCiselnikPlateb so that
' ZmenaPlatby can later copy the amount of a chosen payment into the matching income or expense
' box. Button handlers write fixed dates built from Letopocet into the date fields. PohybFocusu
' moves focus along the ring of controls numbered by their Tag values.
Imports System.Data.OleDb
Partial Public Class VydejHostovskePovolenky
    Inherits System.Windows.Forms.Form

    Private Sub VydejHostovskePovolenky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Titulek
        Me.Text = "Výdej povolenek a evidence plateb hosta na rok " & Letopocet

        'Spojení s databází
        Dim vzdalenePripojeni As New OleDbConnection
        ' The Jet 4.0 provider and the Data Source path make up the connection string; the
        ' connection is never opened here, because each Fill opens and closes it on its own.
        Dim vzdaleneSoubor = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim vzdaleneUmisteni = "Data Source = " & AdresaDatabaze
        vzdalenePripojeni.ConnectionString = vzdaleneSoubor & vzdaleneUmisteni

        'Přidám seznam osob které vydaly povolenku do comboboxu 1
        Dim VydalDataAdapter As New OleDb.OleDbDataAdapter("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", vzdalenePripojeni)
        Dim VydalTabulka As New DataTable
        Dim Vydal As Long
        Dim VydalInt As Long
        VydalDataAdapter.Fill(VydalTabulka)
        ' Each row's PovolenkuVydal value becomes one ComboBox1 item, in the order the query
        ' returns them.
        For Vydal = 0 To VydalTabulka.Rows.Count - 1
            VydalInt = Vydal
            ComboBox1.Items.Add(VydalTabulka.Rows(VydalInt).Item("PovolenkuVydal"))
        Next Vydal

        'Přidám seznam *** pro všechny comboboxy**************
        Dim PlatbyDataAdapter As New OleDb.OleDbDataAdapter("SELECT * FROM CiselnikPlatby WHERE PlatnostRok = ? ORDER BY TextPopis", vzdalenePripojeni)
        ' OleDb binds parameters by position to the ? placeholder, so the name @Rok is only a
        ' label; only payment rows whose PlatnostRok equals Letopocet are loaded.
        PlatbyDataAdapter.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet)
        ' The table is kept on the class rather than locally, because ZmenaPlatby looks up Pohyb
        ' and Castka in it after loading.
        DTCiselnikPlateb = New DataTable
        Dim Platby As Long
        Dim PlatbyInt As Long
        PlatbyDataAdapter.Fill(DTCiselnikPlateb)
        For Platby = 0 To DTCiselnikPlateb.Rows.Count - 1
            PlatbyInt = Platby
            ' All five payment combo boxes get the same TextPopis list, sorted by the query's
            ' ORDER BY.
            ComboBoxText1.Items.Add(DTCiselnikPlateb.Rows(PlatbyInt).Item("TextPopis"))
            ComboBoxText2.Items.Add(DTCiselnikPlateb.Rows(PlatbyInt).Item("TextPopis"))
            ComboBoxText3.Items.Add(DTCiselnikPlateb.Rows(PlatbyInt).Item("TextPopis"))
            ComboBoxText4.Items.Add(DTCiselnikPlateb.Rows(PlatbyInt).Item("TextPopis"))
            ComboBoxText5.Items.Add(DTCiselnikPlateb.Rows(PlatbyInt).Item("TextPopis"))
        Next Platby
        'Předvolím bez dopisu
        ComboBoxText1.Text = "---"
        ComboBoxText2.Text = "---"
        ComboBoxText3.Text = "---"
        ComboBoxText4.Text = "---"
        ComboBoxText5.Text = "---"

        'Předvolím dnešní datum
        TextBoxDatum.Text = Today.Date
        'Pro ComboBox1 "Povolenku vydal" načtu hodnotu z paměti
        Try
            ComboBox1.Text = PametPovolenkuVydal
        Catch ex As Exception

        End Try

        'Pokud nemám hostitelské právo tak nezobrazuji ani Datumovou pošumu ani Potisk rybářského listku
        If HostPlatba = "A" Then
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            CheckBoxPotisk.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Serves all five payment rows: the digit after the 12-character prefix "ComboBoxText" in the
    ''' sender's name picks the matching TextBoxPrijemN, TextBoxVydejN and CheckBoxN. For example,
    ''' ComboBoxText3 maps to TextBoxPrijem3. Find searches child containers too, and
    ''' SingleOrDefault throws if a name occurs twice.
    ''' </summary>
    Private Sub ZmenaPlatby(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxText1.SelectedIndexChanged, ComboBoxText2.SelectedIndexChanged, ComboBoxText3.SelectedIndexChanged, ComboBoxText4.SelectedIndexChanged, ComboBoxText5.SelectedIndexChanged
        Dim Prijem As TextBox = Controls.Find("TextBoxPrijem" & sender.name.ToString.Substring(12), True).SingleOrDefault()
        Dim Vydej As TextBox = Controls.Find("TextBoxVydej" & sender.name.ToString.Substring(12), True).SingleOrDefault()
        Dim Check As CheckBox = Controls.Find("CheckBox" & sender.name.ToString.Substring(12), True).SingleOrDefault()

        If sender.text = "---" Then
            Vydej.Text = "0"
            Prijem.Text = "0"
            Check.Checked = False
        Else
            Dim Platby As Long
            For Platby = 0 To DTCiselnikPlateb.Rows.Count - 1
                ' The loop does not stop at a match, so if two rows share a TextPopis, the last
                ' one sets the amounts.
                If sender.Text = DTCiselnikPlateb.Rows(Platby).Item("TextPopis") Then
                    ' A Pohyb of "Příjem" routes Castka to income and zeroes expense; any other
                    ' value routes it to expense and zeroes income. For example, a Castka of 150
                    ' becomes "150.00".
                    If DTCiselnikPlateb.Rows(Platby).Item("Pohyb") = "Příjem" Then
                        Vydej.Text = "0"
                        Prijem.Text = Format(DTCiselnikPlateb.Rows(Platby).Item("Castka"), "0.00")
                    Else
                        Vydej.Text = Format(DTCiselnikPlateb.Rows(Platby).Item("Castka"), "0.00")
                        Prijem.Text = "0"
                    End If

                End If
            Next
        End If

    End Sub

    Private Sub Button19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button19.Click
        TextBoxDatum.Text = Today.Date
    End Sub

    Private Sub Button22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button22.Click
        ' Sets yesterday's date: DateAdd with "d" and -1 steps back one day from today.
        TextBoxDatum.Text = DateAdd("d", -1, Today.Date)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        'Nastaví k dnešnímu datu
        TextBoxPlatiOd1.Text = Today.Date
    End Sub
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        'Nastaví k dnešnímu datu
        TextBoxPlatiOd2.Text = Today.Date
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' The date is built as text in day.month. form followed by Letopocet; the buttons ending
        ' in 1 fill the first validity fields and those ending in 2 the second.
        TextBoxPlatiOd1.Text = "1.1." & Letopocet
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        TextBoxPlatiOd2.Text = "1.1." & Letopocet
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        TextBoxPlatiOd1.Text = "16.4." & Letopocet
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        TextBoxPlatiOd2.Text = "16.4." & Letopocet
    End Sub

    Private Sub Button24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button24.Click
        TextBoxPlatiDo1.Text = "30.11." & Letopocet
    End Sub

    Private Sub Button21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button21.Click
        TextBoxPlatiDo2.Text = "30.11." & Letopocet
    End Sub

    Private Sub Button23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button23.Click
        TextBoxPlatiDo1.Text = "31.12." & Letopocet
    End Sub

    Private Sub Button20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button20.Click
        TextBoxPlatiDo2.Text = "31.12." & Letopocet
    End Sub
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown, TextBox4.KeyDown, TextBox5.KeyDown, TextBox6.KeyDown, TextBox7.KeyDown, TextBox8.KeyDown, ComboBox1.KeyDown, ComboBoxText1.KeyDown, ComboBoxText2.KeyDown, ComboBoxText3.KeyDown, ComboBoxText4.KeyDown, ComboBoxText5.KeyDown, TextBoxDatum.KeyDown, TextBoxDoklad.KeyDown, TextBoxKupon1.KeyDown, TextBoxKupon2.KeyDown, TextBoxPlatiDo1.KeyDown, TextBoxPlatiDo2.KeyDown, TextBoxPlatiOd1.KeyDown, TextBoxPlatiOd2.KeyDown, TextBoxPrijem1.KeyDown, TextBoxPrijem2.KeyDown, TextBoxPrijem3.KeyDown, TextBoxPrijem4.KeyDown, TextBoxPrijem5.KeyDown, TextBoxVydej1.KeyDown, TextBoxVydej2.KeyDown, TextBoxVydej3.KeyDown, TextBoxVydej4.KeyDown, TextBoxVydej5.KeyDown
        ' Every handled control must carry a whole number in Tag; that number is its place in the
        ' focus order.
        Dim Currents As Integer = CInt(DirectCast(sender, Control).Tag)

        Select Case e.KeyCode
            Case Keys.Left, Keys.Up
                ' Tags run from 10 to 41 as a ring: Left or Up from 10 wraps to 41, and Enter,
                ' Right or Down from 41 wraps back to 10. For example, Down on tag 25 moves to 26.
                If Currents = 10 Then
                    Currents = 41
                Else
                    Currents = Currents - 1
                End If

            Case Keys.Enter, Keys.Right, Keys.Down
                If Currents = 41 Then
                    Currents = 10
                Else
                    Currents = Currents + 1
                End If
            Case Else
                Exit Sub
        End Select
        ' The search covers all five group boxes plus the form itself. Any other key has left
        ' the handler above and is left to the control.
        GroupBox1.Controls.OfType(Of Control)().ToList().Union(GroupBox2.Controls.OfType(Of Control)().ToList()).Union(GroupBox3.Controls.OfType(Of Control)().ToList()).Union(GroupBox4.Controls.OfType(Of Control)().ToList()).Union(GroupBox5.Controls.OfType(Of Control)().ToList()).Union(Controls.OfType(Of Control)().ToList()).SingleOrDefault(Function(ctl) ctl.Tag = Currents).Focus()
        ' Marking the key handled keeps the control from also processing the arrow or Enter it was
        ' used for.
        e.Handled = True
    End Sub

End Class
