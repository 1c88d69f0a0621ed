' Lets the user choose the hunter for a catch record on the MimoradneUlovky form. On load, it
' fills the grid with members listed as 'člen' for the year in Letopocet. A double-clicked row, or
' one of three buttons, sets that form's member-ID and hunter labels. Each path then calls
' ZapisDoZaznamu before closing.
Imports System.Data
Imports System.Data.OleDb
Public Class VlozitLovce
    Private Sub VlozitLovce_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Spojeni As New OleDb.OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze

        ' The status column name is built from the year, so if Letopocet holds 2021 the column
        ' read is StavClenstvi2021.
        Dim Lovci As String = "SELECT Legitimace, Jmeno, Prijmeni, DatumNarozeni FROM Cleni WHERE StavClenstvi" & Letopocet & " = 'člen' ORDER BY Prijmeni"
        Dim Prikaz As New OleDb.OleDbDataAdapter(Lovci, Spojeni)
        Dim Objekt As New DataTable

        ' Fill opens and closes the still-closed connection itself.
        Prikaz.Fill(Objekt)
        DataGridViewLovec.DataSource = Objekt

    End Sub

    ''' <summary>
    ''' The two labels of MimoradneUlovky are bound to the catch record; text set by code reaches the
    ''' record only when written.
    ''' </summary>
    Private Sub ZapisDoZaznamu()
        MimoradneUlovky.IDClenaLabel1.DataBindings("Text").WriteValue()
        MimoradneUlovky.LovecLabel2.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The integer 0 becomes the text "0".
        MimoradneUlovky.IDClenaLabel1.Text = 0
        MimoradneUlovky.LovecLabel2.Text = TextBox1.Text & " - host"
        ZapisDoZaznamu()
        Me.Close()
    End Sub

    Private Sub DataGridViewLovec_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewLovec.CellDoubleClick
            ' Double-clicking a header cell gives RowIndex -1, which has no data row.
            If e.RowIndex < 0 Then Exit Sub
            MimoradneUlovky.IDClenaLabel1.Text = Me.DataGridViewLovec.Rows(e.RowIndex).Cells("Legitimace").Value
            ' Surname, a space and first name are cut to their first 40 characters.
            MimoradneUlovky.LovecLabel2.Text = Mid(DataGridViewLovec.Rows(e.RowIndex).Cells("Prijmeni").Value & " " & DataGridViewLovec.Rows(e.RowIndex).Cells("Jmeno").Value, 1, 40)
            ZapisDoZaznamu()
            Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MimoradneUlovky.LovecLabel2.Text = "Lovec"
        Dim Zprava As String = "Chcete do kolonky legitimace vložit nulu?"
        ' Style 4 shows Yes/No buttons; on No the ID label keeps its earlier text, which is still
        ' written.
        If MsgBox(Zprava, 4) = MsgBoxResult.Yes Then
            MimoradneUlovky.IDClenaLabel1.Text = 0
        End If
        ZapisDoZaznamu()

        Me.Close()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        MimoradneUlovky.LovecLabel2.Text = "Host"
        MimoradneUlovky.IDClenaLabel1.Text = 0
        ZapisDoZaznamu()
        Me.Close()

    End Sub
End Class
