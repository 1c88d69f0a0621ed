' Queries the Jet database for payment code-table rows valid in year Letopocet and sets
' TestCiselniku to "A" if any exist, else "N" with a warning.
Imports System.Data.OleDb
Partial Public Class KartyClenu
    Inherits System.Windows.Forms.Form

    Private Sub TestCiselnikuPlateb()
        Dim cn As New OleDbConnection
        Dim Provider1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Datasource As String = "Data Source = " & AdresaDatabaze

        cn.ConnectionString = Provider1 & Datasource
        TestCiselniku = "A"c
        Dim daPlaceniDB As New OleDbDataAdapter("Select * FROM CiselnikPlatby WHERE PlatnostRok = ?", cn)
        ' OLE DB binds parameters by position, so this value fills the single ? placeholder.
        daPlaceniDB.SelectCommand.Parameters.AddWithValue("PlatnostRok", Letopocet)
        Dim dtPlaceni As New DataTable
        ' Fill opens and closes the unopened connection itself.
        daPlaceniDB.Fill(dtPlaceni)
        If dtPlaceni.Rows.Count = 0 Then
            ' Only an empty result changes the flag from its initial "A".
            TestCiselniku = "N"c
            MsgBox("Nemáte naplněný číselník Platby pro tento rok! Nelze pokračovat....")
            Exit Sub
        End If
    End Sub
End Class
