Imports System.Data.OleDb

''' <summary>
''' Parameters of report 404, the check that the permits issued in Letopocet were paid. A permit
''' counts as paid when Platby holds, in the same year, a payment of its holder (Platby.IDClena
''' equal to Povolenky.Legitimace, as Obsluha and VydejHostovskePovolenky write them) with one of
''' the chosen price-list texts, and if asked for, dated on the day the permit was issued. The
''' rows go to TiskoveSestavy through SQLPovolenky and PopisSestavy.
''' </summary>
Public Class NastaveniKontrolyPovolenek

    Private Sub NastaveniKontrolyPovolenek_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Kontrola plateb povolenek za rok " & Letopocet

        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze
        Dim Adapter As New OleDbDataAdapter("SELECT DISTINCT TextPopis FROM CiselnikPlatby WHERE PlatnostRok = " & Letopocet & " ORDER BY TextPopis", Spojeni)
        Dim Tabulka As New DataTable
        Adapter.Fill(Tabulka)

        CheckedListBox1.Items.Clear()
        For i As Integer = 0 To Tabulka.Rows.Count - 1
            Dim TextPlatby As String = Tabulka.Rows(i).Item("TextPopis").ToString
            ' Price-list items about permits are ticked in advance.
            CheckedListBox1.Items.Add(TextPlatby, InStr(1, TextPlatby, "povol", CompareMethod.Text) > 0)
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckedListBox1.CheckedItems.Count = 0 Then
            MsgBox("Zatrhněte alespoň jednu platbu, kterou se platí povolenky!")
            Exit Sub
        End If

        ' The texts come from the price list; quotes are doubled so that each stays one SQL
        ' string.
        Dim Texty As String = ""
        Dim Popisy As String = ""
        For Each Polozka As Object In CheckedListBox1.CheckedItems
            If Texty <> "" Then
                Texty = Texty & ", "
                Popisy = Popisy & ", "
            End If
            Texty = Texty & "'" & Replace(Polozka.ToString, "'", "''") & "'"
            Popisy = Popisy & Polozka.ToString
        Next

        ' The condition that pairs a payment with the permit of the outer query.
        Dim Platba As String = "Platby.Rok = " & Letopocet & " AND Platby.IDClena = Povolenky.Legitimace AND Platby.TextPopis IN (" & Texty & ")"
        If CheckBox1.Checked Then
            Platba = Platba & " AND Platby.Datum = Povolenky.DatumVydani"
        End If

        RokTisku = Letopocet
        SQLPovolenky = "SELECT Povolenky.Kupon, Povolenky.Drzitel, Povolenky.Legitimace, Povolenky.DatumVydani, Povolenky.PovolenkuVydal, Povolenky.Host, " &
            "(SELECT MIN(Platby.Doklad) FROM Platby WHERE " & Platba & ") AS Doklad FROM Povolenky WHERE Povolenky.Rok = " & Letopocet
        If RadioButton1.Checked Then
            SQLPovolenky = SQLPovolenky & " AND NOT EXISTS (SELECT Platby.ID FROM Platby WHERE " & Platba & ")"
            PopisSestavy = "Povolenky vydané v roce " & Letopocet & " bez nalezené platby"
        Else
            PopisSestavy = "Povolenky vydané v roce " & Letopocet & " a doklady jejich plateb"
        End If
        SQLPovolenky = SQLPovolenky & " ORDER BY Povolenky.Kupon"
        PopisSestavy = PopisSestavy & " (platby: " & Popisy
        If CheckBox1.Checked Then
            PopisSestavy = PopisSestavy & "; ze dne výdeje povolenky"
        End If
        PopisSestavy = PopisSestavy & ")"

        Me.Close()
        CisloSestavy = 404
        TiskoveSestavy.Show()
    End Sub

End Class
