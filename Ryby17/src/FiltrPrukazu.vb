' Lets the user filter which members get membership cards printed, then opens the report form. On
' load it fills the member-group list from the CiselnikSkupinyClenu table and sets the year
' choices. On confirm it uses the report number in CisloSestavy to build an SQL query into the
' shared variable SQLFiltrPrukazu and a description text. It then closes itself and shows
' TiskoveSestavy, so the query is already set when that form opens.
Imports System.Data.OleDb

Public Class FiltrPrukazu

    ''' <summary>
    ''' Cancels without building a query, so SQLFiltrPrukazu keeps whatever value it had and the
    ''' report form is not opened.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrPrukazu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' "vše" is the no-filter value, and Button1_Click compares against this exact text, so
        ' renaming it here breaks both filters.
        ComboBoxSkupinaClenu.Text = "vše"
        ComboBoxVekovaSkupina.Text = "vše"
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)

        ' Only report 403 puts RokTisku into its SQL, so the year choice is enabled only there.
        ' Other reports always use Letopocet.
        If CisloSestavy = 403 Then
            ComboBoxDataZaRok.Enabled = True
        End If

        ' The connection is never opened here because OleDbDataAdapter.Fill opens a closed
        ' connection and closes it again itself.
        Dim DBShoda As New OleDbConnection
        Dim connstring As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim source As String = "Data Source = " & AdresaDatabaze
        DBShoda.ConnectionString = connstring & source

        Dim SQLPrikaz As String
        SQLPrikaz = "SELECT SkupinaClenu FROM CiselnikSkupinyClenu"

        Dim da1 As New OleDbDataAdapter(SQLPrikaz, DBShoda)
        Dim i As Long
        Dim DT1 As New DataTable
        da1.Fill(DT1)
        ' The database groups are added as items, while "vše" stays the typed default. The
        ' age-group list gets no items from this method.
        For i = 0 To DT1.Rows.Count - 1
            ComboBoxSkupinaClenu.Items.Add(DT1.Rows(i).Item("SkupinaClenu"))
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'vstupní podmínky
        RokTisku = CInt(ComboBoxDataZaRok.Text)

        ' For any other report number no query is built, but the form still closes and opens
        ' TiskoveSestavy.
        Select Case CisloSestavy
            ' Year-dependent columns carry the year as a suffix, so the year N reads SkupinaN,
            ' which is aliased back to SkupinaClenu. The SWITCH picks one of four forms by which
            ' titles are present. With only TitulPred set, the result is "TitulPred Jmeno
            ' Prijmeni".
            Case 130, 131, 150, 153, 303
                'SQL příkaz pro tisk členských průkazů
                SQLFiltrPrukazu = "SELECT STR(Legitimace) AS Legitimace, " &
                                "TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, " &
                                "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, " &
                                "(TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, " &
                                "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS CeleJmeno, " &
                                "Jmeno, Prijmeni, " &
                                "TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni, " &
                                "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ', ' + TitulZa, " &
                                "(TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni, " &
                                "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Prijmeni + ', ' + TitulZa)) AS CelePrijmeni, " &
                                "DatumNarozeni, BrigadniOmezeni" & Letopocet & " AS BrigadniOmezeni, STR(ClenOdRoku) AS ClenOdRoku, VekovaSkupina" & Letopocet & " AS VekovaSkupina, Skupina" & Letopocet & " AS SkupinaClenu, " &
                                "(Ulice + ' č.p. ' + CP) AS UliceCP, (Mesto + ', ' + STR(PSC)) AS MestoPSC, (Ulice + ' č.p. ' + CP + ', ' + Mesto + ', ' + STR(PSC)) AS CelaAdresa, Mesto, STR(PSC) AS PSC, " &
                                "YEAR(datumNarozeni) AS RokNarozeni " &
                                "FROM Cleni " &
                                "WHERE Cleni.StavClenstvi" & Letopocet & " = 'Člen'"

                ' The description is rebuilt from empty on every confirm, so filters from an
                ' earlier run do not carry over.
                PopisFiltruBrigad = ""

                'filtr skupina
                If ComboBoxSkupinaClenu.Text <> "vše" Then
                    ' Doubling apostrophes keeps a group name like O'x inside the SQL string
                    ' literal as O''x.
                    SQLFiltrPrukazu += " AND Cleni.Skupina" & Letopocet & " = '" & Replace(ComboBoxSkupinaClenu.Text, "'", "''") & "'"
                    PopisFiltruBrigad += " skupina: " & ComboBoxSkupinaClenu.Text & ", "
                End If

                'filtr vekova skupina
                If ComboBoxVekovaSkupina.Text <> "vše" Then
                    SQLFiltrPrukazu += " AND Cleni.VekovaSkupina" & Letopocet & " = '" & Replace(ComboBoxVekovaSkupina.Text, "'", "''") & "'"
                    PopisFiltruBrigad += " věková skupina: " & ComboBoxVekovaSkupina.Text & ", "
                End If

                ' With no filters the description becomes "vše". Otherwise it keeps its trailing
                ' ", ", for example " skupina: A, ".
                If PopisFiltruBrigad = "" Then PopisFiltruBrigad = "vše"

                SQLFiltrPrukazu += " ORDER BY Cleni.Prijmeni, Cleni.Jmeno"
            ' The rows come from the Povolenky table for the chosen year. The WHERE test on
            ' Cleni.StavClenstvi still drops any permit whose member has no matching row.
            Case 403
                'SQL příkaz pro tisk členských průkazů podle roku
                SQLFiltrPrukazu = "SELECT Cleni.Legitimace, " &
                                "TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, " &
                                "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, " &
                                "(TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, " &
                                "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS CeleJmeno, " &
                                "Skupina" & RokTisku & " AS Skupina, VekovaSkupina" & RokTisku & " AS VekovaSkupina, Cleni.DatumNarozeni, Povolenky.PlatnostOd, Povolenky.PlatnostDo, Povolenky.DatumVydani, Povolenky.Kupon " &
                                "FROM Cleni RIGHT JOIN Povolenky ON Cleni.Legitimace = Povolenky.IDClena " &
                                "WHERE Povolenky.Rok = " & RokTisku & " AND Cleni.StavClenstvi" & RokTisku & " = 'Člen'"

                'filtr skupina
                If ComboBoxSkupinaClenu.Text <> "vše" Then
                    SQLFiltrPrukazu += " AND Cleni.Skupina" & RokTisku & " = '" & Replace(ComboBoxSkupinaClenu.Text, "'", "''") & "'"
                End If

                'filtr vekova skupina
                If ComboBoxVekovaSkupina.Text <> "vše" Then
                    SQLFiltrPrukazu += " AND Cleni.VekovaSkupina" & RokTisku & " = '" & Replace(ComboBoxVekovaSkupina.Text, "'", "''") & "'"
                End If

                ' This description always names both choices, including "vše", unlike
                ' PopisFiltruBrigad above.
                PopisSestavy = "Skupina členů: " & ComboBoxSkupinaClenu.Text & ", věková skupina: " & ComboBoxVekovaSkupina.Text

                SQLFiltrPrukazu += " ORDER BY Cleni.Prijmeni, Cleni.Jmeno"
        End Select

        ' The filter form is closed before the report form is shown, and the results pass only
        ' through the shared variables.
        Me.Close()
        TiskoveSestavy.Show()

    End Sub
End Class
