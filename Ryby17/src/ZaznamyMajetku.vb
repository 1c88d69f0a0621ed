Imports System.Data.OleDb

Public Class ZaznamyMajetku
    ''' <summary>
    ''' Holds a fresh copy of the database table for resolving save conflicts.
    ''' </summary>
    Private TempMajetekDataTable As New MajetekDataSet.MajetekDataTable
    Private UlozeniSelhalo As Boolean = False


    Private Sub UpdateDatabase()
        ' validace řádku na datové vazbě
        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        ValidateChildren(ValidationConstraints.None)
        ' rozhodnutí o akci databází - původně bez tohoto byl problém s editací dat na poslední řádce
        ' a při uložení dat se na poslední řádku zkopírovaly data z řádku předešlého
        MajetekBindingSource.EndEdit()
        ' zkus aktualizoat data v databázi z aktuáního set dat

        Try
            ' Throws DBConcurrencyException when a row's original values no longer match the
            ' database. ex.Row is that row.
            MajetekTableAdapter.Update(MajetekDataSet.Majetek)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh paints the label before Sleep blocks the UI thread for one second. Without
            ' it the label would never show.
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            Dim response As DialogResult = MessageBox.Show(CreateMessage(ex.Row), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
            'An error occurred
        Catch ex As Exception
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCr & ex.Message)
            UlozeniSelhalo = True
            'An error occurred, but is not handled
        End Try

    End Sub


    ' Pro zobrazení chybového hlášení
    Private Function CreateMessage(cr As MajetekDataSet.MajetekRow) As String

        ' Three versions are shown: the database now, the values as loaded, and the user's edit.
        Return "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf & "Původní stav databáze: " & GetRowData(cr, DataRowVersion.Original) _
            & vbCrLf & "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "", GetRowData(cr, DataRowVersion.Current)) & vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    ' funkce načítá aktuální obsah databáze do pomocné tabulky
    Private Function GetCurrentRowInDB(RowWithError As MajetekDataSet.MajetekRow) As MajetekDataSet.MajetekRow
        ' Reloads the rows of the form's own query, so no rows the filter left out come in. The
        ' conflict message and both merges read from this fresh copy.
        TempMajetekDataTable.Clear()
        Dim MyOleDbDataAdapteru2 As New OleDbDataAdapter(SQLMajetek, MajetekTableAdapter.Connection)
        MyOleDbDataAdapteru2.Fill(TempMajetekDataTable)
        Return TempMajetekDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))
    End Function

    ' funkce pro přípravu dat pro zobrazení chyby
    Private Function GetRowData(custRow As MajetekDataSet.MajetekRow, RowVersion As DataRowVersion) As String
        Dim tmpVal As String = ""

        If custRow Is Nothing Then Return tmpVal
        ' Values follow column order, separated by spaces. A null column gives an empty string.
        For i = 0 To custRow.Table.Columns.Count - 1
            tmpVal = tmpVal & custRow(i, RowVersion).ToString & " "
        Next
        Return tmpVal

    End Function


    ' Zpracování odpovědi uživatele na zadání
    Private Sub ProcessDialogResult(response As DialogResult)

        Select Case response
            Case System.Windows.Forms.DialogResult.Yes
                'if "Yes", overwrite the user values 

                MajetekDataSet.Majetek.Merge(TempMajetekDataTable, True)
                ' Merge with preserveChanges keeps the user's current values and takes the
                ' database values as originals, so the retry passes the concurrency check. If the
                ' row changes again, the dialog simply repeats.
                UpdateDatabase()

            Case System.Windows.Forms.DialogResult.No
                'if "No", valoues from databe will be fill to DataSet
                MajetekDataSet.Majetek.Merge(TempMajetekDataTable)
                MsgBox("Uložení dta bylo zrušeno!")

        End Select

    End Sub


    Private Sub ZavriTo()
        ' validace řádku na datové vazbě
        Validate()
        ' rozhodnutí o akci databází - původně bez tohoto byl problém s editací dat na poslední řádce
        ' a při uložení dat se na poslední řádku zkopírovaly data z řádku předešlého
        MajetekBindingSource.EndEdit()
        ' rozhodnutí o uložení změn
        UlozeniSelhalo = False
        If MajetekDataSet.HasChanges() Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", vbYesNo) = vbYes Then UpdateDatabase()

        End If
    End Sub

    Private Sub Majetek_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True

    End Sub

    Private Sub MajetekBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles MajetekBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub ZaznamyMajetku_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On Mono an empty date or number box would otherwise be read as a value or not at all.
        PrazdnaPoleJakoNull(Me)

        ' Výčtový režim pro OsobaComboBox

        Dim myOleDbConnection As OleDbConnection = New OleDbConnection()
        Dim connString1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim connString2 As String = "Data Source = " + AdresaDatabaze
        myOleDbConnection.ConnectionString = connString1 & connString2
        Dim MyOleDbDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim i As Long

        ' Fill opens the closed connection itself and closes it again.
        MyOleDbDataAdapter = New OleDbDataAdapter("SELECT Osoba FROM CiselnikMajetekOsoby ORDER BY Osoba", myOleDbConnection)
        MyDataTable = New DataTable
        MyOleDbDataAdapter.Fill(MyDataTable)
        For i = 0 To MyDataTable.Rows.Count - 1
            OsobaComboBox.Items.Add(MyDataTable.Rows.Item(i)("Osoba"))
        Next

        MyOleDbDataAdapter = New OleDbDataAdapter("SELECT Misto FROM CiselnikMajetekMista ORDER BY Misto", myOleDbConnection)
        MyDataTable = New DataTable
        MyOleDbDataAdapter.Fill(MyDataTable)
        For i = 0 To MyDataTable.Rows.Count - 1
            MistoComboBox.Items.Add(MyDataTable.Rows.Item(i)("Misto"))
        Next

        MyOleDbDataAdapter = New OleDbDataAdapter("SELECT Skupina FROM CiselnikMajetekSkupiny ORDER BY Skupina", myOleDbConnection)
        MyDataTable = New DataTable
        MyOleDbDataAdapter.Fill(MyDataTable)
        For i = 0 To MyDataTable.Rows.Count - 1
            SkupinaComboBox.Items.Add(MyDataTable.Rows.Item(i)("Skupina"))
        Next

        Try
            MajetekBindingSource.DataMember = "Majetek"
            TableAdapterManager.MajetekTableAdapter = Me.MajetekTableAdapter
            ' --- zde je dodatek z důvodu s,č GetProperty se snaží dostat k databázovému souboru, který jsem přesunul --- begin ---
            MajetekTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' --- end ---
            Dim MyOleDbDataAdapteru2 As OleDbDataAdapter
            ' Rows come from SQLMajetek, not the adapter's own query. Update still uses the
            ' adapter's commands.
            MyOleDbDataAdapteru2 = New OleDbDataAdapter(SQLMajetek, MajetekTableAdapter.Connection)
            MyOleDbDataAdapteru2.Fill(MajetekDataSet.Majetek)

        Catch err As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & err.Message)
        End Try

        ' zde se plní položky comboBoxu pro najití data v datagridu
        For i = 0 To MajetekDataSet.Tables("Majetek").Rows.Count - 1
            ' The lookup lists are filled once at load. Rows added later do not appear in them.
            ComboBoxNajdiNazev.Items.Add(MajetekDataSet.Tables("Majetek").Rows(i).Item("Nazev"))
            ComboBoxNajdiCislo.Items.Add(MajetekDataSet.Tables("Majetek").Rows(i).Item("InventarniCislo"))
        Next
    End Sub
    ' Úprava tlačítka Zavři
    Private Sub ZavřiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZavřiToolStripMenuItem.Click
        Close()
    End Sub
    ' Přechod na Filtraci majetku
    Private Sub FiltrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrToolStripMenuItem.Click
        ' Closing first lets FormClosing offer to save before the filter screen opens.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrMajetku.Show()

    End Sub
    ' Tady je kód pro hledání položky při kliknutí na položku v combo boxu
    Private Sub ComboBoxNajdiNazev_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxNajdiNazev.SelectedIndexChanged
        ' Find returns the first matching row, or -1 when there is none.
        Dim pozice As Long = MajetekBindingSource.Find("Nazev", ComboBoxNajdiNazev.Text())
        If pozice > -1 Then MajetekBindingSource.Position = pozice Else MsgBox("Hledaný název nebyl nalezen!")
        ComboBoxNajdiNazev.Text = ""
    End Sub
    ' Tady je kód pro hledání položky při kliknutí na položku v combo boxu
    Private Sub ComboBoxNajdiCislo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxNajdiCislo.SelectedIndexChanged
        Dim pozice As Long = MajetekBindingSource.Find("InventarniCislo", ComboBoxNajdiCislo.Text())
        If pozice > -1 Then MajetekBindingSource.Position = pozice Else MsgBox("Hledané inventární číslo nebylo nalezeno!")
        ComboBoxNajdiCislo.Text = ""
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Dim odg As MsgBoxResult = MsgBox("Chystáte se odstranit záznam majetku! Skutečně odstranit (smazat)?", MsgBoxStyle.YesNo)
        Dim odo2 As MsgBoxResult
        If odg = MsgBoxResult.No Then Exit Sub
        ' The second question is inverted: Yes cancels and No deletes.
        odo2 = MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo)
        If odo2 = MsgBoxResult.Yes Then Exit Sub
        ' This removes the row only from the dataset. The database row goes only at the next
        ' UpdateDatabase, which runs on save or when the user agrees on close.
        MajetekBindingSource.RemoveCurrent()
    End Sub

    Private Sub HandledComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MistoComboBox.KeyPress, OsobaComboBox.KeyPress, SkupinaComboBox.KeyPress
        ' Discards every typed character, so the value can only come from the list.
        e.Handled = True
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles OsobaComboBox.KeyDown, NazevTextBox.KeyDown, MistoComboBox.KeyDown, SkupinaComboBox.KeyDown, MernaJednotkaComboBox.KeyDown, KusuTextBox.KeyDown, InventarniCisloTextBox.KeyDown, DatumPorizeniTextBox.KeyDown, CenaZaJednotkuTextBox.KeyDown
        ' změna tohoto textboxu aktivuje focus na dalších textboxech, které mají:
        ' "Tag" rovný zvětšenému tagu o 1.
        Dim iTag As Integer = CType(sender, Control).Tag
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' The order wraps around: Enter on the price field (tag 18) goes to the name field
            ' (tag 10).
            If iTag = 18 Then
                iTag = 10
            Else
                iTag = iTag + 1
            End If
        End If
        ' Pro pohyb doleva nebo nahoru
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            ' Left or Up on the name field (tag 10) wraps back to the price field (tag 18).
            If iTag = 10 Then
                iTag = 18
            Else
                iTag = iTag - 1
            End If
        End If

        ' Tags 10 to 18 must each sit on exactly one control in GroupBox1. SingleOrDefault throws
        ' if two controls share a tag. Keys other than the arrows and Enter leave iTag unchanged,
        ' so focus stays where it is.
        Dim xTag As Control = (From XX As Control In GroupBox1.Controls Where XX.Tag = iTag).SingleOrDefault()
        xTag.Focus()
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub

    Private Sub MernaJednotkaComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MernaJednotkaComboBox.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub MajetekBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles MajetekBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(MajetekBindingSource(e.NewIndex), DataRowView).IsNew Then MajetekBindingSource.Position = e.NewIndex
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
