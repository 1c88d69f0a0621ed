Imports System.Data.OleDb

''' <summary>
''' Member filter ("Filtr smart") in front of KartyClenu. It builds SQLKartyClenu over Cleni for the
''' year Letopocet and opens the card. Every option box is named after its index in
''' ParametrySQLCleni (CheckBox15, RadioButton20...), and the choices go back there, to
''' ParametrSkupina and to ParametrRazeni, so the filter opens next time as it was left. The ticked
''' boxes of one group are joined with OR and the groups with AND; a group of check boxes with none
''' ticked does not restrict. Items 15 (state Člen), 20 and 27 (stamp and brigades: vše) are the
''' defaults set in Hlavni_Load.
''' </summary>
Public Class FiltrClenuSmart

    ''' <summary>The check box or radio button that holds item Index of ParametrySQLCleni.</summary>
    Private Function Volba(Index As Integer) As Object
        Dim Nalezeno() As Control = Me.Controls.Find("CheckBox" & Index, True)
        If Nalezeno.Length = 0 Then Nalezeno = Me.Controls.Find("RadioButton" & Index, True)
        Return Nalezeno(0)
    End Function

    ''' <summary>
    ''' " AND (a OR b...)" of the conditions whose boxes are ticked, or "" when none is. Indexy and
    ''' Podminky go in pairs.
    ''' </summary>
    Private Function Skupina(Indexy() As Integer, Podminky() As String) As String
        Dim Vysledek As String = ""
        For i = 0 To Indexy.Length - 1
            If Volba(Indexy(i)).Checked Then
                If Vysledek <> "" Then Vysledek = Vysledek & " OR "
                Vysledek = Vysledek & Podminky(i)
            End If
        Next
        If Vysledek = "" Then Return ""
        Return " AND (" & Vysledek & ")"
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrClenuSmart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Filtr smart - karty členů " & Letopocet
        ' Every yearly criterion is taken for the working year.
        GroupBoxStav.Text = " Stav členství " & Letopocet & " "
        GroupBoxVek.Text = " Věková skupina " & Letopocet & " "
        GroupBoxOmezeni.Text = " Brigádní omezení " & Letopocet & " "
        GroupBoxZnamka.Text = " Členská známka " & Letopocet & " "
        GroupBoxBrigady.Text = " Brigádní povinnost " & Letopocet & " "
        CheckBox28.Text = "s nevráceným výkazem úlovků " & (Letopocet - 1)

        For i = 1 To 29
            Volba(i).Checked = (ParametrySQLCleni(i) = 1)
        Next

        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Dim daSkupiny As New OleDbDataAdapter("SELECT SkupinaClenu FROM CiselnikSkupinyClenu", spojeni)
        Dim dtSkupiny As New DataTable
        daSkupiny.Fill(dtSkupiny)
        For i = 0 To dtSkupiny.Rows.Count - 1
            ComboBoxSkupina.Items.Add(dtSkupiny.Rows(i).Item("SkupinaClenu"))
        Next
        ' An empty ParametrSkupina means every group, and an empty ParametrRazeni the first order.
        If ParametrSkupina = "" Then
            ComboBoxSkupina.Text = "vše"
        Else
            ComboBoxSkupina.Text = ParametrSkupina
        End If
        If ParametrRazeni = "" Then
            ComboBoxRazeni.SelectedIndex = 0
        Else
            ComboBoxRazeni.Text = ParametrRazeni
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For i = 1 To 29
            If Volba(i).Checked Then
                ParametrySQLCleni(i) = 1
            Else
                ParametrySQLCleni(i) = 0
            End If
        Next
        If ComboBoxSkupina.Text = "vše" Then
            ParametrSkupina = ""
        Else
            ParametrSkupina = ComboBoxSkupina.Text
        End If
        ParametrRazeni = ComboBoxRazeni.Text

        Dim L As String = Letopocet.ToString
        ' "ID > 0" gives a WHERE clause that each group below can extend with " AND ...".
        SQLKartyClenu = "SELECT * FROM Cleni WHERE ID > 0"

        'stav členství
        SQLKartyClenu = SQLKartyClenu & Skupina({15, 16, 17}, {"StavClenstvi" & L & " = 'Člen'", "StavClenstvi" & L & " = 'Čestné'",
            "(StavClenstvi" & L & " IS NULL OR (StavClenstvi" & L & " <> 'Člen' AND StavClenstvi" & L & " <> 'Čestné'))"})
        'věková skupina
        SQLKartyClenu = SQLKartyClenu & Skupina({1, 2, 3, 4}, {"VekovaSkupina" & L & " = 'Děti'", "VekovaSkupina" & L & " = 'Dorost'",
            "VekovaSkupina" & L & " = 'Dospělí'", "VekovaSkupina" & L & " = 'Důchodci'"})
        'brigádní omezení
        SQLKartyClenu = SQLKartyClenu & Skupina({5, 6, 7, 8, 9, 10, 11, 12, 13, 14}, {"BrigadniOmezeni" & L & " = 'Žádné'", "BrigadniOmezeni" & L & " = 'Invalida'",
            "BrigadniOmezeni" & L & " = 'ZTP'", "BrigadniOmezeni" & L & " = 'Důchodce'", "BrigadniOmezeni" & L & " = 'Sponzor'", "BrigadniOmezeni" & L & " = 'Funkcionář'",
            "BrigadniOmezeni" & L & " = 'Dítě'", "BrigadniOmezeni" & L & " = 'Žena'", "BrigadniOmezeni" & L & " = 'Dorost'", "BrigadniOmezeni" & L & " = 'Osvobozen'"})
        'členská známka (20 = vše); a stamp never set counts as unpaid
        SQLKartyClenu = SQLKartyClenu & Skupina({18, 19}, {"Znamka" & L & " = True", "(Znamka" & L & " = False OR Znamka" & L & " IS NULL)"})
        'brigádní povinnost (27 = vše), worked out as the card does in Vypocty
        If RadioButton25.Checked Or RadioButton26.Checked Then
            Dim Povinnost As String = VolbaNesplnenychPovinnosti.PovinnostBrigad(Letopocet)
            Dim Odpracovano As String = VolbaNesplnenychPovinnosti.OdpracovanoBrigad(Letopocet)
            SQLKartyClenu = SQLKartyClenu & Skupina({25, 26}, {"(" & Povinnost & " <= 0 OR " & Odpracovano & " >= " & Povinnost & ")",
                "(" & Povinnost & " > 0 AND (" & Odpracovano & " IS NULL OR " & Odpracovano & " < " & Povinnost & "))"})
        End If
        'další podmínky, each on its own
        SQLKartyClenu = SQLKartyClenu & Skupina({21}, {"Zena = True"})
        SQLKartyClenu = SQLKartyClenu & Skupina({22}, {"PlatceBrigad = True"})
        SQLKartyClenu = SQLKartyClenu & Skupina({23}, {"(GDPR = False OR GDPR IS NULL)"})
        SQLKartyClenu = SQLKartyClenu & Skupina({24}, {"(Upozorneni IS NOT NULL AND Upozorneni <> '')"})
        ' Catch reports are due for the permits of the year before, as the counter check in
        ' KartyClenu.KontrolaPovinnosti has it.
        SQLKartyClenu = SQLKartyClenu & Skupina({28}, {"Legitimace IN (SELECT IDClena FROM Povolenky WHERE Rok = " & (Letopocet - 1) & " AND Vraceno = False)"})
        SQLKartyClenu = SQLKartyClenu & Skupina({29}, {"Znacka = True"})
        'skupina členů
        If ParametrSkupina <> "" Then
            SQLKartyClenu = SQLKartyClenu & " AND Skupina" & L & " = '" & Replace(ParametrSkupina, "'", "''") & "'"
        End If

        ' The card reads its rows by binding position, so the order comes from the SQL and the card
        ' itself is never sorted. ORDER BY must come after every condition.
        SQLKartyClenu = SQLKartyClenu & RazeniKaret(ComboBoxRazeni.SelectedIndex)

        Me.Close()
        ZobrazKartyClenu()
    End Sub
End Class
