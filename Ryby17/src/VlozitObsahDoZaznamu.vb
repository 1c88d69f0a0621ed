' Shows each distinct Obsah value from the Posta table in a grid; double-clicking a row copies
' that value into KnihaPosty's ObsahTextBox and closes the form.
Imports System.Data.OleDb
Public Class VlozitObsahDoZaznamu
    Private Sub VlozitObsahDoZaznamu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim adaptér As OleDbDataAdapter
        Dim spojení As New OleDbConnection
        Dim pevná_sql_adresa As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dynamická_sql_část As String = "Data Source = " & AdresaDatabaze
        spojení.ConnectionString = pevná_sql_adresa + dynamická_sql_část
        Dim sql As String
        sql = "SELECT DISTINCT Obsah FROM Posta ORDER BY Obsah"
        adaptér = New OleDbDataAdapter(sql, spojení)

        'Vyplnění dat do DataGridView
        Dim dataTable As New DataTable
        ' Fill opens the closed connection and closes it again, so no explicit Open or Close is
        ' needed.
        adaptér.Fill(dataTable)
        PostaDataGridView.DataSource = dataTable
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ' A double click anywhere in the row's cells: Mono raises CellContentDoubleClick for no text cell.
    Private Sub PostaDataGridView_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles PostaDataGridView.CellDoubleClick
        ' The overwrite prompt appears only when the box already has text; answering No leaves
        ' both the box and this form unchanged.
        If KnihaPosty.ObsahTextBox.Text = "" OrElse MsgBox("Kolonka Obsah pošty není prázdná! Chcete stávající údaj přepsat?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            ' A null Obsah or a missing current row throws here, and the box is then cleared.
            Try
                KnihaPosty.ObsahTextBox.Text = PostaDataGridView.Rows(PostaDataGridView.CurrentRow.Index).Cells(0).Value
            Catch ex As Exception
                KnihaPosty.ObsahTextBox.Text = ""
            End Try
            Me.Close()
        End If
    End Sub
End Class
