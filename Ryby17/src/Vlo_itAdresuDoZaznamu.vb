''' <summary>
''' Shows each distinct address from the Posta table in a read-only grid and lets the user pick one
''' for the KnihaPosty form. A double-clicked row has its five columns copied into KnihaPosty's
''' address text boxes, after the user confirms overwriting any text already there, and then this
''' form closes. Button1 closes the form without copying anything.
''' </summary>
Public Class VložitAdresuDoZaznamu

    Private Sub VložitAdresuDoZaznamu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Nahrání dat do DataGridView čtecího režimu:
        Dim con As New OleDb.OleDbConnection()
        ' The Jet provider reads the database file whose path is in AdresaDatabaze; Fill opens and
        ' closes the connection itself.
        Dim conString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim conSource As String = "Data Source = " & AdresaDatabaze
        con.ConnectionString = conString & conSource
        Dim Dotaz1 As String
        ' DISTINCT lists repeated addresses only once; the column order here fixes the cell
        ' indexes 0 to 4 used below.
        Dotaz1 = "SELECT DISTINCT Adresa1, Adresa2, Adresa3, Adresa4, PSC FROM Posta ORDER BY Adresa1"
        Dim da As New OleDb.OleDbDataAdapter(Dotaz1, con)
        Dim dt As New DataTable()
        da.Fill(dt)
        PostaDataGridView.DataSource = dt
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close() ' zavře formulář
    End Sub

    ' A double click anywhere in the row's cells: Mono raises CellContentDoubleClick for no text cell.
    Private Sub PostaDataGridView_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles PostaDataGridView.CellDoubleClick
        ' The prompt appears only if at least one target box holds text.
        If KnihaPosty.Adresa1TextBox.Text <> "" Or KnihaPosty.Adresa2TextBox.Text <> "" Or KnihaPosty.Adresa3TextBox.Text <> "" Or _
            KnihaPosty.Adresa4TextBox.Text <> "" Or KnihaPosty.PSCTextBox.Text <> "" Then
            ' Answering No keeps the existing address and leaves this form open.
            If MsgBox("Formulář adresy není prázdný! Chcete stávající adresu přepsat?", vbYesNo) = vbNo Then
                Exit Sub
            End If
        End If

        Try
            ' Each field has its own Try, so a null cell, which cannot convert to text, empties
            ' only that box while the others are still filled.
            KnihaPosty.Adresa1TextBox.Text = PostaDataGridView.Rows(PostaDataGridView.CurrentRow.Index).Cells(0).Value
        Catch ex As Exception
            KnihaPosty.Adresa1TextBox.Text = ""
        End Try

        Try
            KnihaPosty.Adresa2TextBox.Text = PostaDataGridView.Rows(PostaDataGridView.CurrentRow.Index).Cells(1).Value
        Catch ex As Exception
            KnihaPosty.Adresa2TextBox.Text = ""
        End Try

        Try
            KnihaPosty.Adresa3TextBox.Text = PostaDataGridView.Rows(PostaDataGridView.CurrentRow.Index).Cells(2).Value
        Catch ex As Exception
            KnihaPosty.Adresa3TextBox.Text = ""
        End Try

        Try
            KnihaPosty.Adresa4TextBox.Text = PostaDataGridView.Rows(PostaDataGridView.CurrentRow.Index).Cells(3).Value
        Catch ex As Exception
            KnihaPosty.Adresa4TextBox.Text = ""
        End Try

        Try
            KnihaPosty.PSCTextBox.Text = PostaDataGridView.Rows(PostaDataGridView.CurrentRow.Index).Cells(4).Value
        Catch ex As Exception
            KnihaPosty.PSCTextBox.Text = ""
        End Try
        ' Closes only after copying.
        Me.Close()
    End Sub
End Class
