' Lets the user choose an envelope format and whether to print a return address before printing.
' On load it shows the delivery address from AdresaDoruceni and reads the return address from the
' ZpetnaAdresa table in the Jet database at AdresaDatabaze. The confirm button stores the return
' address in AdresaZpatecni and a report number in CisloSestavy, then closes this form and shows
' TiskoveSestavy.
Imports System.Data.OleDb

Public Class VolbaObalky

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub VolbaObalky_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LabelAdresaDoruceni.Text = AdresaDoruceni
        ' Načtení zpáteční adresy

        Dim spojeni = New OleDbConnection
        Dim tx1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim tx2 = "Data Source = " + AdresaDatabaze

        spojeni.ConnectionString = tx1 & tx2

        Dim tx3 As String = "SELECT * FROM ZpetnaAdresa"

        Dim adapter = New OleDbDataAdapter(tx3, spojeni)
        Dim data = New DataTable

        adapter.Fill(data)

        If data.Rows.Count > 0 Then
            ' Only the first row of ZpetnaAdresa is used. An empty table puts a not-found message
            ' in the box instead.
            TextBox1.Text = data.Rows(0).Item("Adresa").ToString
        Else
            TextBox1.Text = "Adresa nenalezena!"
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' Načtení textu zpáteční adresy ze zpáteční adresy nebo prázdný řetěz, pokud nemá být zpáteční adresa vytisknuta
        If CheckBox1.Checked = False Then AdresaZpatecni = "" Else AdresaZpatecni = TextBox1.Text

        ' Volba tisku na určitou obálku
        If RadioButtonDL.Checked = True Then
            ' Each check stands alone, so if no button is selected, CisloSestavy keeps its earlier
            ' value.
            CisloSestavy = 2011
        End If

        If RadioButtonC6.Checked = True Then
            CisloSestavy = 2012
        End If

        If RadioButtonC5.Checked = True Then

            CisloSestavy = 2013

        End If

        If RadioButtonA4DL.Checked = True Then

            CisloSestavy = 2014

        End If

        Me.Close()

        TiskoveSestavy.Show()

    End Sub

End Class
