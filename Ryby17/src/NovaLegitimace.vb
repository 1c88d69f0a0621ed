' Lets the user pick a membership card number, either for a new member or to replace the number of
' an existing one. On load it fills two suggestion buttons: Button3 gets the lowest unused number
' and Button4 gets one above the current maximum. Either button copies its suggestion into
' TextBox1. Confirming checks the number and rejects one already held in Cleni. It then passes the
' number to KartyClenu through its label and HledanaLegitimace. Unless the shared flag
' NoveCisloLegitimace is "A", it also moves every related record and the photo file from the old
' number in LabelPuvodniCislo to the new one.
Imports System.Data.OleDb
Public Class NovaLegitimace
    ''' <summary>
    ''' Confirms the number typed in TextBox1; each failed check exits early and leaves the form
    ''' open for another try.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'ZAMĚNA ČÍSLA LEGITIMACE STÁVAJÍCÍHO ČLENA
        Dim odesilane_cislo_legitimace As Long 'cislo legitimace vyplňované do TextBox1 musi by celé a kladné číslo
        Try
            ' Long.Parse throws on blank, decimal or non-numeric text, so "", "12.5" and "abc" all
            ' reach the Catch and show the same message as zero or a negative number.
            odesilane_cislo_legitimace = Long.Parse(TextBox1.Text)
            If odesilane_cislo_legitimace <= 0 Then
                MsgBox("Údaj musí být celé kladné číslo větší než nula!")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Údaj musí být celé kladné číslo větší než nula!")
            Exit Sub
        End Try
        ' Mode "N" swaps an existing member's number, which rewrites many tables, so it asks for
        ' confirmation twice; answering No to either leaves everything untouched.
        If NoveCisloLegitimace = "N" Then 'Byla stisknuta volba vyměna čísla legitimace existujícího člena
            If MsgBox("Chystáte se provést výměnu legitimace." & vbCrLf & "Opravdu vyměnit?", vbYesNo) = vbNo Then Exit Sub
            If MsgBox("Poslední varování před výměnou legitimace člena! Opravdu vyměnit?", vbYesNo) = vbNo Then Exit Sub
        End If
        ' Hidden while the work runs, so a second click cannot start a second pass; it is shown
        ' again only when the number turns out to be taken.
        Button1.Visible = False
        'a teď můžeme začít měnit
        Dim Conn4 As New OleDbConnection
        Dim Conn4_PROVIDER = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Conn4_DATA_SOURCE = "Data Source = " & AdresaDatabaze
        Conn4.ConnectionString = Conn4_PROVIDER & Conn4_DATA_SOURCE
        ' The value is a parsed Long, so it is inserted into the SQL as a bare number.
        Dim adapter4 As New OleDbDataAdapter("SELECT Legitimace, Jmeno, Prijmeni, DatumNarozeni FROM Cleni WHERE Legitimace = " & odesilane_cislo_legitimace, Conn4)
        Dim tabulka4 As New DataTable
        adapter4.Fill(tabulka4)
        ' Any existing row means the number is taken; the holder's name and birth date are shown
        ' so the user can see the clash.
        If tabulka4.Rows.Count > 0 Then
            MsgBox("Toto číslo legitimace má již přiděleno " + tabulka4.Rows(0).Item("Jmeno").ToString + " " + tabulka4.Rows(0).Item("Prijmeni").ToString + ", dat.nar. " + CStr(CDate(tabulka4.Rows(0).Item("DatumNarozeni"))))
            Button1.Visible = True
            Exit Sub
        End If
        ' KartyClenu reads the chosen number from its label and from HledanaLegitimace.
        KartyClenu.CisloLegitimaceLabel.Text = odesilane_cislo_legitimace
        HledanaLegitimace = odesilane_cislo_legitimace
        ' Close does not end this handler, so the renumbering below still runs after the form is
        ' closed.
        Me.Close()
        ' In mode "A" (new member) nothing is stored yet, so only the hand-off above happens.
        If NoveCisloLegitimace <> "A" Then 'nedělat přejmenování v Kartách člena při přidání člena nového!
            ' KartyClenu's own save runs before the dependent tables are moved off the old number.
            KartyClenu.UpdateDatabase()
            'Now je čas převést číslo legitimace u všech ostatních záznamů
            'POVOLENKY 
            adapter4 = New OleDbDataAdapter("SELECT * FROM Povolenky WHERE IDClena = ?", Conn4)
            ' Rows are selected by the old number shown in LabelPuvodniCislo; CLng needs that
            ' label to hold a number, and this call is outside any Try.
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4p As New DataSet
            adapter4.Fill(DataSet4p, "Povolenky")
            Dim i4 As Long
            Dim rok4 As Long
            For i4 = 0 To DataSet4p.Tables("Povolenky").Rows.Count - 1
                ' Permit rows carry the number in two columns, Legitimace and IDClena, and both
                ' are rewritten; the other tables have only IDClena.
                DataSet4p.Tables("Povolenky").Rows(i4).Item("Legitimace") = odesilane_cislo_legitimace
                DataSet4p.Tables("Povolenky").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            ' The command builder gives the adapter an UPDATE command derived from its SELECT,
            ' which adapter.Update needs in order to write the changed rows back.
            Dim SqlCommandBuilder4 As New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4p, "Povolenky")
            Catch ex11 As Exception
                ' A failure here is only reported. The later tables are still processed and
                ' nothing is rolled back, so a partial failure leaves some records under the old
                ' number.
                MsgBox("Nepodařilo se provést změnu čísel legitimací v záznamech povolenek!")
            End Try
            'BRIGÁDY
            adapter4 = New OleDbDataAdapter("SELECT * FROM Brigady WHERE IDClena = ?", Conn4)
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4b As New DataSet
            adapter4.Fill(DataSet4b, "Brigady")
            For i4 = 0 To DataSet4b.Tables("Brigady").Rows.Count - 1
                DataSet4b.Tables("Brigady").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            SqlCommandBuilder4 = New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4b, "Brigady")
            Catch ex12 As Exception
                MsgBox("Nepodařilo se provést změnu čísel legitimací v záznamech brigád!")
            End Try
            'ÚLOVKY
            adapter4 = New OleDbDataAdapter("SELECT * FROM Ulovky WHERE IDClena = ?", Conn4)
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4u As New DataSet
            adapter4.Fill(DataSet4u, "Ulovky")
            For i4 = 0 To DataSet4u.Tables("Ulovky").Rows.Count - 1
                DataSet4u.Tables("Ulovky").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            SqlCommandBuilder4 = New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4u, "Ulovky")
            Catch ex13 As Exception
                MsgBox("Nepodařilo se provést změnu čísel legitimací v záznamech úlovků!")
            End Try
            'PLATBY
            adapter4 = New OleDbDataAdapter("SELECT * FROM Platby WHERE IDClena = ?", Conn4)
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4pl As New DataSet
            adapter4.Fill(DataSet4pl, "Platby")
            For i4 = 0 To DataSet4pl.Tables("Platby").Rows.Count - 1
                DataSet4pl.Tables("Platby").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            SqlCommandBuilder4 = New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4pl, "Platby")
            Catch ex14 As Exception
                MsgBox("Nepodařilo se provést změnu čísel legitimací v záznamech plateb za rok " + CStr(rok4) & vbCr & ex14.ToString)
            End Try
            'Poznámky k záznamům členů
            adapter4 = New OleDbDataAdapter("SELECT * FROM Poznamky WHERE IDClena = ?", Conn4)
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4pp As New DataSet
            adapter4.Fill(DataSet4pp, "Poznamky")
            For i4 = 0 To DataSet4pp.Tables("Poznamky").Rows.Count - 1
                DataSet4pp.Tables("Poznamky").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            SqlCommandBuilder4 = New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4pp, "Poznamky")
            Catch ex15 As Exception
                MsgBox("Nepodařilo se provést změnu identifikací záznamů poznámek k záznamům členů!" & vbCr & ex15.ToString)
            End Try
            'Kárná opatření
            adapter4 = New OleDbDataAdapter("SELECT * FROM KarnaOpatreni WHERE IDClena = ?", Conn4)
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4k As New DataSet
            adapter4.Fill(DataSet4k, "KarnaOpatreni")
            For i4 = 0 To DataSet4k.Tables("KarnaOpatreni").Rows.Count - 1
                DataSet4k.Tables("KarnaOpatreni").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            SqlCommandBuilder4 = New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4k, "KarnaOpatreni")
            Catch ex16 As Exception
                MsgBox("Nepodařilo se provést změnu identifikací záznamů kárných opatření k záznamům členů!" & vbCr & ex16.ToString)
            End Try
            'Vyznamenání
            adapter4 = New OleDbDataAdapter("SELECT * FROM Vyznamenani WHERE IDClena = ?", Conn4)
            adapter4.SelectCommand.Parameters.AddWithValue("@IDClena", CLng(LabelPuvodniCislo.Text))
            Dim DataSet4v As New DataSet
            adapter4.Fill(DataSet4v, "Vyznamenani")
            For i4 = 0 To DataSet4v.Tables("Vyznamenani").Rows.Count - 1
                DataSet4v.Tables("Vyznamenani").Rows(i4).Item("IDClena") = odesilane_cislo_legitimace
            Next
            SqlCommandBuilder4 = New OleDbCommandBuilder(adapter4)
            Try
                adapter4.Update(DataSet4v, "Vyznamenani")
            Catch ex17 As Exception
                MsgBox("Nepodařilo se provést změnu identifikací záznamů vyznamenání opatření k záznamům členů!" & vbCr & ex17.ToString)
            End Try
            'Změna jména souboru s fotografií
            Try
                ' The photo folder is derived by cutting the last 10 characters off the database
                ' path; for a 30-character path the first 20 are kept and "Foto\" is appended. The
                ' photo is copied from old.jpg to new.jpg.
                FileCopy(Mid(AdresaDatabaze, 1, (Len(AdresaDatabaze) - 10)) + "Foto\" + LabelPuvodniCislo.Text + ".jpg", Mid(AdresaDatabaze, 1, (Len(AdresaDatabaze) - 10)) + "Foto\" + CStr(odesilane_cislo_legitimace) + ".jpg")
                ' The old photo is deleted only if the copy succeeded. When no photo exists,
                ' FileCopy throws, the empty Catch ignores it and nothing is deleted.
                Kill(Mid(AdresaDatabaze, 1, (Len(AdresaDatabaze) - 10)) + "Foto\" + LabelPuvodniCislo.Text + ".jpg")
            Catch ex18 As Exception
            End Try
            MsgBox("Změna čísla legitimace ve všech záznamech člena byla dokončena! Včetně převodu souboru fotografie (pokud existovala). ")
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub NovaLegitimace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'najdi nejnižší volné a další volné číslo
        Dim Conn2 As New OleDbConnection
        Dim Conn2_PROVIDER = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Conn2_DATA_SOURCE = "Data Source = " & AdresaDatabaze
        Conn2.ConnectionString = Conn2_PROVIDER & Conn2_DATA_SOURCE
        ' Suggests the number after the highest one in use. For held numbers 1, 2 and 4, Button4
        ' shows 5.
        Dim adapter2 As New OleDbDataAdapter("SELECT MAX(Legitimace) AS MaxLeg FROM Cleni", Conn2)
        Dim tabulka2 As DataTable
        Dim i, k As Long
        Dim l As Short
        TextBox1.Clear()
        ' The dialog is shown again and again on one instance, so Zapsat (hidden once a number is
        ' written) comes back each time. In swap mode the suggestions are hidden but still computed.
        Button1.Visible = True
        GroupBox1.Visible = (NoveCisloLegitimace <> "N")
        tabulka2 = New DataTable
        Try
            adapter2.Fill(tabulka2)
            If tabulka2.Rows.Count > 0 Then
                ' On an empty Cleni table, MAX still returns one row whose value is null. The
                ' addition then throws and the Catch supplies "1".
                Button4.Text = CStr(tabulka2.Rows(0).Item("MaxLeg") + 1)
            Else
                Button4.Text = "1"
            End If
        Catch ex As Exception
            Button4.Text = "1"
        End Try
        adapter2.Dispose()
        tabulka2.Clear()
        tabulka2.AcceptChanges()
        'najdi nejmenší volné číslo legitimace
        adapter2 = New OleDbDataAdapter("SELECT Legitimace FROM Cleni", Conn2)
        tabulka2 = New DataTable
        adapter2.Fill(tabulka2)
        If tabulka2.Rows.Count > 0 Then
            k = 1
            Do
                l = 0
                For i = 0 To (tabulka2.Rows.Count - 1)
                    If tabulka2.Rows(i).Item("Legitimace") = k Then
                        l = 1
                        Exit For
                    End If
                Next
                If l = 0 Then
                    Button3.Text = k
                    ' Leaves the Load handler at the first gap; nothing follows the search, so
                    ' this only stops the loop.
                    Exit Sub
                End If
                k = k + 1
            Loop While k <= 999999999
        Else
            Button3.Text = 1
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Copies the suggestion into TextBox1 only when one was computed; an empty or "0" caption
        ' is ignored. Button1 still checks the copied number.
        If Button3.Text <> "" And Button3.Text <> "0" Then TextBox1.Text = Button3.Text
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Button4.Text <> "" And Button4.Text <> "0" Then TextBox1.Text = Button4.Text
    End Sub
End Class
