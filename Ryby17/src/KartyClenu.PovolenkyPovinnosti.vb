' Member-card form logic that reads the member currently selected in CleniBindingSource and hands
' that member to other forms through shared variables. Three button handlers put the member's ID
' in HledanyClenID and a display line in PrenosClena, then open a modal detail form. Button2 also
' builds the holder, address, birth-date and ticket fields that PovolenkyDetail gets through the
' PrenosPovolenka variables. KontrolaPovinnosti reports on labels of Obsluha whether the stamp
' fee, permit returns and brigade hours are met, and it puts HledanyClenID straight into its SQL,
' so that ID must be set before it is called.
Imports System.Data.OleDb

Partial Public Class KartyClenu
    Inherits Form

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' If the current row cannot be read, for example when CType gives Nothing because there is
        ' no current row, the handler shows the message and stops before any shared variable below
        ' is changed.
        Try
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace") & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulPred") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Jmeno") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulZa")
        Catch ez As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try

        ' Clearing first keeps the previously viewed member's holder name from leaking into this
        ' one.
        PrenosPovolenkaDrzitel = "" 'vymazani obsahu promenne

        ' Each optional part has its own Try with an empty Catch, so if reading one column fails,
        ' only that part is skipped and the string built so far is kept.
        Try
            If Len(CType(CleniBindingSource.Current, DataRowView).Item("TitulPred")) > 0 Then
                PrenosPovolenkaDrzitel = CType(CleniBindingSource.Current, DataRowView).Item("TitulPred") & " "
            End If
        Catch es As Exception
        End Try

        Try
            PrenosPovolenkaDrzitel = PrenosPovolenkaDrzitel & CType(CleniBindingSource.Current, DataRowView).Item("Jmeno") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Prijmeni") 'sestaveni nazvu drzitele
        Catch ex As Exception
        End Try

        Try
            If Len(CType(CleniBindingSource.Current, DataRowView).Item("TitulZa")) > 0 Then
                PrenosPovolenkaDrzitel = PrenosPovolenkaDrzitel & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulZa") 'pridani finalniho slozky tul.za
            End If
        Catch ez As Exception
        End Try
        ' Example: TitulPred empty, Jmeno "Jan", Prijmeni "Novák", TitulZa "Ph.D." gives "Jan
        ' Novák, Ph.D.". Trim removes only outer spaces, and Mid(…,1,40) keeps at most the first
        ' 40 characters, returning shorter strings whole.
        PrenosPovolenkaDrzitel = Mid(Trim(PrenosPovolenkaDrzitel), 1, 40) 'nastaveni max.delky

        'prenos legitimace prave prenasaneho clena do promenne
        PrenosPovolenkaLegitimace = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace")

        'zjisteni adresy a prideleni zaznamu do promenne
        PrenosPovolenkaAdresa = ""

        ' The address is built as "Ulice CP, Mesto, PSC". Empty parts are skipped, but the
        ' separator of each later part is still prepended.
        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("Ulice"))) > 0 Then
                PrenosPovolenkaAdresa = CType(CleniBindingSource.Current, DataRowView).Item("Ulice")
            End If
        Catch es As Exception
        End Try

        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("CP"))) > 0 Then
                PrenosPovolenkaAdresa = PrenosPovolenkaAdresa & " " & CType(CleniBindingSource.Current, DataRowView).Item("CP")
            End If
        Catch ew As Exception
        End Try

        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("Mesto"))) > 0 Then
                PrenosPovolenkaAdresa = PrenosPovolenkaAdresa & ", " & CType(CleniBindingSource.Current, DataRowView).Item("Mesto")
            End If
        Catch en As Exception
        End Try

        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("PSC"))) > 0 Then
                PrenosPovolenkaAdresa = PrenosPovolenkaAdresa & ", " & CType(CleniBindingSource.Current, DataRowView).Item("PSC")
            End If
        Catch ed As Exception
        End Try

        ' Example: "Hlavní", "12", "Praha", "11000" gives "Hlavní 12, Praha, 11000", then the
        ' result is capped at 60 characters.
        PrenosPovolenkaAdresa = Mid(Trim(PrenosPovolenkaAdresa), 1, 60)

        'prenos datum narozeni prave prenasaneho clena do promenne
        PrenosPovolenkaDatumNarozeni = CType(CleniBindingSource.Current, DataRowView).Item("DatumNarozeni")

        'prenos cisla listku clena do promenne
        PrenosPovolenkaListekCislo = ""

        ' The ticket number, issuer and validity each stay "" when the column is blank or cannot
        ' be read, so the detail form always gets a string.
        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("ListekCislo"))) > 0 Then
                PrenosPovolenkaListekCislo = CType(CleniBindingSource.Current, DataRowView).Item("ListekCislo")
            End If
        Catch em As Exception
        End Try

        'prenos, kdo vydal listek clena do promenne
        PrenosPovolenkaListekVydal = ""

        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("ListekVydal"))) > 0 Then
                PrenosPovolenkaListekVydal = CType(CleniBindingSource.Current, DataRowView).Item("ListekVydal")
            End If
        Catch ep As Exception
        End Try

        'prenos platnosti listku clena do promenne
        PrenosPovolenkaListekPlatnost = ""

        Try
            If Len(Trim(CType(CleniBindingSource.Current, DataRowView).Item("ListekPlatnost"))) > 0 Then
                PrenosPovolenkaListekPlatnost = CType(CleniBindingSource.Current, DataRowView).Item("ListekPlatnost")
            End If
        Catch et As Exception
        End Try


        'vystup na vyber prozkku formulare
        PovolenkyDetail.ShowDialog()

    End Sub 'rychle vypisovani povolenky

    ''' <summary>
    ''' TestCiselnikuPlateb sets TestCiselniku. A value of "N" cancels the payment detail before the
    ''' member row is touched.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call TestCiselnikuPlateb()
        If TestCiselniku = "N" Then Exit Sub

        Try
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace") & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulPred") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Jmeno") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulZa")
        Catch es As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try

        ' The form opens modally only after HledanyClenID and PrenosClena hold this member's
        ' values.
        PlatbyDetail.ShowDialog() 'vystup na vyber prozkku formulare
    End Sub 'prejde na detail plateb

    ''' <summary>
    ''' Same guard as the other buttons, but before opening the catch detail form.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Try
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView).Item("Legitimace") & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulPred") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Jmeno") & " " & CType(CleniBindingSource.Current, DataRowView).Item("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView).Item("TitulZa")
        Catch es As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        UlovkyDetail.ShowDialog()
    End Sub
    ''' <summary>
    ''' Writes three obligation results to labels on Obsluha. Stamp payment is checked for the
    ''' previous and current year, unreturned permits and brigade hours only for the previous year
    ''' (Letopocet - 1).
    ''' </summary>
    Sub KontrolaPovinnosti()
        'vyvolani promennych pro pripojeni databaze
        Dim myConnection As New OleDbConnection()
        Dim myProvider As String
        Dim mySource As String
        ' The Jet provider connection to the file at AdresaDatabaze serves the Nastaveni and
        ' Brigady queries. Fill opens and closes a closed connection itself, so it is never opened
        ' here.
        myProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        mySource = "Data Source = " & AdresaDatabaze
        myConnection.ConnectionString = myProvider & mySource

        'test zaplaceni Znamky
        If CType(CleniBindingSource.Current, DataRowView).Item("Znamka" + (Letopocet - 1).ToString) = False Then Obsluha.LabelZnamka.Text = "Členská známka " & (Letopocet - 1).ToString
        ' The previous year is read from the saved row column, e.g. Znamka2019 when Letopocet is
        ' 2020. The current year is read from the form's Znamka2020CheckBox, found by name, so an
        ' unsaved tick counts. The label is only appended to, so it must be empty on entry.
        If Not CType(Controls.Find("Znamka" & Letopocet.ToString & "CheckBox", True).SingleOrDefault(), CheckBox).Checked Then
            If Obsluha.LabelZnamka.Text <> "" Then Obsluha.LabelZnamka.Text = Obsluha.LabelZnamka.Text & vbCrLf
            Obsluha.LabelZnamka.Text = Obsluha.LabelZnamka.Text & "Členská známka " & Letopocet.ToString
        End If
        ' An empty label means both years passed. It becomes the OK text, and only that exact text
        ' turns green; anything else turns red.
        If Obsluha.LabelZnamka.Text = "" Then Obsluha.LabelZnamka.Text = "Členská známka - OK"
        If Obsluha.LabelZnamka.Text = "Členská známka - OK" Then
            Obsluha.LabelZnamka.ForeColor = Color.Green
        Else
            Obsluha.LabelZnamka.ForeColor = Color.Red
        End If

        'test navratu povolenek
        Dim NevracenePovolenky = New OleDbDataAdapter("SELECT Kupon FROM Povolenky WHERE Rok = " & Letopocet - 1 & " AND IDClena = " & HledanyClenID & " AND Vraceno = 0", CleniTableAdapter.Connection) 'vyber zaznamu z tabulky Povolenku
        Dim NevraceneKupony As New DataTable 'priprava prazdneho Data Table
        NevracenePovolenky.Fill(NevraceneKupony) 'naplneni pole
        If NevraceneKupony.Rows.Count = 0 Then
            Obsluha.LabelPovolenky.ForeColor = Color.Black
            Obsluha.LabelPovolenky.Text = "Nevrácené výkazy - 0"
        Else
            Obsluha.LabelPovolenky.ForeColor = Color.Red
            Obsluha.LabelPovolenky.Text = "Nevrácené výkazy : "
            ' Example: coupons 15 and 22 give "Nevrácené výkazy : 15, 22, ". Every coupon gets a
            ' trailing ", ".
            For c = 0 To NevraceneKupony.Rows.Count - 1
                Obsluha.LabelPovolenky.Text = Obsluha.LabelPovolenky.Text & NevraceneKupony.Rows(c).Item("Kupon").ToString & ", "
            Next
        End If

        'test splneni brigadni povinnosti
        Dim Dotaz3 = New OleDbDataAdapter("SELECT * FROM Nastaveni", myConnection)
        ' Only the first row of Nastaveni is read. It holds the required hours per category in
        ' columns named category plus year.
        Dim dtNastaveni = New DataTable
        Dotaz3.Fill(dtNastaveni)
        ' A category that no Case matches leaves the requirement at 0, so the result becomes
        ' "Brigády splněny".
        BrigadniPovinnost = 0
        Dim brigomezeni As String
        ' For 2019 the category comes from the saved 2018 column. For other years it comes from
        ' the current year's ComboBox text. The requirement column always uses the previous year,
        ' e.g. Letopocet 2021 with "Důchodce" reads Duchodce2020.
        If Letopocet = 2019 Then
            brigomezeni = CType(CleniBindingSource.Current, DataRowView).Item("BrigadniOmezeni" + (Letopocet - 1).ToString)
        Else
            brigomezeni = Controls.Find("BrigadniOmezeni" & Letopocet.ToString & "ComboBox", True).SingleOrDefault().Text
        End If
        Select Case brigomezeni
            Case "Žádné"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Zadne" + (Letopocet - 1).ToString)
            Case "Invalida"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Invalida" + (Letopocet - 1).ToString)
            Case "ZTP"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("ZTP" + (Letopocet - 1).ToString)
            Case "Důchodce"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Duchodce" + (Letopocet - 1).ToString)
            Case "Sponzor"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Sponzor" + (Letopocet - 1).ToString)
            Case "Funkcionář"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Funkcionar" + (Letopocet - 1).ToString)
            Case "Dítě"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Dite" + (Letopocet - 1).ToString)
            Case "Žena"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Zena" + (Letopocet - 1).ToString)
            Case "Dorost"
                BrigadniPovinnost = dtNastaveni.Rows(0).Item("Dorost" + (Letopocet - 1).ToString)
        End Select

        ' All brigade rows of the member for the previous year are loaded, and their Hodiny values
        ' are added into a Single.
        Dim Dotaz4 = New OleDbDataAdapter("SELECT Hodiny FROM Brigady WHERE Rok = " & Letopocet - 1 & " AND IDClena = " & HledanyClenID, myConnection)
        Dim dtBrigady = New DataTable
        Dotaz4.Fill(dtBrigady)
        Dim SoucetHodiny As Single = 0
        For c = 0 To dtBrigady.Rows.Count - 1
            SoucetHodiny = SoucetHodiny + dtBrigady.Rows(c).Item("Hodiny")
        Next
        ' Example: requirement 10 and hours 4 + 2.5 = 6.5 give the red text "Chybí hodin brigád -
        ' 3.5". When the sum is equal or larger, the text is black.
        If BrigadniPovinnost > SoucetHodiny Then
            Obsluha.LabelBrigady.ForeColor = Color.Red
            Obsluha.LabelBrigady.Text = "Chybí hodin brigád - " & (BrigadniPovinnost - SoucetHodiny)
        Else
            Obsluha.LabelBrigady.ForeColor = Color.Black
            Obsluha.LabelBrigady.Text = "Brigády splněny"
        End If

    End Sub
End Class
