' Records members' work-brigade hours for the year in Letopocet into the Brigady table of the OLE
' DB database at AdresaDatabaze. On load the three combo boxes are filled from lookup tables.
' Typing a card number looks the member up and shows the name and birth date, or "nenalezeno".
' Saving checks that label, the combos, the hours and the date, and refuses an entry already shown
' in the log box. It then adds a row through a command builder and puts its summary at the top of
' the log. Enter and the arrow keys move focus through the controls in the order of their numeric
' Tag.
Imports System.Data.OleDb

Public Class ZapisBrigadClenu

    Private Sub ZapisBrigadClenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Zápis odpracovaných brigád členů za rok " & Letopocet
        lblZaRok.Text = "za rok " & Letopocet

        ' The connection is never opened here because DataAdapter.Fill opens a closed connection
        ' itself and closes it again afterwards.
        Dim cn As New OleDbConnection
        Dim sProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim sDBLocation As String = "Data Source = " & AdresaDatabaze
        cn.ConnectionString = sProvider & sDBLocation

        'Naplnění nabídky combo box "MistoComboBox"
        Dim sSQL As String
        Dim iRow As Long

        sSQL = "SELECT MistoPrace FROM CiselnikMistoPrace"
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cn)
        Dim dt As DataTable = New DataTable
        da.Fill(dt)
        MistoComboBox.Items.Clear()
        ' Items appear in the order the lookup table returns them; an empty table leaves the combo
        ' with no choices, which then blocks saving.
        For iRow = 0 To dt.Rows.Count - 1
            MistoComboBox.Items.Add(dt.Rows(iRow)("MistoPrace"))
        Next iRow

        'Naplnění nabídky combo box "KontrolovalComboBox"
        sSQL = "SELECT Kontroloval FROM CiselnikKontroloval"
        Dim da2 As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cn)
        Dim dt2 As DataTable = New DataTable
        da2.Fill(dt2)
        KontrolovalComboBox.Items.Clear()
        For iRow = 0 To dt2.Rows.Count - 1
            KontrolovalComboBox.Items.Add(dt2.Rows(iRow)("Kontroloval"))
        Next iRow

        'Naplnění nabídky combo box "PraceComboBox"
        sSQL = "SELECT Prace FROM CiselnikPrace"
        Dim da3 As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cn)
        Dim dt3 As DataTable = New DataTable
        da3.Fill(dt3)
        PraceComboBox.Items.Clear()
        For iRow = 0 To dt3.Rows.Count - 1
            PraceComboBox.Items.Add(dt3.Rows(iRow)("Prace"))
        Next iRow

    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxKontrola.KeyPress
        ' Swallowing every typed character keeps the log box read-only, so its text comes only
        ' from successful saves and the duplicate check can rely on it.
        e.Handled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'Kontroly před uložením
        If lblJmenoClena.Text = "nenalezeno" Then
            MsgBox("Číslo legitimace neodpovídá žádnému členovi! Nelze uložit!")
            Exit Sub
        End If

        If PraceComboBox.Text = "" Or MistoComboBox.Text = "" Or KontrolovalComboBox.Text = "" Then
            MsgBox("Je třeba vyplnit všechny údajeo místě práce, popisu práce a osobě, která zodpovídá za správnost!")
            Exit Sub
        End If

        Dim Hodiny As Single

        Try
            ' Text that is not a number throws and gets the same message as zero or a negative
            ' value, so for example "abc" and "0" are both rejected.
            Hodiny = CSng(TextBox2.Text)
            If Hodiny <= 0 Then
                MsgBox("Počet hodin musí být větší než nula!")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Počet hodin musí být větší než nula!")
            Exit Sub
        End Try


        Dim DatumBrigady As Date
        Try
            DatumBrigady = CDate(TextBox3.Text)
            ' A different year only warns: answering No goes on saving, with Rok still set to
            ' Letopocet while Datum keeps the year that was typed.
            If DatumBrigady.Year <> Letopocet Then
                If MsgBox("Rok data brigády neodpovídá aktuálnímu (nastavenému) letopočtu!" & vbCrLf & "Chcete to opravit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Špatně zadané datum brigády!")
            Exit Sub
        End Try

        Dim TextBrigady As String
        ' Format always gives two decimals, so "2" and "2.0" produce the same summary text and
        ' count as the same entry.
        TextBrigady = TextBox1.Text & " - " & lblJmenoClena.Text & " - " & CStr(DatumBrigady) & " - " & Format(Hodiny, "0.00")

        ' The comparison is plain text against this session's log only, so an entry with the same
        ' card, date and hours is refused even if the place or the work differ.
        If InStr(1, TextBoxKontrola.Text, TextBrigady) > 0 Then
            MsgBox("Zcela shodný záznam o brigádě byl již před chvílí uložen!" & vbCrLf &
                   "Proto ho nelze nyní v této podobě uložit znovu!")
            Exit Sub
        End If

        Dim cn As New OleDbConnection
        Dim sProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim sDBLocation As String = "Data Source = " & AdresaDatabaze
        cn.ConnectionString = sProvider & sDBLocation

        ' Selecting the year's rows gives the adapter the table schema, and OleDbCommandBuilder
        ' derives the INSERT command from this SELECT.
        Dim da As New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet, cn)

        Dim ds As New DataSet
        da.Fill(ds, "Brigady")

        Dim cb As New OleDbCommandBuilder(da)

        'Nový Row v dataset tabulce
        Dim rrr As DataRow = ds.Tables("Brigady").NewRow

        ' Re-parsing is safe at this point because the label check guarantees that TextBox1
        ' parsed, and the hours and date were already validated above.
        rrr("IDClena") = Long.Parse(TextBox1.Text)
        rrr("Rok") = Letopocet
        rrr("Hodiny") = CSng(TextBox2.Text)
        rrr("Datum") = CDate(TextBox3.Text)
        rrr("FormaPlneni") = "práce"
        rrr("Misto") = MistoComboBox.Text
        rrr("Prace") = PraceComboBox.Text
        rrr("Misto") = MistoComboBox.Text
        rrr("Kontroloval") = KontrolovalComboBox.Text

        'Přidání Row do dataset tabulky
        ds.Tables("Brigady").Rows.Add(rrr)

        'Uložení datasetu "ds"
        Try : da.Update(ds, "Brigady")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit záznam brigády člena!" & vbCr & ex.ToString)
            Exit Sub
        End Try

        ' The newest entry goes first. The date and combo choices stay for the next member, and
        ' clearing TextBox1 resets the label to "nenalezeno" through TextChanged.
        TextBoxKontrola.Text = TextBrigady & vbCrLf & TextBoxKontrola.Text
        TextBox1.Clear()
        TextBox1.Focus()
        TextBox2.Clear()

    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so each digit typed triggers a database query.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        'Připojení k databázi
        Dim cn As New OleDbConnection
        Dim sProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim sDBLocation As String = "Data Source = " & AdresaDatabaze
        cn.ConnectionString = sProvider & sDBLocation

        Dim CisloLegitimace As Long
        Try
            CisloLegitimace = Long.Parse(TextBox1.Text)
        Catch ex As Exception
            lblJmenoClena.Text = "nenalezeno"
            Exit Sub
        End Try

        Dim da As New OleDbDataAdapter("SELECT (Jmeno + ' ' + Prijmeni) As Jmeno, DatumNarozeni FROM Cleni WHERE Legitimace = " & CisloLegitimace, cn)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            lblJmenoClena.Text = dt.Rows(0)("Jmeno") & " - " & dt.Rows(0)("DatumNarozeni")
        Else
            lblJmenoClena.Text = "nenalezeno"
        End If

    End Sub

    Private Sub ComboHandled_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KontrolovalComboBox.KeyPress, PraceComboBox.KeyPress, MistoComboBox.KeyPress
        ' Blocking typed characters means combo values can only be picked from the loaded lists,
        ' not entered freely.
        e.Handled = True
    End Sub


    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown, MistoComboBox.KeyDown, KontrolovalComboBox.KeyDown, PraceComboBox.KeyDown, TextBoxKontrola.KeyDown
        ' Tags 10 to 16 define the navigation order. For example, Enter on Tag 16 wraps to 10, Up
        ' on Tag 10 wraps to 16, and Down on Tag 12 goes to 13.
        Dim cislo As Integer = CInt(CType(sender, Control).Tag)

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If cislo = 16 Then                 'Poslední prvek v ovládacím formuláři (ta 16-ka tam vlastně je zbytečná)
                cislo = 10                     'Návrat na první prvek
            Else
                cislo += 1                     'Jinak posun na další prvek v pořadí zadání tagů (viz Properties) 
            End If
        End If

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If cislo = 10 Then                 'První prvek v ovládacím formuláři (ta 10-čka tam vlastně je zbytečná) 
                cislo = 16                     'Návrat na poslední prvek 
            Else
                cislo -= 1                     'Jinak posun na předchozí prvek v pořadí zadání tagů 
            End If
        End If

        ' Both group boxes are searched together. Any other key leaves cislo unchanged, so focus
        ' is simply set again on the current control.
        Dim nextControl As Control = (From XX In GroupBox1.Controls.OfType(Of Control).ToList.Union(GroupBox2.Controls.OfType(Of Control).ToList)
                                     Where XX.Tag = cislo).SingleOrDefault()
        nextControl.Focus()

        ' Only the navigation keys are marked as handled; all other keys still reach the control.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up                      'nasytí všechny předchozí události ve Framu 
    End Sub

End Class
