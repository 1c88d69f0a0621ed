Public Class PovolenkyVydane

    'Deklarace proměnné -- Tato proměnná bude sloužit k doávní záznamů zpět do databáze pokud uživatel neklikne na [No]
    'v případě pokud bude uživatel on-line se ve vámi prováděnými daty editoval a stejná data dál odesílá na server ---
    Private TempMistoPraceDataTable As New PovolenkyDataSet.PovolenkyDataTable
    Private UlozeniSelhalo As Boolean = False

    Private Sub UpdateDatabase()
        ' Writing the focused control (Mono's Validate does nothing) and EndEdit push the edit
        ' still open in it into the row; without them the last typed value would not be sent by
        ' Update.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.PovolenkyBindingSource.EndEdit()
        Try
            Me.PovolenkyTableAdapter.Update(Me.PovolenkyDataSet.Povolenky)
            Me.LabelUlozeno.Visible = True
            ' Refresh paints the label before Sleep blocks the UI thread for one second; otherwise
            ' it would never be seen.
            Me.LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            Me.LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            MsgBox("Od načtení dat, která chcete uložit, provedl jiný uživatel jejich změnu. Vaše data nelze nyní uložit - vaše změny budou ignorovány!")
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCr & ex.Message)
        End Try
    End Sub

    'Načtení hodnot z řádků s nejnovější verzí
    Private Function CreateMessage(ByVal cr As PovolenkyDataSet.PovolenkyRow) As String
        CreateMessage = "Aktuální stav databáze: " &
                GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) &
                vbCrLf & "Původní stav databáze: " &
                GetRowData(cr, DataRowVersion.Original) &
                vbCrLf & "Požadovaná změna: " &
                GetRowData(cr, DataRowVersion.Current) &
                vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    ' Vložení dat databázového řádku do pracovní proměnné
    Private Function GetCurrentRowInDB(ByVal RowWithError As PovolenkyDataSet.PovolenkyRow) As PovolenkyDataSet.PovolenkyRow
        ' ClearBeforeFill is True, so the temporary table holds only this latest read. FindByID
        ' returns Nothing if the row no longer exists in the database.
        Me.PovolenkyTableAdapter.Fill(Me.TempMistoPraceDataTable)
        Return Me.TempMistoPraceDataTable.FindByID(RowWithError.ID)
    End Function

    'Vlož data do řetězce přes všechny řádky ve výsledku
    Private Function GetRowData(ByVal custRow As PovolenkyDataSet.PovolenkyRow, ByVal RowVersion As DataRowVersion) As String
        Dim StringData As String = ""
        ' The row must have the requested version; an Added row has no Original. Each value is
        ' followed by a space, including the last.
        For BunkaRadku As Integer = 0 To (custRow.ItemArray.Length - 1)
            StringData += custRow(BunkaRadku, RowVersion).ToString & " "
        Next BunkaRadku
        Return StringData
    End Function

    'Zpracuje výsledky msg dialogu
    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                'aktualizuje databázi obsahem buňek dočasné tabulky 
                Me.PovolenkyDataSet.Povolenky.Merge(Me.TempMistoPraceDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                'Vytvoří datovou sadu obsahem přenesených řádků včetně DB řádků 
                Me.PovolenkyDataSet.Povolenky.Merge(Me.TempMistoPraceDataTable)
                MsgBox("Uložení dta bylo zrušeno!", MsgBoxStyle.OkOnly)
        End Select
    End Sub

    'Uloží data při ukončení hl. okna programu
    Private Sub ZavriTo()
        Me.Validate()
        Me.PovolenkyBindingSource.EndEdit()
        ' zkontroluj zda jsou ve výstupním datovém setu nějaké nové změny v datech
        If Me.PovolenkyDataSet.HasChanges() Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    'Klik na záložku "Uložení povolenky"
    Private Sub PovolenkyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles PovolenkyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    'Načtení dat do formuláře
    Private Sub PovolenkyVydane_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Nastavení parametrů přístupu k databázi
        Dim OLEDBSpojeniDatabaze As New System.Data.OleDb.OleDbConnection
        Dim OLEDBPoskytovatelDatabaze As String
        Dim DataDatabaze As String
        OLEDBPoskytovatelDatabaze = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataDatabaze = "Data Source = " + AdresaDatabaze
        OLEDBSpojeniDatabaze.ConnectionString = OLEDBPoskytovatelDatabaze + DataDatabaze

        Me.Text = "Vydané povolenky na rok " & Letopocet

        Try
            'naplnění databaze daty z SQL dotazu
            Me.PovolenkyBindingSource.DataMember = "Povolenky"
            ' Přizpůsobení naplňované tabulky dat
            Me.TableAdapterManager.PovolenkyTableAdapter = Me.PovolenkyTableAdapter
            'Nastavení spojení datového adaptéru
            Me.PovolenkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " + AdresaDatabaze
            'Naplnění tabulky z SQL dotazu
            Dim PovolenkyOleDBAdapter As New OleDb.OleDbDataAdapter(SQLPovolenky, Me.PovolenkyTableAdapter.Connection)
            PovolenkyOleDBAdapter.Fill(Me.PovolenkyDataSet.Povolenky)
        Catch ex As Exception
            MsgBox("Nepodařilo se načíst data vydaných povolenek!")
            ' On a load failure the form stays open without data, the delete button is hidden, and
            ' the lookup lists are not filled.
            Me.BindingNavigatorDeleteItem.Visible = False
            Exit Sub
        End Try

        'Naplnění ComboBoxu pro číselník vydavatelů povolenek
        Dim SQLVydalPovolenku As String
        SQLVydalPovolenku = "SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal"
        ' These lookups run outside the Try above.
        Dim CiselnikVydalPovolenkuDataAdapter As New System.Data.OleDb.OleDbDataAdapter(SQLVydalPovolenku, OLEDBSpojeniDatabaze)
        Dim CiselnikVydalPovolenkuDataTable As New DataTable
        CiselnikVydalPovolenkuDataAdapter.Fill(CiselnikVydalPovolenkuDataTable)
        Me.PovolenkuVydalComboBox.Items.Clear()
        ' For an empty table this gives -1 and the loop is skipped.
        Dim PoctuVydalPovolenkuRadku As Long = CiselnikVydalPovolenkuDataTable.Rows.Count - 1
        Dim i As Long = 0
        While i <= PoctuVydalPovolenkuRadku
            Me.PovolenkuVydalComboBox.Items.Add(CiselnikVydalPovolenkuDataTable.Rows(i)("PovolenkuVydal"))
            i += 1
        End While

        'Naplnění ComboBoxu pro číselník vydavatelů státních rybářských lístků
        SQLVydalPovolenku = "SELECT Urad FROM CiselnikUrady"
        Dim CiselnikVydalListkuDataAdapter As New System.Data.OleDb.OleDbDataAdapter(SQLVydalPovolenku, OLEDBSpojeniDatabaze)
        Dim CiselnikVydalListkuDataTable As New DataTable
        CiselnikVydalListkuDataAdapter.Fill(CiselnikVydalListkuDataTable)
        Me.ListekVydalComboBox.Items.Clear()
        Dim PoctuVydalListkuRadku As Long = CiselnikVydalListkuDataTable.Rows.Count - 1
        i = 0
        While i <= PoctuVydalListkuRadku
            Me.ListekVydalComboBox.Items.Add(CiselnikVydalListkuDataTable.Rows(i)("Urad"))
            i += 1
        End While

    End Sub

    'Nastaví uzavření ComboBoxu a tím znemoňní změny hodnot v ComboBoxu, editace je možná pouze ze vstupu z číselníku
    Private Sub PovolenkuVydalComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PovolenkuVydalComboBox.KeyPress
        e.Handled = True
    End Sub

    'Nastaví uzavření ComboBoxu a tím znemoňní změny hodnot v ComboBoxu, editace je možná pouze ze vstupu z číselníku
    Private Sub ListekVydalComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListekVydalComboBox.KeyPress
        e.Handled = True
    End Sub

    'Kliknutí na záložku "Vymazat povolenku"
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        ' The two dialogs ask opposite questions: the first must be answered Yes and the second No
        ' before anything is removed.
        If MsgBox("Chystáte se odstranit tento záznam! Jednou pro vždy! Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub
        ' This only marks the row as deleted in the dataset. The database row goes on the next
        ' UpdateDatabase, either from the save button or from the prompt when the form closes.
        PovolenkyBindingSource.RemoveCurrent()
    End Sub

    'Podmínky při uzavření formuláře
    Private Sub PovolenkyVydane_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    '------ Pohyb focusu us TextBox na TextBox ---------------
    Private Sub PohybFocusu(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LegitimaceTextBox.KeyDown, ZMOTextBox.KeyDown, AdresaTextBox.KeyDown, DatumNarozeniTextBox.KeyDown, DrzitelTextBox.KeyDown, KuponTextBox.KeyDown, DatumVydaniTextBox.KeyDown, PlatnostDoTextBox.KeyDown, PlatnostOdTextBox.KeyDown, ListekCisloTextBox.KeyDown, ListekPlatnostTextBox.KeyDown, PovolenkuVydalComboBox.KeyDown, ListekVydalComboBox.KeyDown

        Dim this As Integer = CInt(CType(sender, Control).Tag)

        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter, Windows.Forms.Keys.Right, Windows.Forms.Keys.Down 'Šipky a Enter posouvají dopředu
                ' The order wraps around, so Enter on tag 22 (ListekPlatnost) goes to tag 10
                ' (Kupon), and Up on tag 10 goes to tag 22. Any other key leaves the number
                ' unchanged and focus stays put.
                If this = 22 Then
                    this = 10
                Else
                    this += 1
                End If
            Case Windows.Forms.Keys.Left, Windows.Forms.Keys.Up 'Šipky vlevo a vzhůru rozhýbé ve zpětném směru
                If this = 10 Then
                    this = 22
                Else
                    this -= 1
                End If
            Case Else
                Exit Sub
        End Select

        ' Every control reached this way needs a unique numeric Tag, and the tags must run from 10
        ' to 22 with no gaps. A duplicate makes SingleOrDefault throw, and a missing number leaves
        ' Focus called on Nothing. Labels and checkboxes have no Tag, so they are never matched.
        GroupBox1.Controls.OfType(Of Control)().ToList().Union(GroupBox2.Controls.OfType(Of Control)().ToList()).SingleOrDefault(
                    Function(XX As Control) XX.Tag = this).Focus()

        e.Handled = True
    End Sub

    'Handler pro tisk kuponu
    Private Sub PotiskPovolenkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PotiskPovolenkyToolStripMenuItem.Click
        ' A coupon starting with "6" selects report 421; anything else, including an empty coupon,
        ' selects 420.
        If Mid(KuponTextBox.Text, 1, 1) = "6" Then
            CisloSestavy = 421
        Else
            CisloSestavy = 420
        End If
        HledanaPovolenka = KuponTextBox.Text
        TiskoveSestavy.Show()
    End Sub

    'Handler pro Prechod na Filtraci povolenek
    Private Sub FiltrHlavníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrHlavníToolStripMenuItem.Click
        ' Close runs the save prompt in FormClosing before the filter form is shown.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrPovolenek.Show()
    End Sub

    'Handler pro Prechod na Filtraci povolenek Detailní
    Private Sub FiltrDetailníToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrDetailníToolStripMenuItem.Click
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrPovolenekDetailní.Show()
    End Sub

    'V případě klike na anonymizaci držitele postupně čistím položky evidence Držitel, Adresa a Datum narození
    Private Sub AnonymizaceDržiteleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnonymizaceDržiteleToolStripMenuItem.Click
        If MsgBox("Při anonymizaci budou přepsány údaje Držitel, Drvalé bydliště a Datum narození anonymními údaji. Pokračovat?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If MsgBox("Poslední varování před anonymizací držitele povolenky. Dokončit anonymizaci?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Only the record on screen changes here; the database keeps the old values until the
        ' record is saved.
        DrzitelTextBox.Text = "Držitel"
        AdresaTextBox.Text = "Trvalé bydliště"
        Try
            ' Only the birth year is kept, for example 15.6.1980 becomes 1.1.1980. Text that CDate
            ' cannot parse falls back to the current year.
            DatumNarozeniTextBox.Text = "1.1." & CDate(DatumNarozeniTextBox.Text).Year
        Catch ex As Exception
            DatumNarozeniTextBox.Text = "1.1." & Now.Year
        End Try
        ' Text set by code reaches the record only when written explicitly; nothing else pushes it
        ' before the save.
        For Each Pole As TextBox In {DrzitelTextBox, AdresaTextBox, DatumNarozeniTextBox}
            Pole.DataBindings("Text").WriteValue()
        Next
        MsgBox("Anonymizace bude dokončena uložením změn...")
    End Sub

End Class
