' Handles the member-card form's record actions: deleting a card after two confirmations, jumping
' to a card by surname or card number, opening modal detail dialogs for the current member, and
' keeping the summary labels up to date. Deletion removes the row from CleniBindingSource, may
' offer AnonymizacePMU, and then calls ZavriTo. The four detail buttons share one pattern: they
' copy the current row's Legitimace and a display string into HledanyClenID and PrenosClena, then
' open a dialog. Vypocty recomputes the hour balance, payment totals and catch totals from three
' grids whenever the card position or the tab changes. For the obligation it uses the per-category
' values that NactiPovinnosti loads into the Brigady fields.
Imports System.Data.OleDb
Partial Public Class KartyClenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two confirmations guard the removal: the first goes on for any answer but No, and the second
    ''' cancels on Yes, so only Yes followed by No deletes. ZavriTo is reached only after the row
    ''' has been removed.
    ''' </summary>
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click

        'tohle je pro případ, že jsem přes navigátor omylem vyvolal odstraňování záznamu
        If MsgBox("Chystáte se odstranit kartu (záznam) člena! Jednou pro vždy." & vbCr & vbCr &
               "Zvažte, z důvodu pozdějšího přístupu k datům člena, pouze změnu stavu členství u tohoto člena např. na Ukončil." &
               vbCr & vbCr &
               "Chcete přesto kartu tohoto člena odstranit z databáze členů?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then

            If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr &
                      "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub
            Try
                ' The card number is read before RemoveCurrent, because it must belong to the
                ' removed card and not to the one that becomes current afterwards. Label text that
                ' cannot be converted, such as an empty one, lands in the Catch.
                HledanyClenID = CisloLegitimaceLabel.Text 'zjisti ID tohoto člena a uložit jej jako HledanyClenID
            Catch ex As Exception
                HledanyClenID = -195 'pokud ID člana nelze zjistit, je nastavena na -195 jako nemožný stav
            End Try

            CleniBindingSource.RemoveCurrent() 'vlastní, samotné fyzické, vyjmutí záznamu, nutno ještě vykonat Uložit

            MsgBox("Karta člena bude definitivně odstraněna až po uložení karet členů. " &
                   "Pokud kartu člena mažete z důvodu naplnění práva člena na vymazání (zapomenutí) jeho odsobních údajů, pak nezapomeňte odstranit jeho katru ze všech záloh databáze!")

            ' The anonymization question is skipped when reading the ID failed and it holds the
            ' -195 marker.
            If HledanyClenID <> -195 Then
                If MsgBox("Anonymizovat držitele povolenk a mimořádných úlovků tohoto člena?", MsgBoxStyle.YesNo) = vbYes Then AnonymizacePMU()
            End If
            ZavriTo()

        End If

    End Sub

    Private Sub ComboBoxHledejPrijmeni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHledejPrijmeni.SelectedIndexChanged

        'Posune dle příjmení na požadovaný záznam/kartu člena
        Dim nalezenyzaznam As Long
        ' Find returns the list index of the first row whose Prijmeni equals the text, or -1. If
        ' two members share a surname, only the first one in the current list order can be reached
        ' this way.
        nalezenyzaznam = CleniBindingSource.Find("Prijmeni", ComboBoxHledejPrijmeni.Text)
        If nalezenyzaznam > -1 Then 'pokud naleze příjmení, pak nastaví ukazatel na příslušný záznam člena
            CleniBindingSource.Position = nalezenyzaznam
        Else
            MsgBox("Hledané příjmení nebylo nalezeno!")
        End If
        ComboBoxHledejPrijmeni.Text = "" 'vymaže text ve vyhledávacím poli příjmení

    End Sub

    Private Sub ComboBoxHledejCisloLegitimace_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHledejCisloLegitimace.SelectedIndexChanged

        'Posune dle čísla legitimace na požadovaný záznam/kartu člena
        Dim nalezenyzaznam As Long
        ' This is the same lookup against the Legitimace column. A miss leaves the position where
        ' it was and only shows the message.
        nalezenyzaznam = CleniBindingSource.Find("Legitimace", ComboBoxHledejCisloLegitimace.Text)
        If nalezenyzaznam > -1 Then 'pokud naleze číslo legitimace, pak nastaví ukazatel na příslušný záznam člena
            CleniBindingSource.Position = nalezenyzaznam
        Else
            MsgBox("Hledané číslo legitimace nebylo nalezeno!")
        End If
        ComboBoxHledejCisloLegitimace.Text = "" 'vymaže text ve vyhledávacím poli čísla legitimace

    End Sub

    Private Sub FiltrSmartToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FiltrSmartToolStripMenuItem1.Click

        ' Close disposes this modeless form unless a closing handler cancels it. In that case
        ' IsDisposed stays False and the filter window is not opened, so the two forms are not
        ' both shown from here.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrClenuSmart.Show()

    End Sub

    ''' <summary>
    ''' Opens PoznamkyDetail modally for the current member. First it puts the card's Legitimace
    ''' into HledanyClenID and a string of the form "Legitimace, TitulPred Jmeno Prijmeni, TitulZa"
    ''' into PrenosClena; for example, card 57 with only a pre-title gives "57, Ing. Jmeno Prijmeni,
    ''' " with the trailing comma and space.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Try
            ' The current row is read through the binding source view, so removed cards, sorting
            ' and filtering do not shift it. A card that is not saved yet, or a position
            ' of -1, ends in the Catch and the dialog is not opened.
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView)("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView)("Legitimace") & ", " &
                CType(CleniBindingSource.Current, DataRowView)("TitulPred") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Jmeno") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView)("TitulZa")
        Catch ex As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        ' ShowDialog blocks until the dialog closes, and this handler does not call Vypocty
        ' afterwards.
        PoznamkyDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Follows the same steps as Button7_Click but opens VyznamenaniDetail. A current row that
    ''' cannot be read turns into a message, and the dialog is not opened.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Try
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView)("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView)("Legitimace") & ", " &
                CType(CleniBindingSource.Current, DataRowView)("TitulPred") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Jmeno") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView)("TitulZa")
        Catch ex As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        VyznamenaniDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Follows the same steps as Button7_Click but opens KarnaOpatreniDetail.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView)("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView)("Legitimace") & ", " &
                CType(CleniBindingSource.Current, DataRowView)("TitulPred") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Jmeno") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView)("TitulZa")
        Catch ex As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        KarnaOpatreniDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Follows the same steps as Button7_Click but opens BrigadyDetail.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            HledanyClenID = CType(CleniBindingSource.Current, DataRowView)("Legitimace")
            PrenosClena = CType(CleniBindingSource.Current, DataRowView)("Legitimace") & ", " &
                CType(CleniBindingSource.Current, DataRowView)("TitulPred") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Jmeno") & " " &
                CType(CleniBindingSource.Current, DataRowView)("Prijmeni") & ", " & CType(CleniBindingSource.Current, DataRowView)("TitulZa")
        Catch ex As Exception
            MsgBox("Nelze zobrazit detail člena, protože nemá dokončené založení (uložení) karty člena!")
            Exit Sub
        End Try
        BrigadyDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the hour obligation for each membership category from the settings row of Nastaveni
    ''' into the Brigady fields. Vypocty later formats these values into LabelPovinnost, so they
    ''' must be loaded before it runs.
    ''' </summary>
    Private Sub NactiPovinnosti()

        Dim spojeni As New OleDbConnection
        Dim option1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" 'verze pro starý .mdb Access
        Dim option2 As String = "Data Source = " & AdresaDatabaze
        spojeni.ConnectionString = option1 & option2
        ' Letopocet is appended to each of the ten column names, so a different Letopocet value
        ' selects a different set of columns. The order of the columns here must match Item(0) to
        ' Item(9) below.
        Dim SqlNastaveniKartyClenu = "SELECT Zadne" & Letopocet & ", Invalida" & Letopocet & ", ZTP" & Letopocet & ", Duchodce" & Letopocet &
            ", Sponzor" & Letopocet & ", Funkcionar" & Letopocet & ", Dite" & Letopocet & ", Zena" & Letopocet & ", Dorost" & Letopocet &
            ", Osvobozen" & Letopocet & " FROM Nastaveni"
        Dim promNacteniBrigadyKartyClenu As OleDbDataAdapter = New OleDbDataAdapter(SqlNastaveniKartyClenu, spojeni)
        Dim dtbNastaveniKartyClenu As DataTable = New DataTable
        ' Fill opens and closes the connection by itself, because the connection is passed to it
        ' closed.
        promNacteniBrigadyKartyClenu.Fill(dtbNastaveniKartyClenu)

        ' Only the first row is read, and an empty Nastaveni table makes Rows(0) throw.
        BrigadyZadne = dtbNastaveniKartyClenu.Rows(0).Item(0)
        BrigadyInvalida = dtbNastaveniKartyClenu.Rows(0).Item(1)
        BrigadyZTP = dtbNastaveniKartyClenu.Rows(0).Item(2)
        BrigadyDuchodce = dtbNastaveniKartyClenu.Rows(0).Item(3)
        BrigadySponzor = dtbNastaveniKartyClenu.Rows(0).Item(4)
        BrigadyFunkcionar = dtbNastaveniKartyClenu.Rows(0).Item(5)
        BrigadyDite = dtbNastaveniKartyClenu.Rows(0).Item(6)
        BrigadyZena = dtbNastaveniKartyClenu.Rows(0).Item(7)
        BrigadyDorost = dtbNastaveniKartyClenu.Rows(0).Item(8)
        BrigadyOsvobozen = dtbNastaveniKartyClenu.Rows(0).Item(9)

    End Sub

    ''' <summary>
    ''' Runs only when the card shows a number. It sums the hours, payments and catch grids, and
    ''' compares the hours with the obligation chosen by the current card's BrigadniOmezeni column
    ''' for Letopocet.
    ''' </summary>
    Private Sub Vypocty()

        If CisloLegitimaceLabel.Text <> "" Then 'podmínka provedení
            Dim dbHodin As Single
            Dim vypHodin As Single
            For i = 0 To BrigadyDataGridView.Rows.Count - 1
                ' CSng turns a cell holding Nothing into 0, so an empty cell adds nothing to the
                ' total.
                dbHodin += CSng(BrigadyDataGridView.Rows(i).Cells(0).Value)
            Next
            LabelCelkemHodin.Text = Format(dbHodin, "0.00")
            Dim AktualniPovinnost = CType(CleniBindingSource.Current, DataRowView)("BrigadniOmezeni" & Letopocet)
            ' The category text must equal one of these ten strings exactly, accents included. Any
            ' other value leaves LabelPovinnost unchanged from the previous card.
            If AktualniPovinnost = "Žádné" Then
                LabelPovinnost.Text = Format(BrigadyZadne, "0.00")
            ElseIf AktualniPovinnost = "Invalida" Then
                LabelPovinnost.Text = Format(BrigadyInvalida, "0.00")
            ElseIf AktualniPovinnost = "ZTP" Then
                LabelPovinnost.Text = Format(BrigadyZTP, "0.00")
            ElseIf AktualniPovinnost = "Důchodce" Then
                LabelPovinnost.Text = Format(BrigadyDuchodce, "0.00")
            ElseIf AktualniPovinnost = "Sponzor" Then
                LabelPovinnost.Text = Format(BrigadySponzor, "0.00")
            ElseIf AktualniPovinnost = "Funkcionář" Then
                LabelPovinnost.Text = Format(BrigadyFunkcionar, "0.00")
            ElseIf AktualniPovinnost = "Dítě" Then
                LabelPovinnost.Text = Format(BrigadyDite, "0.00")
            ElseIf AktualniPovinnost = "Žena" Then
                LabelPovinnost.Text = Format(BrigadyZena, "0.00")
            ElseIf AktualniPovinnost = "Dorost" Then
                LabelPovinnost.Text = Format(BrigadyDorost, "0.00")
            ElseIf AktualniPovinnost = "Osvobozen" Then
                LabelPovinnost.Text = Format(BrigadyOsvobozen, "0.00")
            End If
            ' The balance is taken from the label texts, so both sides are already rounded to two
            ' places. For example, 12.5 hours worked against an obligation of 10 gives 2.50 and a
            ' green label, while 8 hours gives -2.00 and salmon. A balance of exactly zero counts
            ' as met.
            vypHodin = CSng(LabelCelkemHodin.Text) - CSng(LabelPovinnost.Text)
            LabelStav.Text = Format(vypHodin, "0.00")
            If vypHodin >= 0 Then 've školním roce odpracováno vice než povinných hodin, stav obsahuje případné přesčasy
                LabelStav.BackColor = System.Drawing.Color.GreenYellow
            Else
                LabelStav.BackColor = System.Drawing.Color.Salmon
            End If

            Dim dbPrijem As Single
            Dim dbVydej As Single
            For i = 0 To PlatbyDataGridView.Rows.Count - 1
                ' Column 2 and column 3 are totalled separately into LabelPrijem and LabelVydej
                ' and are never netted against each other.
                dbPrijem += CSng(PlatbyDataGridView.Rows(i).Cells(2).Value)
                dbVydej += CSng(PlatbyDataGridView.Rows(i).Cells(3).Value)
            Next
            LabelPrijem.Text = Format(dbPrijem, "0.00")
            LabelVydej.Text = Format(dbVydej, "0.00")

            Dim dbUlovkyPocetKusu As Long
            Dim dbUlovkyPocetKg As Single
            Dim dbUlovkyPocetDochazek As Single
            For i = 0 To UlovkyDataGridView.Rows.Count - 1
                dbUlovkyPocetKg += CSng(UlovkyDataGridView.Rows(i).Cells(5).Value)
                ' Pieces are added as Single and stored back into a Long, so each step rounds to a
                ' whole number; cells of 2 and 3 give 5 pieces. The weight total keeps one decimal
                ' in its label, and attendance is shown unformatted.
                dbUlovkyPocetKusu += CSng(UlovkyDataGridView.Rows(i).Cells(4).Value)
                dbUlovkyPocetDochazek += CSng(UlovkyDataGridView.Rows(i).Cells(3).Value)
            Next
            LabelCelkemKS.Text = dbUlovkyPocetKusu
            LabelCelkemKG.Text = Format(dbUlovkyPocetKg, "0.0")
            LabelCelkemDochazky.Text = dbUlovkyPocetDochazek

        End If

    End Sub

    Private Sub CleniBindingSource_PositionChanged(sender As Object, e As EventArgs) Handles CleniBindingSource.PositionChanged

        Vypocty() 'pokaždé, když dojde k posunu v kartotéce členů na jiný záznam, provede se přepočet sumárních hodnot, pokud již člen má nějäké informace o um kartě

    End Sub

    ''' <summary>
    ''' Mono gives the grid of a tab page not shown yet no cell values, so the totals are worked out
    ''' again once a tab is shown.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Vypocty()
    End Sub

End Class
