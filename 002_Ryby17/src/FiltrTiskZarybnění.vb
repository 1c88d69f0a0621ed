''' <summary>
''' Print filter of the stocking records (report 911, from ZaznamyZarybneni): sets SQLTiskZarybneni,
''' PopisSestavy and RokTisku.
''' </summary>
Public Class FiltrTiskZarybnění

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrTiskZarybnění_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxDataZaRok.Text = Letopocet

        Dim MyConnection As New OleDb.OleDbConnection
        Dim radka As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim prihlaseni As String = "Data Source = " & AdresaDatabaze
        MyConnection.ConnectionString = radka & prihlaseni

        '***** Revír *****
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
        RokTisku = ComboBoxDataZaRok.Text
        ' A ground with several sub-grounds has one code-list row for each; MIN gives one name.
        SQLTiskZarybneni = "SELECT T.Rok, T.Datum, T.Revir, (SELECT MIN(Nazev) FROM CiselnikReviru WHERE CiselnikReviru.Cislo = T.Revir) AS NazevReviru, " &
            "T.Podrevir, T.Ryba, T.Vek, T.RybaKS, T.RybaKG, T.RybaCena FROM Zarybneni AS T WHERE T.Rok = " & RokTisku
        PopisSestavy = "Rok " & RokTisku

        If CheckBox1.Checked = True Then
            Try
                SQLTiskZarybneni = SQLTiskZarybneni & " AND T.Revir = " & CLng(TextBox1.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle revíru!")
                Exit Sub
            End Try
            PopisSestavy = PopisSestavy & ", revír " & TextBox1.Text
        End If
        If CheckBox2.Checked = True Then
            If ComboBoxRyba.Text = "" Then
                MsgBox("Nebyla vybrána ryba!")
                Exit Sub
            End If
            SQLTiskZarybneni = SQLTiskZarybneni & " AND T.Ryba = '" & Replace(ComboBoxRyba.Text, "'", "''") & "'"
            PopisSestavy = PopisSestavy & ", ryba " & ComboBoxRyba.Text
        End If

        SQLTiskZarybneni = SQLTiskZarybneni & " ORDER BY T.Datum, T.Revir, T.Podrevir, T.Ryba"

        CisloSestavy = 911
        Me.Close()
        TiskoveSestavy.Show()
    End Sub

    Private Sub ComboBoxRevir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRevir.SelectedIndexChanged
        CheckBox1.Checked = True
        TextBox1.Text = Mid(ComboBoxRevir.Text, 1, InStr(ComboBoxRevir.Text & " ", " ") - 1)
    End Sub

    Private Sub ComboBoxRyba_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRyba.SelectedIndexChanged
        CheckBox2.Checked = True
    End Sub
End Class
