Imports System.Data.OleDb

''' <summary>
''' Choice of the unfulfilled member duty for report 120: the unpaid membership stamp, brigade hours
''' below the duty of the member's brigade category, or an unreturned catch report of a permit. It
''' sets ParametrNesplneno, SQLTiskClenu and PopisSestavy, then opens the report window.
''' </summary>
Public Class VolbaNesplnenychPovinnosti

    ''' <summary>
    ''' Brigade categories as the card's BrigadniOmezeni combo boxes hold them, and the matching
    ''' Nastaveni column names without their year.
    ''' </summary>
    Private Shared ReadOnly BrigadniKategorie() As String = {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"}
    Private Shared ReadOnly SloupceNastaveni() As String = {"Zadne", "Invalida", "ZTP", "Duchodce", "Sponzor", "Funkcionar", "Dite", "Zena", "Dorost", "Osvobozen"}

    ''' <summary>
    ''' Jet expression for a Cleni row's brigade duty in hours in the year Rok: the Nastaveni value
    ''' of the member's BrigadniOmezeni category for that year, as KartyClenu.Vypocty shows it. The
    ''' duties are read here and written into the text as numbers; an unknown category or an empty
    ''' setting counts as 0.
    ''' </summary>
    Friend Shared Function PovinnostBrigad(Rok As Integer) As String
        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Dim SQLNastaveni As String = "SELECT "
        For i = 0 To SloupceNastaveni.Length - 1
            If i > 0 Then SQLNastaveni = SQLNastaveni & ", "
            SQLNastaveni = SQLNastaveni & SloupceNastaveni(i) & Rok
        Next
        SQLNastaveni = SQLNastaveni & " FROM Nastaveni"
        Dim daNastaveni As New OleDbDataAdapter(SQLNastaveni, spojeni)
        Dim dtNastaveni As New DataTable
        daNastaveni.Fill(dtNastaveni)

        Dim Vyraz As String = "SWITCH("
        For i = 0 To BrigadniKategorie.Length - 1
            Dim Hodin As Integer = 0
            ' Only the first row of Nastaveni is used, as everywhere else in the program.
            If dtNastaveni.Rows.Count > 0 AndAlso Not IsDBNull(dtNastaveni.Rows(0).Item(i)) Then Hodin = CInt(dtNastaveni.Rows(0).Item(i))
            Vyraz = Vyraz & "Cleni.BrigadniOmezeni" & Rok & " = '" & BrigadniKategorie(i) & "', " & Hodin & ", "
        Next
        Return Vyraz & "True, 0)"
    End Function

    ''' <summary>
    ''' Jet sub-select of the brigade hours a Cleni row worked in the year Rok (both forms, work and
    ''' payment). It gives Null when the member has no brigade record that year.
    ''' </summary>
    Friend Shared Function OdpracovanoBrigad(Rok As Integer) As String
        Return "(SELECT SUM(Brigady.Hodiny) FROM Brigady WHERE Brigady.IDClena = Cleni.Legitimace AND Brigady.Rok = " & Rok & ")"
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub VolbaNesplnenychPovinnosti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.Text = Letopocet
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Rok As Integer = CInt(ComboBox1.Text)
        RokTisku = Rok

        ' Columns common to every duty: the name with its titles as in the other member reports,
        ' and the address joined with & so that an empty part does not blank the whole address.
        SQLTiskClenu = "SELECT Legitimace, TRIM(SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni, " &
                       "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Jmeno + ' ' + Prijmeni + ', ' + TitulZa, " &
                       "(TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni, " &
                       "(TitulZa IS NOT NULL AND TitulZa <> '') AND (TitulPred IS NOT NULL AND TitulPred <> ''), TitulPred + ' ' + Jmeno + ' ' + Prijmeni + ', ' + TitulZa)) AS Jmeno, " &
                       "DatumNarozeni, Ulice & ' ' & CP & ', ' & PSC & ' ' & Mesto AS Adresa, Telefon, Email, Skupina" & Rok & " AS SkupinaClenu"

        If RadioButtonA1.Checked Then
            ' A stamp that was never set (Null) counts as unpaid.
            ParametrNesplneno = "Nezaplacená členská známka " & Rok
            SQLTiskClenu = SQLTiskClenu & " FROM Cleni WHERE StavClenstvi" & Rok & " = 'Člen' AND (Znamka" & Rok & " = False OR Znamka" & Rok & " IS NULL)"
            PopisSestavy = "Členové se stavem Člen v roce " & Rok & ", kteří nemají zaplacenou členskou známku na rok " & Rok
        End If
        If RadioButtonA2.Checked Then
            Dim Povinnost As String = PovinnostBrigad(Rok)
            Dim Odpracovano As String = OdpracovanoBrigad(Rok)
            ParametrNesplneno = "Nesplněná brigádní povinnost " & Rok
            ' A member with no brigade record has worked 0 hours; only members with a duty above 0
            ' can fall short of it.
            SQLTiskClenu = SQLTiskClenu & ", BrigadniOmezeni" & Rok & " AS BrigadniOmezeni, " & Povinnost & " AS Povinnost, SWITCH(" & Odpracovano & " IS NULL, 0, True, " & Odpracovano & ") AS Odpracovano" &
                           " FROM Cleni WHERE StavClenstvi" & Rok & " = 'Člen' AND " & Povinnost & " > 0 AND (" & Odpracovano & " IS NULL OR " & Odpracovano & " < " & Povinnost & ")"
            PopisSestavy = "Členové se stavem Člen v roce " & Rok & ", kteří v roce " & Rok & " neodpracovali brigádní povinnost své kategorie brigádního omezení"
        End If
        If RadioButtonA3.Checked Then
            ' The membership state is not asked here: the duty comes with the permit, so a member
            ' who has since left still owes the report.
            ParametrNesplneno = "Nevrácený výkaz úlovků " & Rok
            SQLTiskClenu = SQLTiskClenu & ", (SELECT Count(Povolenky.ID) FROM Povolenky WHERE Povolenky.IDClena = Cleni.Legitimace AND Povolenky.Rok = " & Rok & " AND Povolenky.Vraceno = False) AS NevraceneVykazy" &
                           " FROM Cleni WHERE Legitimace IN (SELECT IDClena FROM Povolenky WHERE Rok = " & Rok & " AND Vraceno = False)"
            PopisSestavy = "Členové, kteří nevrátili výkaz úlovků (sumář) povolenky vydané na rok " & Rok
        End If
        SQLTiskClenu = SQLTiskClenu & " ORDER BY Prijmeni, Jmeno"

        CisloSestavy = 120
        Me.Close()
        TiskoveSestavy.Show()
    End Sub
End Class
