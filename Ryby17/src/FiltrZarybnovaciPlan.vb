''' <summary>
''' Builds one WHERE clause for the working year, with optional ground, sub-ground and fish
''' conditions. The clause goes into SQLZarybneni for the stocking records form or into
''' SQLZarybnovaciPlan for the stocking plan form. CisloSestavy, copied when the form loads, decides
''' which target is used and also sets the window title. Picking a ground or a fish in a combo box
''' ticks the matching checkbox, and the ground combo also fills the number box.
''' </summary>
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
        NactiReviryARyby(ComboBoxRevir, ComboBoxRyba)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both record forms show the working year only and give new rows Rok = Letopocet.
        Dim Podminka As String = " WHERE Rok = " & Letopocet

        If CheckBox1.Checked = True Then
            Try
                ' Podminka is local, so a bad number stops the handler before any shared SQL
                ' variable changes, and the form stays open for a correction.
                Podminka = Podminka & " AND Revir = " & CLng(TextBox1.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle revíru!")
                Exit Sub
            End Try
        End If

        If CheckBox2.Checked = True Then
            Try
                ' CInt is used for the sub-ground, for example "2" adds " AND Podrevir = 2".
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

        ' The form closes first. The target SQL string is stored before Show, so it is in place
        ' when the target form appears.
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
        ' Same extraction of the number as in the print filter: the text up to the first space.
        TextBox1.Text = Mid(ComboBoxRevir.Text, 1, InStr(ComboBoxRevir.Text & " ", " ") - 1)
    End Sub

    Private Sub ComboBoxRyba_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRyba.SelectedIndexChanged
        CheckBox3.Checked = True
    End Sub
End Class
