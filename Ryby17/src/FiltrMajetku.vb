' Lets the user choose asset filters by person, place and group plus a sort order, then builds the
' matching SQL query. On load it fills the three filter combo boxes from lookup tables in the Jet
' database at AdresaDatabaze. On confirm it writes the query into SQLMajetek, closes the form and
' shows ZaznamyMajetku.
Imports System.Data.OleDb

Public Class FiltrMajetku
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrMajetku_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Button1_Click treats "vše" as no filter; it is set as text only and is not added to the
        ' item lists.
        ComboBoxSkupina.Text = "vše"
        ComboBoxOsoba.Text = "vše"
        ComboBoxMisto.Text = "vše"
        ComboBoxRadit.Text = "invent. čísel"


        'vytvořit pomocný připojovací řetězec a ComboBoxy naplnit
        Dim PomCon As OleDbConnection = New OleDb.OleDbConnection
        Dim PomConStr1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim PomConStr2 As String = "Data Source = " & AdresaDatabaze
        PomCon.ConnectionString = PomConStr1 & PomConStr2

        ' Fill opens and closes the still-closed connection itself, and the loop adds the names in
        ' the query's ORDER BY order.
        Dim PomDA As OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT Osoba FROM CiselnikMajetekOsoby ORDER BY Osoba", PomCon)
        Dim PomDT As DataTable = New DataTable
        PomDA.Fill(PomDT)
        For i = 0 To PomDT.Rows.Count - 1
            ComboBoxOsoba.Items.Add(PomDT.Rows(i).Item("Osoba"))
        Next

        PomDA = New OleDbDataAdapter("SELECT Misto FROM CiselnikMajetekMista ORDER BY Misto", PomCon)
        PomDT = New DataTable
        PomDA.Fill(PomDT)
        For i = 0 To PomDT.Rows.Count - 1
            ComboBoxMisto.Items.Add(PomDT.Rows(i).Item("Misto"))
        Next

        PomDA = New OleDbDataAdapter("SELECT Skupina FROM CiselnikMajetekSkupiny ORDER BY Skupina", PomCon)
        PomDT = New DataTable
        PomDA.Fill(PomDT)
        For i = 0 To PomDT.Rows.Count - 1
            ComboBoxSkupina.Items.Add(PomDT.Rows(i).Item("Skupina"))
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The ID > 0 condition gives the query a WHERE clause, so each chosen filter can simply be
        ' appended with AND.
        SQLMajetek = "SELECT * FROM Majetek WHERE ID >0"
        If ComboBoxOsoba.Text <> "vše" Then
            ' Doubling apostrophes keeps a value such as O'Neil inside the quoted literal as
            ' 'O''Neil'.
            SQLMajetek = SQLMajetek & " AND Osoba = '" & Replace(ComboBoxOsoba.Text, "'", "''") & "'"
        End If
        If ComboBoxMisto.Text <> "vše" Then
            SQLMajetek = SQLMajetek & " AND Misto = '" & Replace(ComboBoxMisto.Text, "'", "''") & "'"
        End If
        If ComboBoxSkupina.Text <> "vše" Then
            SQLMajetek = SQLMajetek & " AND Skupina = '" & Replace(ComboBoxSkupina.Text, "'", "''") & "'"
        End If
        ' Only the first letter of the sort choice counts: "invent. čísel" gives "i"; any other
        ' first letter adds no ORDER BY clause.
        Select Case Mid$(ComboBoxRadit.Text, 1, 1)
            Case "i"
                SQLMajetek = SQLMajetek & " ORDER BY InventarniCislo"
            Case "n"
                SQLMajetek = SQLMajetek & " ORDER BY Nazev"
        End Select
        Me.Close()
        ZaznamyMajetku.Show()

    End Sub
End Class
