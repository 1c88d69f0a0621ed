' Fills three combo boxes from tables in an Access database when the form loads, then lets three
' buttons copy the leading code of the chosen entry into controls on ZaznamyKontrolRS. Each combo
' line starts with a code and is followed by readable text. The buttons cut a fixed number of
' leading characters, so their lengths must match the formatting used when loading.
Imports System.Data
Imports System.Data.OleDb
Public Class NajdiCisloIDRS
    Private Sub NajdiCisloID_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MyConnection As System.Data.OleDb.OleDbConnection
        MyConnection = New System.Data.OleDb.OleDbConnection()
        Dim ProviderAccess As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ' The database file path comes from AdresaDatabaze, and the Jet 4.0 provider opens Access
        ' files.
        Dim CilSoubAccess As String = "Data Source = " + AdresaDatabaze
        Dim ConnectionStringAccess As String = ProviderAccess + CilSoubAccess
        MyConnection.ConnectionString = ConnectionStringAccess
        'načtení číselníku revírů
        Dim da As New System.Data.OleDb.OleDbDataAdapter("SELECT Cislo, Nazev FROM CiselnikReviru ORDER BY Cislo", MyConnection)
        Dim dt As New System.Data.DataTable
        ' Fill opens the closed connection and closes it again, so no explicit Open is needed.
        da.Fill(dt)
        Dim i As Long
        ComboBoxRevir.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            ComboBoxRevir.Items.Add(dt.Rows(i)("Cislo") & " " & dt.Rows(i)("Nazev"))
        Next
        'načtení člena z číselníku rybářských lístků
        Dim da2 As New System.Data.OleDb.OleDbDataAdapter("SELECT CisloRS, JmenoRS FROM CiselnikRS ORDER BY JmenoRS", MyConnection)
        Dim dt2 As New System.Data.DataTable
        da2.Fill(dt2)
        Dim j As Long
        ComboBoxClenRS.Items.Clear()
        For j = 0 To dt2.Rows.Count - 1
            ' Pads the number to ten digits, so 12345 becomes "0000012345" and Button2 can take
            ' exactly the first ten characters.
            ComboBoxClenRS.Items.Add(Format(dt2.Rows(j)("CisloRS"), "0000000000") & " " & dt2.Rows(j)("JmenoRS"))
        Next
        'načtení člena z databáze členů 
        Dim da3 As New System.Data.OleDb.OleDbDataAdapter("SELECT ID, Jmeno, Prijmeni, DatumNarozeni, Legitimace FROM Cleni ORDER BY Prijmeni, Jmeno", MyConnection)
        Dim dt3 As New System.Data.DataTable
        da3.Fill(dt3)
        Dim k As Long
        For k = 0 To dt3.Rows.Count - 1
            ComboBoxClenMO.Items.Add(Format(dt3.Rows(k)("Legitimace"), "0000000000") & " " & dt3.Rows(k)("Jmeno") & " " & dt3.Rows(k)("Prijmeni") & ", " & dt3.Rows(k)("DatumNarozeni"))
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ZaznamyKontrolRS.CisloRSTextBox.Text = Mid(ComboBoxClenRS.Text, 1, 10)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Cislo is not padded. A shorter number such as "12 Labe" yields "12 Lab".
        ZaznamyKontrolRS.RevirTextBox.Text = Mid(ComboBoxRevir.Text, 1, 6)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The ten characters are the padded Legitimace, not the ID column.
        ZaznamyKontrolRS.IDClenaLabel1.Text = Mid(ComboBoxClenMO.Text, 1, 10)
    End Sub
End Class
