' Lets the user choose filters for the Brigady records of one year and turns the choices into an
' SQL query for a report. Load fills the drop-downs from lookup tables in an Access database
' through OLE DB. Button1 writes the shared variables RokTisku, SQLTiskBrigad and
' PopisFiltruBrigad, closes the form and shows TiskoveSestavy, which reads those variables.
' Button2 closes without touching them, so any earlier query stays in place.
Imports System.Data.OleDb
Public Class FiltrBrigad

    ''' <summary>
    ''' Every filter combo starts at "vše", the value Button1 treats as no restriction. The year
    ''' combo is preset from Letopocet.
    ''' </summary>
    Private Sub FiltrBrigad_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Filtr brigád za rok " & Letopocet

        ComboBoxForma.Text = "vše"
        ComboBoxMisto.Text = "vše"
        ComboBoxPrace.Text = "vše"
        ComboBoxKontroloval.Text = "vše"
        ComboBoxSkupinaClenu.Text = "vše"
        ComboBoxVekovaSkupina.Text = "vše"
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)


        ' The connection is never opened here, because DataAdapter.Fill opens a closed connection
        ' itself and closes it again afterwards.
        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze

        Dim SQLDotaz As String
        Dim DataAdapter As OleDbDataAdapter
        Dim Tabulka As DataTable
        Dim IndexRadku As Int64

        ' Each lookup follows the same pattern: a new adapter and a fresh DataTable, so rows from
        ' the previous query do not carry over. Values are appended after any items the combo
        ' already has, and an empty table adds nothing.
        SQLDotaz = "SELECT MistoPrace FROM CiselnikMistoPrace"
        DataAdapter = New OleDbDataAdapter(SQLDotaz, Spojeni)
        Tabulka = New DataTable
        DataAdapter.Fill(Tabulka)
        For IndexRadku = 0 To Tabulka.Rows.Count - 1
            ComboBoxMisto.Items.Add(Tabulka.Rows(IndexRadku)("MistoPrace"))
        Next

        SQLDotaz = "SELECT Kontroloval FROM CiselnikKontroloval"
        DataAdapter = New OleDbDataAdapter(SQLDotaz, Spojeni)
        Tabulka = New DataTable
        DataAdapter.Fill(Tabulka)
        For IndexRadku = 0 To Tabulka.Rows.Count - 1
            ComboBoxKontroloval.Items.Add(Tabulka.Rows(IndexRadku)("Kontroloval"))
        Next

        SQLDotaz = "SELECT Prace FROM CiselnikPrace"
        DataAdapter = New OleDbDataAdapter(SQLDotaz, Spojeni)
        Tabulka = New DataTable
        DataAdapter.Fill(Tabulka)
        For IndexRadku = 0 To Tabulka.Rows.Count - 1
            ComboBoxPrace.Items.Add(Tabulka.Rows(IndexRadku)("Prace"))
        Next

        SQLDotaz = "SELECT SkupinaClenu FROM CiselnikSkupinyClenu"
        DataAdapter = New OleDbDataAdapter(SQLDotaz, Spojeni)
        Tabulka = New DataTable
        DataAdapter.Fill(Tabulka)
        For IndexRadku = 0 To Tabulka.Rows.Count - 1
            ComboBoxSkupinaClenu.Items.Add(Tabulka.Rows(IndexRadku)("SkupinaClenu"))
        Next


    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' RokTisku is taken from the year combo and used in the WHERE clause and the StavClenstvi
    ''' column name.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'vybuduje SQL dotaz pro uplyv filtru na brigady

        RokTisku = ComboBoxDataZaRok.Text

        ' Several columns exist once per year, so their names are built by appending the year, for
        ' example BrigadniOmezeni followed by Letopocet. The hours of each row go to BrigadyPrace
        ' when FormaPlneni is 'práce' and to BrigadyPlatba when it is 'platba'. The other column
        ' gets 0, and BrigadyPlan is always 0.
        SQLTiskBrigad = "SELECT " _
        & " Legitimace, " _
        & "SWITCH((TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ' ' + Jmeno + ' - ' + STR(Legitimace), " _
            & "(TitulZa IS NULL OR TitulZa = '') AND (TitulPred IS NOT NULL OR TitulPred <> ''), Prijmeni + ' ' + Jmeno + ', ' + TitulPred + ' - ' + STR(Legitimace), " _
            & "(TitulZa IS NOT NULL OR TitulZa <> '') AND (TitulPred IS NULL OR TitulPred = ''), Prijmeni + ' ' + Jmeno + ', ' + TitulZa + ' - ' + STR(Legitimace), " _
            & "(TitulZa IS NOT NULL OR TitulZa <> '') AND (TitulPred IS NOT NULL OR TitulPred <> ''), " _
                & "Prijmeni + ' ' + Jmeno + ', ' + TitulPred + ', ' + TitulZa + ' - ' + STR(Legitimace)) AS Jmeno, " _
        & "DatumNarozeni, " _
        & "BrigadniOmezeni" & Letopocet & " AS BrigadniOmezeni, " _
        & "0 AS BrigadyPlan, " _
        & "SWITCH(Brigady.FormaPlneni = 'práce', Hodiny, Brigady.FormaPlneni <> 'práce', 0) AS BrigadyPrace, " _
        & "SWITCH(Brigady.FormaPlneni = 'platba', Hodiny, Brigady.FormaPlneni <> 'platba', 0) AS BrigadyPlatba " _
        & "FROM Cleni LEFT JOIN Brigady ON Cleni.Legitimace = Brigady.IDClena " _
        & "WHERE Cleni.StavClenstvi" & RokTisku & " = 'Člen' AND Brigady.Rok = " & RokTisku

        ' The description is rebuilt from scratch on each click so that filters from an earlier
        ' run do not remain.
        PopisFiltruBrigad = ""

        If Not (ComboBoxForma.Text = "vše") Then
            ' Single quotes are doubled so the value stays inside the SQL literal: a'b becomes
            ' 'a''b'.
            SQLTiskBrigad = SQLTiskBrigad & " AND Brigady.FormaPlneni = '" & ComboBoxForma.Text.Replace("'", "''") & "'"
            PopisFiltruBrigad = PopisFiltruBrigad & " forma plnění: " & ComboBoxForma.Text & ", "
        End If

        If Not (ComboBoxMisto.Text = "vše") Then
            SQLTiskBrigad = SQLTiskBrigad & " AND Brigady.Misto = '" & ComboBoxMisto.Text.Replace("'", "''") & "'"
            PopisFiltruBrigad = PopisFiltruBrigad & " místo práce: " & ComboBoxMisto.Text & ", "
        End If

        If Not (ComboBoxPrace.Text = "vše") Then
            SQLTiskBrigad = SQLTiskBrigad & " AND Brigady.Prace = '" & ComboBoxPrace.Text.Replace("'", "''") & "'"
            PopisFiltruBrigad = PopisFiltruBrigad & " práce: " & ComboBoxPrace.Text & ", "
        End If

        If Not (ComboBoxKontroloval.Text = "vše") Then
            SQLTiskBrigad = SQLTiskBrigad & " AND Brigady.Kontroloval = '" & ComboBoxKontroloval.Text.Replace("'", "''") & "'"
            PopisFiltruBrigad = PopisFiltruBrigad & " kontroloval: " & ComboBoxKontroloval.Text & ", "
        End If

        If Not (ComboBoxSkupinaClenu.Text = "vše") Then
            ' The column suffix here comes from Letopocet, while the year condition in the base
            ' query uses RokTisku.
            SQLTiskBrigad = SQLTiskBrigad & " AND Cleni.Skupina" & Letopocet & " = '" & ComboBoxSkupinaClenu.Text.Replace("'", "''") & "'"
            PopisFiltruBrigad = PopisFiltruBrigad & " skupina: " & ComboBoxSkupinaClenu.Text & ", "
        End If

        If Not (ComboBoxVekovaSkupina.Text = "vše") Then
            SQLTiskBrigad = SQLTiskBrigad & " AND Cleni.VekovaSkupina" & Letopocet & " = '" & ComboBoxVekovaSkupina.Text.Replace("'", "''") & "'"
            PopisFiltruBrigad = PopisFiltruBrigad & " věková skupina: " & ComboBoxVekovaSkupina.Text & ", "
        End If

        ' Each chosen filter leaves a trailing ", ". When no filter is chosen, the text is set to
        ' "vše" so the report does not show a blank.
        If PopisFiltruBrigad = "" Then PopisFiltruBrigad = "vše"

        ' The form closes before TiskoveSestavy opens, and the shared variables are already set by
        ' then.
        Me.Close()
        TiskoveSestavy.Show()

    End Sub
End Class
