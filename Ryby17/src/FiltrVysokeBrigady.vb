' Lets the user filter the report of members' brigade hours: on load it fills the member-group
' list from CiselnikSkupinyClenu, and the confirm button builds the report query. The query, year,
' minimum hours and report description go into shared variables rather than being returned. They
' must all be set before TiskoveSestavy is shown, so the confirm handler opens it last.
Imports System.Data.OleDb

Public Class FiltrVysokeBrigady
    Private Sub FiltrVysokéBrigady_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Filtr brigád za rok " & Letopocet
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)
        ComboBoxSkupinaClenu.Text = "všechny"

        'naplnění Combobox Skupina členu

        Dim Osloveni As New OleDbConnection
        Dim ProviderDatabaze As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ZdrojDat As String = "Data Source = " & AdresaDatabaze
        Osloveni.ConnectionString = ProviderDatabaze & ZdrojDat

        Dim i As Long
        Dim Tabulka As DataTable
        Dim SQL As String = "SELECT SkupinaClenu FROM CiselnikSkupinyClenu"
        Dim Adaptér As New OleDbDataAdapter(SQL, Osloveni)
        Tabulka = New DataTable
        Adaptér.Fill(Tabulka)

        For i = 0 To Tabulka.Rows.Count - 1
            ComboBoxSkupinaClenu.Items.Add(Tabulka.Rows(CInt(i)).Item("SkupinaClenu"))
        Next i

        ComboBoxSkupinaClenu.Text = "všechny"

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        RokTisku = ComboBoxDataZaRok.Text

        Try
            ' If the text cannot be converted to MinBrigad's type, the handler stops here and no
            ' report is opened.
            MinBrigad = TextBox1.Text
        Catch ex As Exception
            MsgBox("Údaj minimální počet brigádních hodin musí být číslo!")
            Exit Sub
        End Try


        ' SWITCH picks one of four name formats by which titles are non-empty, e.g. TitulPred
        ' 'Ing.' with no TitulZa gives 'Ing. Jan Novák'. The hours subquery is left unclosed so
        ' the work-only condition can be appended before it is closed.
        SQLTiskVysokychBrigad = "SELECT  Legitimace, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, (TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, (TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS JmenoClena, DatumNarozeni, (SELECT SUM(Hodiny) FROM Brigady WHERE Brigady.Rok = " & RokTisku & " AND Brigady.IDClena = Cleni.Legitimace"
        If CheckBox1.Checked = True Then
            SQLTiskVysokychBrigad = SQLTiskVysokychBrigad & " AND Brigady.FormaPlneni = 'práce'"
        End If

        SQLTiskVysokychBrigad = SQLTiskVysokychBrigad & ") AS Hodin FROM Cleni WHERE Cleni.ID > 0"

        ' The group column name is Skupina followed by Letopocet, not the chosen report year.
        ' Doubling apostrophes keeps a group name containing a quote inside the string literal.
        If ComboBoxSkupinaClenu.Text <> "všechny" Then SQLTiskVysokychBrigad = SQLTiskVysokychBrigad & " AND Skupina" & Letopocet & " = " & "'" & Replace(ComboBoxSkupinaClenu.Text, "'", "''") & "'"

        PopisSestavy = "Skupina členů: " & ComboBoxSkupinaClenu.Text & ", " & "forma plnění brigád: "
        If CheckBox1.Checked = True Then
            PopisSestavy = PopisSestavy & " pouze práce"
        Else
            PopisSestavy = PopisSestavy & " práce a platby"
        End If

        Me.Close()
        TiskoveSestavy.Show()


    End Sub

End Class
