Option Explicit On
Public Class EditaceUzivatelu
    Private UlozeniSelhalo As Boolean

    'Pro jistotu jsem ještě zachoval vlastní funkci Update, protože pokud by se nedělo ukládání pomocí bindingu, obtížně bych hledal, kde se ukládá
    'HandleDBConcurrency      17. 03. 2021
    Private Sub UpdateDatabase() 'Pokud se záznam v databázi mezitím změnil, program nabídne uživateli možnost uložit vlastní editaci nebo zrušit

        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        Me.ValidateChildren(ValidationConstraints.None)
        Me.UzivateleBindingSource.EndEdit() 'všechny změny v prohlížecím objektu předát objektu holding Source
        Try
            Me.UzivateleTableAdapter.Update(Me.UzivateleDataSet.Uzivatele) 'předání dat do tabulkového objektu
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh() 'vynutím znovu-vykreslení aktualizuji obrazovku, aby bylo okamžite vidět, kde uživatel klikl. Tato aplikace je pro starší uživatele, kteří se nemusí vyznat na první dobrou, kde mají zmáčknout...
            ' This blocks the UI thread, so the Refresh above is what lets the label paint first.
            Threading.Thread.Sleep(1000) 'Program na 1000 milisekund pozastavím, aby uživatel stačil vidět, že klikl na políčko uložit.
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            Dim response As System.Windows.Forms.DialogResult
            response = MessageBox.Show(CreateMessage(CType(ex.Row, UzivateleDataSet.UzivateleRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo) 'vyvolám varovné okno
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            ' After this message the changes remain pending in the dataset.
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & Chr(13) & ex.Message)
        End Try
    End Sub

    Private Sub UzivateleBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UzivateleBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikMajetkuOsoby_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True

    End Sub

    Private Sub EditaceUzivatelu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Conn As New System.Data.OleDb.OleDbConnection
        Dim CMString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim CAString As String = "Data Source = " & AdresaDatabaze
        Conn.ConnectionString = CMString & CAString
        Try
            'Nastavím připojovací řetězec do databáze, aby se mi data načítala
            UzivateleTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            'Vytvořím pomocný datový adaptér, který mi pomocí SQL příkazu řadí jednotlivé údaje v adaptéru hlavním
            Dim DataAdapter As System.Data.OleDb.OleDbDataAdapter
            ' The admin account is left out, so it can never be listed, edited or deleted here.
            DataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Uzivatele WHERE Uzivatel <> 'admin' ORDER BY Uzivatel", UzivateleTableAdapter.Connection)
            DataAdapter.Fill(UzivateleDataSet.Uzivatele)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb nebo jeho tabulka Uzivatele!" + Chr(13) + Chr(10) + ex.Message)
        End Try

        'Nastavím implicitní hodnoty pro dané sloupce v datasetu, tak se sloupce v gridu při zakládání nového řádku vyplní buď hodnotou NULL nebo 0...
        UzivateleDataSet.Tables(0).Columns("Heslo").DefaultValue = 0
        ' New rows start with every flag False, not NULL.
        UzivateleDataSet.Tables(0).Columns("P1").DefaultValue = False
        UzivateleDataSet.Tables(0).Columns("P2").DefaultValue = False
        UzivateleDataSet.Tables(0).Columns("P3").DefaultValue = False
        UzivateleDataSet.Tables(0).Columns("P4").DefaultValue = False
        UzivateleDataSet.Tables(0).Columns("P5").DefaultValue = False

    End Sub

    'Důležitá změna v databázi, pokud nastane 17.03.2021
    Private TempUzivateleDataTable As New UzivateleDataSet.UzivateleDataTable 'Toto je nutná deklarace.
    Private Function CreateMessage(ByVal cr As UzivateleDataSet.UzivateleRow) As String
        ' Shows the row three ways: as it is in the database now, as it was loaded, and as edited.
        CreateMessage = "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & Chr(13) & Chr(10) & _
     "Původní stav databáze: " & GetRowData(cr, DataRowVersion.Original) & Chr(13) & Chr(10) & _
     "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "odstranění záznamu", GetRowData(cr, DataRowVersion.Current)) & Chr(13) & Chr(10) & "Chcete data uložit, i když byla data během vaší editace změněna?"

    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As UzivateleDataSet.UzivateleRow) As UzivateleDataSet.UzivateleRow
        ' This refill must happen before ProcessDialogResult, which merges this same table.
        TempUzivateleDataTable.Clear()
        Dim radkyVDatabazi As New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Uzivatele WHERE Uzivatel <> 'admin' ORDER BY Uzivatel", UzivateleTableAdapter.Connection)
        radkyVDatabazi.Fill(TempUzivateleDataTable)
        GetCurrentRowInDB = TempUzivateleDataTable.FindByUzivatel(CStr(RowWithError("Uzivatel", DataRowVersion.Original)))
    End Function

    Private Function GetRowData(ByVal custRow As UzivateleDataSet.UzivateleRow, ByVal RowVersion As DataRowVersion) As String
        Dim TempString As String = ""
        If custRow Is Nothing Then Return TempString
        For Pocitadlo = 0 To custRow.Table.Columns.Count - 1
            TempString = TempString & custRow(Pocitadlo, RowVersion).ToString & " "
        Next
        GetRowData = TempString
    End Function

    Private Sub ProcessDialogResult(ByVal response As System.Windows.Forms.DialogResult)
        Select Case (response)

            Case System.Windows.Forms.DialogResult.Yes
                ' Merging with preserveChanges keeps the user's current values but takes the fresh
                ' database values as originals, so the retry's concurrency check matches the
                ' stored row.
                Me.UzivateleDataSet.Uzivatele.Merge(TempUzivateleDataTable, True)
                UpdateDatabase()
            Case System.Windows.Forms.DialogResult.No
                ' Merging without preserveChanges overwrites the local edit with the database
                ' values, discarding it.
                Me.UzivateleDataSet.Uzivatele.Merge(TempUzivateleDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub
    'konec změny v databázi 17.03.2021

    Private Sub ZavriTo()
        Me.Validate() 'aktivuje následující příkazy
        Me.UzivateleBindingSource.EndEdit() 'všechny změny v prohlížecím objektu předát objektu holding Source
        If UzivateleDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Call UpdateDatabase()

        End If

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit uživatele! Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If MsgBox("Poslední varování před odstraněním! Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' This only marks the row deleted. It reaches the database only if the save prompt in
            ' ZavriTo is confirmed.
            UzivateleBindingSource.RemoveCurrent()
            ZavriTo()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If MsgBox("V případě nově založeného uživatele si tento uživatel při prvním přihlášení své heslo nastaví sám. Nástroj změna na tomto formuláři slouží pouze pro případ, že by uživatel zapomněl heslo! Opravdu změnit heslo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        NastavitNoveHeslo.LabelUzivatel.Text = UzivatelTextBox.Text
        ' Closing fires FormClosing, so the save prompt comes before the password dialog opens.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        NastavitNoveHeslo.ShowDialog()
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles PopisUzivateleTextBox.KeyDown, UzivatelTextBox.KeyDown
        ' The Tag holds the field number. For example, tag 11 gives PocetJednotek 1 and
        ' PocetDesitek 1.
        Dim CisloPolicka As Integer = CInt(CType(sender, Control).Tag)
        Dim PocetJednotek As Integer = CisloPolicka Mod 10
        Dim PocetDesitek As Integer = (CisloPolicka - PocetJednotek) \ 10

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right, Keys.Down 'Šipka vpravo, dolů nebo ENTER
                If CisloPolicka = 11 Then
                    CisloPolicka = 10
                Else
                    CisloPolicka = CisloPolicka + 1
                End If
            Case Keys.Left, Keys.Up 'Šipka vlevo nebo nahoru
                If CisloPolicka = 10 Then
                    CisloPolicka = 11
                Else
                    CisloPolicka = CisloPolicka - 1
                End If
            Case Else
                Exit Sub
        End Select
        ' Tags "10" and "11" give each field its place in the cycle. Forward from 11 wraps to 10,
        ' back from 10 wraps to 11. Any other key has left the handler above, so focus stays on
        ' the same field.
        GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = CisloPolicka).Focus()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub UzivateleBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles UzivateleBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(UzivateleBindingSource(e.NewIndex), DataRowView).IsNew Then UzivateleBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons take no value from the boxes before they move or add, as .NET's do,
    ''' so the values are written into the record here first (this runs before the navigator's own
    ''' handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ValidateChildren(ValidationConstraints.None)
    End Sub
End Class
