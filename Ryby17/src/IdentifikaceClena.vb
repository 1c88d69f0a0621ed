' Lets the user pick a member from a grid of members and hands the pick back to the form named by
' the shared AkceIdentifikace code: "P", "X" or "M". On load, the grid is filled from the Cleni
' table, sorted by surname and then first name. A double click on a row sends that row's first
' cell to the caller's label, while Button1 sends 0 instead. Both paths then close the form.
Imports System.Data.OleDb

Public Class IdentifikaceClena


    ''' <summary>
    ''' Any AkceIdentifikace other than "P", "X" or "M" leaves every label untouched and only closes
    ''' the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If AkceIdentifikace = "P" Then
            ZaznamyPrestupku.IDClenaLabel1.Text = 0
        End If

        If AkceIdentifikace = "X" Then
            FiltrPrestupku.LabelIdentifikace.Text = 0
        End If

        If AkceIdentifikace = "M" Then
            Platby.IDClenaLabel1.Text = 0
            ' The label is bound to the payment; text set by code reaches it only when written.
            Platby.IDClenaLabel1.DataBindings("Text").WriteValue()
        End If

        Close()

    End Sub

    Private Sub IdentifikacePrestupku_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim SpojeniKDatabazi As New OleDbConnection
        Dim PrvniCestaDatabaze As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DruhaCestaDatabaze As String = "Data Source = " & AdresaDatabaze
        SpojeniKDatabazi.ConnectionString = PrvniCestaDatabaze & DruhaCestaDatabaze

        Try
            CleniBindingSource.DataMember = "Cleni"
            TableAdapterManager.CleniTableAdapter = CleniTableAdapter
            ' The adapter's own connection is pointed at AdresaDatabaze here, because the ad hoc
            ' adapter on the next line reuses that connection.
            CleniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Dim DaCleni As New OleDbDataAdapter("SELECT Legitimace, Prijmeni, Jmeno, DatumNarozeni FROM Cleni ORDER BY Prijmeni, Jmeno", CleniTableAdapter.Connection)
            DaCleni.Fill(KartyClenuDataSet.Cleni)
        Catch ex As Exception
            MsgBox("Nepodařilo se načíst osobní data členů!")
        End Try

    End Sub

    ' A double click anywhere in the row's cells: Mono raises CellContentDoubleClick for no text cell.
    Private Sub CleniDataGridView_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles CleniDataGridView.CellDoubleClick


        ' The value passed on is cell 0 of the current row, whichever cell was double-clicked.
        If AkceIdentifikace = "P" Then
            ZaznamyPrestupku.IDClenaLabel1.Text = CleniDataGridView.Rows(CleniDataGridView.CurrentRow.Index).Cells(0).Value
        End If

        If AkceIdentifikace = "X" Then
            FiltrPrestupku.LabelIdentifikace.Text = CleniDataGridView.Rows(CleniDataGridView.CurrentRow.Index).Cells(0).Value
        End If

        If AkceIdentifikace = "M" Then
            Platby.IDClenaLabel1.Text = CleniDataGridView.Rows(CleniDataGridView.CurrentRow.Index).Cells(0).Value
            Platby.IDClenaLabel1.DataBindings("Text").WriteValue()
        End If

        Close()

    End Sub
End Class
