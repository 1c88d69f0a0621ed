Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms.Control

Public Class Platby
    Private DTCiselnikPlatby As DataTable   'datová tabulka č-ku plateb
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()    'Podprogram pro UPDATE databáze pomocí  technologie dataset
        ' Writing the focused control (Mono's Validate does nothing) and EndEdit push whatever is
        ' still being typed into the current row; without them the last edit is not saved.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.PlatbyBindingSource.EndEdit()
        Try
            Me.PlatbyTableAdapter.Update(Me.PlatbyDataSet.Platby)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Sleep blocks the form for one second. Refresh above is needed because otherwise the
            ' label would not be painted before the pause.
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex4 As DBConcurrencyException
            ' Update raises this when an update or delete affects no row, because the record
            ' changed or vanished in the database after it was loaded.
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")
        Catch ex5 As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex5.ToString)
        End Try
    End Sub

    Private Sub ZavriTo()   'Podprogram pro dotaz na uložení dat před průběžným i závěrečným uzavřením
        Me.Validate()
        Me.PlatbyBindingSource.EndEdit()
        ' Checked only after EndEdit, so a row still being edited also counts as a change.
        If Me.PlatbyDataSet.HasChanges() Then   'test provedení změny
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub Platby_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim PripojeniDatabaze As New OleDbConnection    'Objekt pro připojení databáze
        Dim RetezecDatabaze As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim CestaDatovehoZdroje As String = "Data Source = " & AdresaDatabaze
        PripojeniDatabaze.ConnectionString = RetezecDatabaze & CestaDatovehoZdroje  'řetězec pro otevření připojení k databázi
        'Vytvoření objektu pro načtení tabulky "CiselnikPovolenkuVydal" do proměnné "DTZnackyPovolenek" 
        Dim PripojeniDatabaze21 As New OleDbConnection
        PripojeniDatabaze21.ConnectionString = RetezecDatabaze & CestaDatovehoZdroje   'řetězec pro otevření připojení k databázi číselníku povolenek
        Dim DotazNaDatabazi22 As New OleDbDataAdapter("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", PripojeniDatabaze21)
        Dim DTZnackyPovolenek As New DataTable   'vytvoží přechodnou dočasnou prom. typu "DataTable"
        'v rámci objektů in-line nastraví parametry načtení obsahu tabulky databáze do DT 
        DotazNaDatabazi22.Fill(DTZnackyPovolenek)   'načtení obsahu tabulky databáze do DT 

        Dim PosunvRadku3 As Long    'proměnná pro se číslo/počet řádků
        'do comboboxu PokladniComboBox načte obsah pole "PovolenkuVydal" z tabulky "CiselnikPovolenkuVydal"
        For PosunvRadku3 = 0 To DTZnackyPovolenek.Rows.Count - 1 Step 1
            Me.PokladniComboBox.Items.Add(DTZnackyPovolenek.Rows(PosunvRadku3)("PovolenkuVydal"))
        Next

        Me.Text = "Platby za rok " & Letopocet
        Try     'navázání data gridu na DataSet
            ' Clearing first keeps a reload from duplicating rows.
            Me.PlatbyDataSet.Platby.Clear()     'vynuluje obsah dataset-u pro jeho nové naplnění
            Me.PlatbyBindingSource.DataMember = "Platby"    'nastavení datového zdroje pro zobrazení
            ' Must be set before the adapter below uses this connection. The later Update saves
            ' through the same connection.
            Me.PlatbyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze    'navázání tabulky - adapteru
            'vytvoření objektu pro načtení tabulky "Platby" do proměnné "Me.PlatbyDataSet.Platby" 
            Dim objDotazNaDatabazi As New OleDbDataAdapter(SQLPlatby, Me.PlatbyTableAdapter.Connection)
            objDotazNaDatabazi.Fill(Me.PlatbyDataSet.Platby)         'načtení obsahu tabulky databáze do DS
        Catch ex2 As Exception
            MsgBox("Nepodařilo se otevřít záznamy plateb!" & vbCr & ex2.ToString)
        End Try

        'Vytvoření objektu pro načtení tabulky "CiselnikPlatby" do proměnné "DTCiselnikPlatby" 
        Dim objDotazNaCiselnikPlatby As New OleDbDataAdapter("SELECT * FROM CiselnikPlatby WHERE PlatnostRok = " & Letopocet & " ORDER BY TextPopis", PripojeniDatabaze)        'načtení dat z tabulky databáze
        DTCiselnikPlatby = New DataTable    'Vytvoření nového objektu typu "DataTable" do proměné "DTCiselnikPlatby" 
        objDotazNaCiselnikPlatby.Fill(DTCiselnikPlatby) 'načtení obsahu tabulky databáze do data tabulky
        'Vloží do textboxu "TextPopisComboBox" podrobnosti o platbách
        Dim PosunvRadku12 As Long   'proměnná pro se číslo/počet řádků 
        For PosunvRadku12 = 0 To DTCiselnikPlatby.Rows.Count - 1 Step 1
            Me.TextPopisComboBox.Items.Add(DTCiselnikPlatby.Rows(PosunvRadku12)("TextPopis"))
        Next

        'Nastaví defaultní hodnoty
        Me.PlatbyDataSet.Tables("Platby").Columns("PlatilPrevzal").DefaultValue = PrenosClena
        ' Defaults apply only to rows added later, such as with the Add button. Loaded rows keep
        ' their stored values.
        Me.PlatbyDataSet.Tables("Platby").Columns("Hotovost").DefaultValue = True
        Me.PlatbyDataSet.Tables("Platby").Columns("CastkaPrijem").DefaultValue = 0
        Me.PlatbyDataSet.Tables("Platby").Columns("CastkaVydej").DefaultValue = 0
        Me.PlatbyDataSet.Tables("Platby").Columns("Rok").DefaultValue = Letopocet
    End Sub

    Private Sub PlatbyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles PlatbyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub TextComboBox_KeyPress(sender As Object, e As KeyPressEventArgs)   'Zamezení možnosti zadání čehokoliv do comboboxu
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub

    ''' <summary>
    ''' Mono leaves a list's text as it was when the item picked is the one the list had selected
    ''' already; the picked item is put into the text here, so that it is saved.
    ''' </summary>
    Private Sub ZapisVyber(sender As Object, e As EventArgs) Handles TextPopisComboBox.SelectionChangeCommitted, PokladniComboBox.SelectionChangeCommitted
        CType(sender, ComboBox).Text = CStr(CType(sender, ComboBox).SelectedItem)
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        Me.IDClenaLabel1.Text = ""
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.IDClenaLabel1.Text = "0"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        NajdiIDClena.Show()
    End Sub

    ''' <summary>
    ''' If the user answers No, unsaved changes are lost; a failed save keeps the form open.
    ''' </summary>
    Private Sub Platby_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' The navigator's DeleteItem is Nothing, so deleting goes only through this handler and its
    ''' two confirmations.
    ''' </summary>
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit záznam platby! Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            GoTo Konec
        End If
        ' The second dialog is inverted: Yes keeps the record and No deletes it.
        If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            GoTo Konec
        End If
        ' This only marks the row deleted in the dataset. The database row goes at the next save
        ' or on the save offered when closing.
        Me.PlatbyBindingSource.RemoveCurrent()
Konec:
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The "---" item resets both amounts to 0 and unchecks the checkbox.
        If Me.TextPopisComboBox.Text = "---" Then   'podmínka pro testování, zda uživatel nevybral termín 
            Me.CastkaVydejTextBox.Text = "0"
            Me.CastkaPrijemTextBox.Text = "0"
            Me.HotovostCheckBox.Checked = False
            GoTo Konec
        End If
        Dim PosunvRadku12 As Long              'proměnná pro se číslo/počet řádků 
        ' Every row with a matching TextPopis triggers the question again, and the last accepted
        ' row wins. With no match, nothing changes.
        For PosunvRadku12 = 0 To DTCiselnikPlatby.Rows.Count - 1 Step 1     'zajištění průchodu všemi řádkami tabulky 
            'Podmínka pro načtení pevných hodnot z číselníku platby ze zvoleného pole "TextPopis"
            If TextPopisComboBox.Text = DTCiselnikPlatby.Rows(PosunvRadku12)("TextPopis") Then
                'uživatel potvrdí, že bude načtení hodnot z číselníku provedeno
                If MsgBox("Mám vložit částky z číselníku plateb?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit For    'uživatel odmítl načtení data
                End If
                'výběr druhu pohybu - zda jde o příjem nebo výdej
                If DTCiselnikPlatby.Rows(PosunvRadku12)("Pohyb") = "Příjem" Then   'zvoleno - Příjem 
                    Me.CastkaVydejTextBox.Text = "0"  'vynulování pole výdej
                    'vloží platbu do pole Castka/Prijem
                    Me.CastkaPrijemTextBox.Text = Format(DTCiselnikPlatby.Rows(PosunvRadku12)("Castka"), "0.00")
                Else    'vybrána položka - Výdej 
                    'vloží platbu do pole Castka/Výdej
                    Me.CastkaVydejTextBox.Text = Format(DTCiselnikPlatby.Rows(PosunvRadku12)("Castka"), "0.00")
                    Me.CastkaPrijemTextBox.Text = "0"  'vynuluje pole příjem
                End If
            End If
        Next
Konec:
        ' Values set by code reach the record only when written.
        For Each Pole As Control In {CastkaPrijemTextBox, CastkaVydejTextBox, HotovostCheckBox}
            Pole.DataBindings(0).WriteValue()
        Next
    End Sub

    Private Sub PohybFocusu(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CastkaVydejTextBox.KeyDown, DatumTextBox.KeyDown, _
                                                                                                            CastkaPrijemTextBox.KeyDown, TextPopisComboBox.KeyDown, _
                                                                                                            DokladTextBox.KeyDown, PlatilPrevzalTextBox.KeyDown, _
                                                                                                            PokladniComboBox.KeyDown
        ' Sender.Tag must hold a whole number, so every control in the Handles list needs a
        ' numeric Tag.
        Dim Fokus As Integer = sender.Tag   ' poziční "tagy" se nastaví ve vlastnostech daných prvků
        Select Case e.KeyCode   'výběr stisknuté klávesy
            Case Keys.Right, Keys.Down, Keys.Enter
                ' Tags 10 to 16 form a ring: Enter in PokladniComboBox (16) goes to DatumTextBox
                ' (10), and Left in DatumTextBox goes to 16.
                If Fokus = 16 Then Fokus = 10 : GoTo Skok   ' skok na začátek
                Fokus += 1      ' pohyb do prava nebo šipka dolů
            Case Keys.Left, Keys.Up     ' pohyb do leva - levá šipka nebo šipka nahoru
                If Fokus = 10 Then Fokus = 16 : GoTo Skok  ' skok zpět
                Fokus -= 1      ' posun zpět
            Case Else
                Exit Sub
        End Select
Skok:   ' výběr prvku na základě jeho pozice - určuje se nastaveným "tag"
        ' Each Tag in GroupBox1 must be unique and present. A duplicate makes SingleOrDefault
        ' throw, and a missing one leaves Nothing to focus. Other keys leave the handler before
        ' this point, so focus stays put and the control receives them.
        GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = Fokus).Focus()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Typed characters are discarded, so the text comes only from the list.
    ''' </summary>
    Private Sub TextPopisComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextPopisComboBox.KeyPress   'Zamezení možnosti zadání čehokoliv do comboboxu
        e.Handled = True
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        ' "0" marks a guest instead of a member. Text set by code reaches the record only when
        ' written.
        Me.IDClenaLabel1.Text = "0"
        Me.IDClenaLabel1.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Must be assigned before Show.
        AkceIdentifikace = "M"c  'příprava - číslo se podává při zobrazení formuláře "IdentifikaceClena"
        IdentifikaceClena.Show()
    End Sub

    Private Sub TiskDokladuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskDokladuToolStripMenuItem.Click
        'Příprava pro tisk dokladu - objektu tisku
        HledanaPlatba = Me.DokladTextBox.Text
        'Dotaz na potvrzení tisku
        If MsgBox("Vytisknout platební doklad č. " & HledanaPlatba & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'kontrola, zda je zadáno číslo dokladu
            If Trim(Me.DokladTextBox.Text) = "" Then
                MsgBox("Lze vytisknout pouze v případě, kdy je zadáno číslo dokladu!")
                GoTo Konec
            End If

            ' Both this and HledanaPlatba are set before the report dialog opens.
            CisloSestavy = 603
            TiskoveSestavy.ShowDialog()
        End If
Konec:
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub PlatbyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles PlatbyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then PlatbyBindingSource.Position = e.NewIndex
    End Sub

    Private Sub PokladniComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PokladniComboBox.KeyPress
        e.Handled = True
    End Sub

End Class
