Imports System.Data.OleDb

''' <summary>
''' Print filter for the member lists (report 101): sets SQLTiskClenu over Cleni for the chosen year,
''' membership state, group and age group, NadpisSestavy (the title typed here), PopisSestavy (the
''' filter in words) and RokTisku, then opens the report window.
''' </summary>
Public Class FiltrTiskClenu

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrTiskClenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting Text on a drop-down list selects the matching item, so "vše" must stay in the
        ' item lists.
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)
        ComboBoxStav.SelectedIndex = 0
        ComboBoxSkupinaClenu.Text = "vše"
        ComboBoxVekovaSkupina.Text = "vše"
        ComboBoxRazeni.SelectedIndex = 0

        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Dim daSkupiny As New OleDbDataAdapter("SELECT SkupinaClenu FROM CiselnikSkupinyClenu", spojeni)
        Dim dtSkupiny As New DataTable
        daSkupiny.Fill(dtSkupiny)
        For i = 0 To dtSkupiny.Rows.Count - 1
            ComboBoxSkupinaClenu.Items.Add(dtSkupiny.Rows(i).Item("SkupinaClenu"))
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RokTisku = CInt(ComboBoxDataZaRok.Text)
        Dim R As String = RokTisku.ToString

        ' The name is built with its titles as in the other member reports; the address is joined
        ' with & so that an empty part does not blank the whole address.
        SQLTiskClenu = "SELECT Legitimace, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, " &
                       "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, " &
                       "(TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, " &
                       "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS Jmeno, " &
                       "DatumNarozeni, YEAR(DatumNarozeni) AS RokNarozeni, Ulice & ' ' & CP & ', ' & PSC & ' ' & Mesto AS Adresa, Telefon, Email, ClenOdRoku, " &
                       "StavClenstvi" & R & " AS StavClenstvi, Skupina" & R & " AS SkupinaClenu, VekovaSkupina" & R & " AS VekovaSkupina, BrigadniOmezeni" & R & " AS BrigadniOmezeni, " &
                       "SWITCH(Znamka" & R & " = True, 'Ano', Znamka" & R & " = False, 'NE') AS Znamka " &
                       "FROM Cleni WHERE ID > 0"
        PopisSestavy = "Rok " & R & ", stav členství: " & ComboBoxStav.Text

        'filtr stav členství
        Select Case ComboBoxStav.SelectedIndex
            Case 0
                SQLTiskClenu += " AND StavClenstvi" & R & " = 'Člen'"
            Case 1
                SQLTiskClenu += " AND StavClenstvi" & R & " = 'Čestné'"
            Case 2
                SQLTiskClenu += " AND (StavClenstvi" & R & " = 'Člen' OR StavClenstvi" & R & " = 'Čestné')"
        End Select

        'filtr skupina
        If ComboBoxSkupinaClenu.Text <> "vše" Then
            SQLTiskClenu += " AND Skupina" & R & " = '" & Replace(ComboBoxSkupinaClenu.Text, "'", "''") & "'"
        End If
        PopisSestavy += ", skupina členů: " & ComboBoxSkupinaClenu.Text

        'filtr věková skupina
        If ComboBoxVekovaSkupina.Text <> "vše" Then
            SQLTiskClenu += " AND VekovaSkupina" & R & " = '" & Replace(ComboBoxVekovaSkupina.Text, "'", "''") & "'"
        End If
        PopisSestavy += ", věková skupina: " & ComboBoxVekovaSkupina.Text

        ' ORDER BY must come after every appended condition.
        If ComboBoxRazeni.SelectedIndex = 1 Then
            SQLTiskClenu += " ORDER BY Legitimace"
        Else
            SQLTiskClenu += " ORDER BY Prijmeni, Jmeno"
        End If

        NadpisSestavy = Trim(TextBoxNadpis.Text)
        If NadpisSestavy = "" Then NadpisSestavy = "Seznam členů"
        CisloSestavy = 101
        Me.Close()
        TiskoveSestavy.Show()
    End Sub
End Class
