' Lets the user choose a filter for catch records and turns the choice into a SQL string for the
' Ulovky table. On load, three combo boxes are filled from the database, each item starting with a
' fixed-width code. Button1_Click reads those codes back by position and builds the query in the
' shared SQLUlovky in three stages: an A option sets the base SELECT for the year Letopocet, a B
' option appends a revír condition, and a C option appends ORDER BY. It then closes the form and
' shows ZaznamyUlovku.
Imports System.Data.OleDb
Public Class FiltrUlovku

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The B and C options append to whatever SQLUlovky already holds, so the result is a fresh
    ''' query only when one of the A options is checked.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If RadioButtonA1.Checked = True Then
            SQLUlovky = "SELECT * FROM Ulovky WHERE Rok = " & Letopocet
        End If

        If RadioButtonA2.Checked = True Then
            ' The first 10 characters of a member item are the zero-padded Legitimace, so
            ' '0000000042, ...' parses to 42; text that does not start with a number is rejected.
            If Not Long.TryParse(Trim(Mid(Me.ComboBoxClen.Text, 1, 10)), Nothing) Then
                MsgBox("Vyberte člena ze seznamu.")
                Exit Sub
            End If
            SQLUlovky = "SELECT * FROM Ulovky WHERE Rok = " & Letopocet & " AND IDClena = " & CType(Trim(Mid(Me.ComboBoxClen.Text, 1, 10)), Long)
        End If

        If RadioButtonA3.Checked = True Then
            ' Apostrophes in the permit number are doubled so the value stays inside its SQL
            ' string literal.
            SQLUlovky = "SELECT Ulovky.*, Povolenky.ListekCislo FROM Ulovky LEFT JOIN Povolenky ON Ulovky.Kupon = Povolenky.Kupon WHERE Ulovky.Rok = " &
                 Letopocet & " AND Povolenky.Rok = " & Letopocet & " AND Povolenky.ListekCislo = '" & Replace(Trim(Mid(Me.ComboBoxHost.Text, 1, 10)), "'", "''") & "'"
        End If

        If RadioButtonB2.Checked = True Then
            ' Revír items start with a six-digit code, so '000123 - ...' gives 123.
            If Not Long.TryParse(Trim(Mid(Me.ComboBoxReviry.Text, 1, 6)), Nothing) Then
                MsgBox("Vyberte revír ze seznamu.")
                Exit Sub
            End If
            SQLUlovky = SQLUlovky & " AND Ulovky.Revir = " & CType(Trim(Mid(Me.ComboBoxReviry.Text, 1, 6)), Long)
        End If

        If RadioButtonB3.Checked = True Then
            If Me.ComboBoxVody.Text = "MP" Then
                ' InStr(3, ..., '1') = 3 holds only when the third character of Revir is '1'.
                SQLUlovky = SQLUlovky & " AND InStr(3,Ulovky.Revir,'1') = 3"
            End If
            If Me.ComboBoxVody.Text = "P" Then
                SQLUlovky = SQLUlovky & " AND InStr(3,Ulovky.Revir,'3') = 3"
            End If
        End If

        If RadioButtonC1.Checked = True Then
            SQLUlovky = SQLUlovky & " ORDER BY Ulovky.Kupon"
        End If

        If RadioButtonC2.Checked = True Then
            SQLUlovky = SQLUlovky & " ORDER BY Ulovky.Revir, Ulovky.Podrevir"
        End If

        Me.Close()
        ZaznamyUlovku.Show()

    End Sub

    Private Sub FiltrUlovku_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim MyConnection As OleDbConnection = New OleDbConnection
        MyConnection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze

        Dim MyAdapter = New OleDbDataAdapter("SELECT Legitimace, Jmeno, Prijmeni, DatumNarozeni FROM CLENI ORDER BY Prijmeni, Jmeno", MyConnection)
        Dim MyDataTable = New DataTable
        MyAdapter.Fill(MyDataTable)

        For j As Integer = 0 To MyDataTable.Rows.Count - 1
            ' Padding Legitimace to ten digits keeps the code at a fixed width for the read-back
            ' in Button1_Click.
            Me.ComboBoxClen.Items.Add(Format(MyDataTable.Rows(j).Item("Legitimace"), "0000000000") & ", " & MyDataTable.Rows(j).Item("Prijmeni") & " " & MyDataTable.Rows(j).Item("Jmeno") & ", " &
                                      MyDataTable.Rows(j).Item("Legitimace") & ", " & MyDataTable.Rows(j).Item("DatumNarozeni"))
        Next j
        MyAdapter.Dispose()
        MyDataTable.Clear()

        MyAdapter = New OleDbDataAdapter("SELECT Distinct ListekCislo, Drzitel, Adresa FROM Povolenky WHERE Rok =  " & Letopocet & " AND Host = True ORDER BY Drzitel", MyConnection)
        MyDataTable = New DataTable
        MyAdapter.Fill(MyDataTable)

        Dim Lov As String
        For j = 0 To MyDataTable.Rows.Count - 1
            Lov = MyDataTable.Rows(j).Item("ListekCislo")
            ' Pads the permit number with spaces to exactly ten characters; the click handler
            ' trims them off again.
            Lov = Mid(Lov & "          ", 1, 10)
            Me.ComboBoxHost.Items.Add(Lov & " - " & MyDataTable.Rows(j).Item("Drzitel") & " - " & MyDataTable.Rows(j).Item("Adresa"))
        Next j
        MyAdapter.Dispose()
        MyDataTable.Clear()

        MyAdapter = New OleDbDataAdapter("SELECT Cislo, Nazev FROM CiselnikReviru ORDER BY Cislo", MyConnection)
        MyDataTable = New DataTable
        MyAdapter.Fill(MyDataTable)

        For j = 0 To MyDataTable.Rows.Count - 1
            Me.ComboBoxReviry.Items.Add(Format(MyDataTable.Rows(j).Item("Cislo"), "000000") & " - " & MyDataTable.Rows(j).Item("Nazev"))
        Next j

    End Sub

End Class
