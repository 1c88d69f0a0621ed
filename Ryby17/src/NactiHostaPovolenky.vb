' Loads guest permit rows from the Access database at AdresaDatabaze into a grid and lets the user
' pick one. Double-clicking a row copies its cells into the text boxes of VydejHostovskePovolenky
' and closes this form; TextBunky turns database nulls into empty text on the way.
Imports System.Data.OleDb

Public Class NactiHostaPovolenky

    Private Sub NactiHostaPovolenky_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Vytvoření spojení s databází uložené v cestě AdresaDatabaze.
        Dim ConnectionDatabaze As New OleDbConnection
        Dim ProviderDatabaze As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DataSourceDatabaze As String = "Data Source = " + AdresaDatabaze
        ConnectionDatabaze.ConnectionString = ProviderDatabaze + DataSourceDatabaze

        Try
            PovolenkyBindingSource.DataMember = "Povolenky"
            ' The adapter below reuses this connection, so the Jet connection string must be set
            ' before it is created.
            PovolenkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " + AdresaDatabaze
            Dim DataAdapter As New OleDbDataAdapter(SQLNactiHosta, PovolenkyTableAdapter.Connection)
            ' Fill opens and closes the connection by itself and appends the query's rows to the
            ' Povolenky table bound to the grid.
            DataAdapter.Fill(Me.PovolenkyDataSet.Povolenky)

        Catch ex As Exception
            ' Chr(13) puts the exception text on its own line.
            MsgBox("Nepodařilo se načíst hosty!" + Chr(13) + ex.ToString)
        End Try

    End Sub

    ' A double click anywhere in the row's cells: Mono raises CellContentDoubleClick for no text cell.
    Private Sub PovolenkyDataGridView_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles PovolenkyDataGridView.CellDoubleClick

        ' Values come from CurrentRow, which a double-click has already moved to the clicked row.
        ' Column order differs from box order: TextBox2 takes column 4, TextBox3 to TextBox5 take
        ' columns 1 to 3, and TextBox7 and TextBox8 take columns 7 and 6.
        VydejHostovskePovolenky.TextBox1.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(0).Value)
        VydejHostovskePovolenky.TextBox2.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(4).Value)
        VydejHostovskePovolenky.TextBox3.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(1).Value)
        VydejHostovskePovolenky.TextBox4.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(2).Value)
        VydejHostovskePovolenky.TextBox5.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(3).Value)
        VydejHostovskePovolenky.TextBox6.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(5).Value)
        VydejHostovskePovolenky.TextBox7.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(7).Value)
        VydejHostovskePovolenky.TextBox8.Text = TextBunky(PovolenkyDataGridView.Rows(PovolenkyDataGridView.CurrentRow.Index).Cells(6).Value)
        Me.Close()

    End Sub

    Private Function TextBunky(Hodnota As Object) As String
        ' CStr throws InvalidCastException on DBNull, so an empty database field becomes "".
        If IsDBNull(Hodnota) Then Return ""
        Return CStr(Hodnota)
    End Function

End Class
