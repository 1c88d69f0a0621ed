Public Class FiltrZarybnovaciPlan
    ' 901 opens the stocking plan, 911 the stocking records. The number is taken when the form
    ' opens, as the caller set it.
    Dim CisloZaznamu As Integer

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrZarybnovaciPlan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CisloZaznamu = CisloSestavy
        If CisloZaznamu = 911 Then
            Me.Text = "Filtr záznamů zarybnění za rok " & Letopocet
        Else
            Me.Text = "Filtr zarybňovacího plánu za rok " & Letopocet
        End If

        Dim MyConnection As New OleDb.OleDbConnection
        Dim radka As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim prihlaseni As String = "Data Source = " & AdresaDatabaze
        MyConnection.ConnectionString = radka & prihlaseni

        '***** Revír *****
        ' A fishing ground with several sub-grounds has one row for each, hence DISTINCT.
        Dim MyData As New OleDb.OleDbDataAdapter("SELECT DISTINCT Cislo, Nazev FROM CiselnikReviru ORDER BY Cislo", MyConnection)
        Dim MyTable As New DataTable()
        MyData.Fill(MyTable)
        ComboBoxRevir.Items.Clear()
        For i As Long = 0 To MyTable.Rows.Count - 1
            ComboBoxRevir.Items.Add(MyTable.Rows(i).Item("Cislo") & " " & MyTable.Rows(i).Item("Nazev"))
        Next

        '***** Ryba *****
        Dim MyData2 As New OleDb.OleDbDataAdapter("SELECT Ryba FROM CiselnikRybUlovky WHERE KodRyby > 0 ORDER BY KodRyby", MyConnection)
        Dim MyTable2 As New DataTable()
        MyData2.Fill(MyTable2)
        ComboBoxRyba.Items.Clear()
        For i As Long = 0 To MyTable2.Rows.Count - 1
            ComboBoxRyba.Items.Add(MyTable2.Rows(i).Item("Ryba"))
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both record forms show the working year only and give new rows Rok = Letopocet.
        Dim Podminka As String = " WHERE Rok = " & Letopocet

        If CheckBox1.Checked = True Then
            Try
                Podminka = Podminka & " AND Revir = " & CLng(TextBox1.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle revíru!")
                Exit Sub
            End Try
        End If

        If CheckBox2.Checked = True Then
            Try
                Podminka = Podminka & " AND Podrevir = " & CInt(TextBox2.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle podrevíru!")
                Exit Sub
            End Try
        End If

        If CheckBox3.Checked = True Then
            If ComboBoxRyba.Text = "" Then
                MsgBox("Nebyla vybrána ryba!")
                Exit Sub
            End If
            Podminka = Podminka & " AND Ryba = '" & Replace(ComboBoxRyba.Text, "'", "''") & "'"
        End If

        Me.Close()
        If CisloZaznamu = 911 Then
            SQLZarybneni = "SELECT * FROM Zarybneni" & Podminka & " ORDER BY Datum, Revir, Podrevir, Ryba"
            ZaznamyZarybneni.Show()
        Else
            SQLZarybnovaciPlan = "SELECT * FROM ZarybnovaciPlan" & Podminka & " ORDER BY Revir, Podrevir, Ryba, Vek"
            ZarybnovaciPlan.Show()
        End If
    End Sub

    Private Sub ComboBoxRevir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRevir.SelectedIndexChanged
        CheckBox1.Checked = True
        TextBox1.Text = Mid(ComboBoxRevir.Text, 1, InStr(ComboBoxRevir.Text & " ", " ") - 1)
    End Sub

    Private Sub ComboBoxRyba_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRyba.SelectedIndexChanged
        CheckBox3.Checked = True
    End Sub
End Class
