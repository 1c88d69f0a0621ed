''' <summary>
''' Print filter of the stocking records (report 911, from ZaznamyZarybneni): sets SQLTiskZarybneni,
''' PopisSestavy and RokTisku.
''' </summary>
Public Class FiltrTiskZarybnění

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrTiskZarybnění_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The year box starts at the working year Letopocet before the year list is filled, so the
        ' current working year is preselected.
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)
        NactiReviryARyby(ComboBoxRevir, ComboBoxRyba)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The year text goes into the WHERE clause without quotes, so it has to be a plain number.
        RokTisku = ComboBoxDataZaRok.Text
        ' A ground with several sub-grounds has one code-list row for each; MIN gives one name.
        SQLTiskZarybneni = "SELECT T.Rok, T.Datum, T.Revir, (SELECT MIN(Nazev) FROM CiselnikReviru WHERE CiselnikReviru.Cislo = T.Revir) AS NazevReviru, " &
            "T.Podrevir, T.Ryba, T.Vek, T.RybaKS, T.RybaKG, T.RybaCena FROM Zarybneni AS T WHERE T.Rok = " & RokTisku
        PopisSestavy = "Rok " & RokTisku

        If CheckBox1.Checked = True Then
            Try
                ' CLng raises an error on text that is not a whole number. The handler then stops
                ' with the form still open, and the next click rebuilds SQLTiskZarybneni and
                ' PopisSestavy from the start.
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
            ' Quotes are doubled so a name keeps to one SQL string literal, for example O'x
            ' becomes 'O''x'.
            SQLTiskZarybneni = SQLTiskZarybneni & " AND T.Ryba = '" & Replace(ComboBoxRyba.Text, "'", "''") & "'"
            PopisSestavy = PopisSestavy & ", ryba " & ComboBoxRyba.Text
        End If

        SQLTiskZarybneni = SQLTiskZarybneni & " ORDER BY T.Datum, T.Revir, T.Podrevir, T.Ryba"

        ' CisloSestavy is set only after every filter check has passed, just before the report
        ' form opens.
        CisloSestavy = 911
        Me.Close()
        TiskoveSestavy.Show()
    End Sub

    Private Sub ComboBoxRevir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRevir.SelectedIndexChanged
        CheckBox1.Checked = True
        ' The ground number is the text before the first space. A space is appended so text
        ' without one is taken whole: "123 Name" gives InStr = 4 and Mid keeps "123", and "123"
        ' alone also gives "123".
        TextBox1.Text = Mid(ComboBoxRevir.Text, 1, InStr(ComboBoxRevir.Text & " ", " ") - 1)
    End Sub

    Private Sub ComboBoxRyba_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRyba.SelectedIndexChanged
        CheckBox2.Checked = True
    End Sub
End Class
