''' <summary>
''' Builds a filtered SQL query over the inspection records for the year in Letopocet, stores it in
''' the shared SQLKontrolyRS string and then opens ZaznamyKontrolRS. On load, three combo boxes are
''' filled from lookup tables. Picking an item ticks the matching checkbox and copies the item's
''' leading number into its text box. The confirm button appends one numeric condition for each
''' ticked checkbox, then a fixed ordering. Enter and the arrow keys move focus in a cycle among the
''' three text boxes, chosen by their Tag values.
''' </summary>
Public Class FiltrKontrolRS
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The base query joins the reach, guard and member names and limits rows to the current
        ' year; every filter below is appended as an extra AND condition.
        SQLKontrolyRS = "SELECT KontrolyRS.*, CiselnikReviru.Nazev AS NazevReviru, (Cleni.Jmeno + ' ' + Cleni.Prijmeni) AS Clen, CiselnikRS.JmenoRS " _
                    & "FROM (((KontrolyRS LEFT JOIN CiselnikReviru ON KontrolyRS.Revir = CiselnikReviru.Cislo) " _
                    & "LEFT JOIN CiselnikRS ON KontrolyRS.CisloRS = CiselnikRS.CisloRS) " _
                    & " LEFT JOIN Cleni ON KontrolyRS.IDClena = Cleni.Legitimace) " _
                    & "WHERE KontrolyRS.Rok = " & Letopocet

        If CheckBox1.Checked = True Then
            Try
                ' CLng turns the text into a number before it goes into the SQL, so "15" adds "
                ' AND KontrolyRS.Revir = 15"; text that cannot be converted shows the message and
                ' leaves the form open.
                SQLKontrolyRS = SQLKontrolyRS & " AND KontrolyRS.Revir = " & CLng(TextBox1.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle revíru!")
                Exit Sub
            End Try

        End If

        If CheckBox2.Checked = True Then
            Try
                SQLKontrolyRS = SQLKontrolyRS & " AND KontrolyRS.CisloRS = " & CLng(TextBox2.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle odznaku člena RS!")
                Exit Sub
            End Try
        End If

        If CheckBox3.Checked = True Then
            Try
                SQLKontrolyRS = SQLKontrolyRS & " AND KontrolyRS.IDClena = " & CLng(TextBox3.Text)
            Catch ex As Exception
                MsgBox("Chyb+a v ID člena (kontrolovaného)!")
                Exit Sub
            End Try
        End If

        ' The ordering is added last because it must follow every WHERE condition.
        SQLKontrolyRS = SQLKontrolyRS & " ORDER BY Datum, Revir, KontrolyRS.CisloRS"

        ' SQLKontrolyRS is fully built before ZaznamyKontrolRS is shown.
        Me.Close()
        ZaznamyKontrolRS.Show()
    End Sub

    Private Sub FiltrKontrolRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Filtr záznamů kontrol RS za rok " & Letopocet

        Dim MyConnection As New OleDb.OleDbConnection
        Dim radka As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim prihlaseni As String = "Data Source = " & AdresaDatabaze
        MyConnection.ConnectionString = radka & prihlaseni

        '***** Revír *****
        Dim MyData As New OleDb.OleDbDataAdapter("SELECT Cislo, Nazev FROM CiselnikReviru ORDER BY Cislo", MyConnection)
        Dim MyTable As New DataTable()
        ' Fill opens and closes the connection by itself, so no explicit Open or Close is needed.
        MyData.Fill(MyTable)
        ComboBoxRevir.Items.Clear()
        For i As Long = 0 To MyTable.Rows.Count - 1 Step +1
            ComboBoxRevir.Items.Add(MyTable.Rows(i).Item("Cislo") & " " & MyTable.Rows(i).Item("Nazev"))
        Next

        '***** Člen RS *****
        Dim MyData2 As New OleDb.OleDbDataAdapter("SELECT CisloRS, JmenoRS FROM CiselnikRS ORDER BY JmenoRS", MyConnection)
        Dim MyTable2 As New DataTable()
        MyData2.Fill(MyTable2)
        ComboBoxClenRS.Items.Clear()
        For i As Long = 0 To MyTable2.Rows.Count - 1 Step +1
            ' Padding to ten digits gives each entry a fixed-width prefix, for example 42 becomes
            ' "0000000042", which ComboBoxClenRS_SelectedIndexChanged cuts back out.
            ComboBoxClenRS.Items.Add(Format(MyTable2.Rows(i).Item("CisloRS"), "0000000000") & " " & MyTable2.Rows(i).Item("JmenoRS"))
        Next

        '***** Člen MO *****
        Dim MyData3 As New OleDb.OleDbDataAdapter("SELECT ID, Jmeno, Prijmeni, DatumNarozeni, Legitimace FROM Cleni ORDER BY Prijmeni, Jmeno", MyConnection)
        Dim MyTable3 As New DataTable()
        MyData3.Fill(MyTable3)
        ComboBoxClenMO.Items.Clear()
        For i As Long = 0 To MyTable3.Rows.Count - 1 Step +1
            ' The membership number is padded to nine digits so that the first nine characters of
            ' the entry are always the number.
            ComboBoxClenMO.Items.Add(Format(MyTable3.Rows(i).Item("Legitimace"), "000000000") & " " & MyTable3.Rows(i).Item("Jmeno") _
                                  & " " & MyTable3.Rows(i).Item("Prijmeni") & ", " & MyTable3.Rows(i).Item("DatumNarozeni"))
        Next
    End Sub

    Private Sub ComboBoxRevir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRevir.SelectedIndexChanged
        CheckBox1.Checked = True
        ' Takes the first six characters of the selected entry as the reach number.
        TextBox1.Text = Mid(ComboBoxRevir.Text, 1, 6)
    End Sub

    Private Sub ComboBoxClenRS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxClenRS.SelectedIndexChanged
        CheckBox2.Checked = True
        TextBox2.Text = Mid(ComboBoxClenRS.Text, 1, 10)
    End Sub

    Private Sub ComboBoxClenMO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxClenMO.SelectedIndexChanged
        CheckBox3.Checked = True
        TextBox3.Text = Mid(ComboBoxClenMO.Text, 1, 9)
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) _
    Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown
        ' The three text boxes are expected to carry Tags 10, 11 and 12.
        Dim cilovePole = CInt(DirectCast(sender, Control).Tag)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' Forward keys wrap from 12 to 10, for example Down in the Tag 12 box moves focus to
            ' Tag 10.
            cilovePole = If(cilovePole = 12, 10, cilovePole + 1)
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            cilovePole = If(cilovePole = 10, 12, cilovePole - 1)
        End If
        Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = cilovePole).Focus()
        ' Handled is set only for navigation keys, so all other keys still reach the text box.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub

End Class
