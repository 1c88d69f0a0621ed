' A record-editing form for one year's stocking entries, which loads rows through the shared
' SQLZarybneni query into the dataset and binds them to the boxes. UpdateDatabase saves the
' changes through the table adapter. When a row was changed in the database meanwhile, it reloads
' the table, shows the user the database, original and proposed values, and either forces the save
' or takes the database values. Closing offers to save, and the close is cancelled only when the
' save threw a general error. Arrow and Enter keys move focus around the boxes tagged 10 to 17.
Imports System.Data.OleDb

Public Class ZaznamyZarybneni
    ''' <summary>
    ''' Scratch copy of the table, refilled from the database on each concurrency conflict and then
    ''' merged into the form's table once the user answers.
    ''' </summary>
    Private TempZarybneniDataTable As New ZarybneniDataSet.ZarybneniDataTable
    ''' <summary>
    ''' Set only by UpdateDatabase's general catch. FormClosing clears it before saving and cancels
    ''' the close if it is set; a concurrency conflict leaves it unset.
    ''' </summary>
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        ValidateChildren(ValidationConstraints.None)
        ' Commits the pending edit of the current row so that Update sees it as modified.
        Me.ZarybneniBindingSource.EndEdit()
        Try
            ' Update sends inserts, updates and deletes row by row; a command that affects no rows
            ' raises DBConcurrencyException for that row.
            Me.ZarybneniTableAdapter.Update(Me.ZarybneniDataSet.Zarybneni)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh paints the label before the one-second sleep, which blocks the UI thread;
            ' without it the label would never show.
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            Dim response As DialogResult
            ' The answer decides in ProcessDialogResult whether the local change overwrites the
            ' database or is dropped.
            response = MessageBox.Show(CreateMessage(ex.Row), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As ZarybneniDataSet.ZarybneniRow) As String

        ' A deleted row has no Current version, so its proposed change is shown as text instead of
        ' being read.
        Return "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf & "Původní stav databáze: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf & "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "záznam odstraněn", GetRowData(cr, DataRowVersion.Current)) & vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?"

    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As ZarybneniDataSet.ZarybneniRow) As ZarybneniDataSet.ZarybneniRow
        ' Nacteni radky se zmenenymi daty
        ' The form's own query, so the merge brings in no rows the filter left out.
        TempZarybneniDataTable.Clear()
        Dim MyAdapter As New OleDb.OleDbDataAdapter(SQLZarybneni, ZarybneniTableAdapter.Connection)
        MyAdapter.Fill(TempZarybneniDataTable)
        ' Reading ID from a deleted row's current version throws, so the original ID is used.
        ' FindByID gives Nothing when the row no longer exists in the database.
        Dim CurrentCustomerInDB As ZarybneniDataSet.ZarybneniRow = TempZarybneniDataTable.FindByID(If(RowWithError.RowState = DataRowState.Deleted, RowWithError("ID", DataRowVersion.Original), RowWithError.ID))
        Return CurrentCustomerInDB

    End Function

    Private Function GetRowData(ByVal custRow As ZarybneniDataSet.ZarybneniRow, ByVal RowVersion As DataRowVersion) As String
        Dim TempString As String = ""
        ' This covers a row that was deleted in the database, since FindByID then returned
        ' Nothing.
        If custRow Is Nothing Then
            Return "záznam v databázi neexistuje"
        End If
        For I As Integer = 0 To custRow.Table.Columns.Count - 1
            ' The column values are joined in column order with a space after each one, so the
            ' result ends with a trailing space.
            TempString = TempString & custRow.Item(I, RowVersion).ToString & " "
        Next
        Return TempString

    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' With preserveChanges True the local current values are kept, but the original
                ' values become the database's. UpdateDatabase then retries against fresh
                ' originals, and any new conflict asks the user again.
                Me.ZarybneniDataSet.Zarybneni.Merge(TempZarybneniDataTable, True)
                UpdateDatabase()

            Case Windows.Forms.DialogResult.No
                ' Without preserveChanges the database values replace the local edit, so the
                ' user's change is discarded.
                Me.ZarybneniDataSet.Zarybneni.Merge(TempZarybneniDataTable)
                MsgBox("Uložení dta bylo zrušeno!")

        End Select
    End Sub

    Private Sub ZavriTo()
        Validate()
        Me.ZarybneniBindingSource.EndEdit()
        ' This is true only after EndEdit, because an open edit on the current row does not count
        ' as a change yet.
        If Me.ZarybneniDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub ZaznamyZarybneni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On Mono an empty date or number box would otherwise be read as a value or not at all.
        PrazdnaPoleJakoNull(Me)
        ' Letopocet also becomes the Rok default for new rows in BindingNavigatorAddNewItem_Click.
        Me.Text = "Záznamy zarybnění na rok " & Letopocet

        ' Nastaveni Ryby
        Dim con As New OleDbConnection
        Dim constr1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim constr2 As String = "Data Source = " & AdresaDatabaze
        con.ConnectionString = constr1 & constr2

        Try
            ZarybneniBindingSource.DataMember = "Zarybneni"
            TableAdapterManager.ZarybneniTableAdapter = ZarybneniTableAdapter

            ZarybneniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

            Dim MyAdapter As New OleDb.OleDbDataAdapter(SQLZarybneni, ZarybneniTableAdapter.Connection)
            ' The shared query is filled directly instead of through the adapter's own Fill, so
            ' the rows match those that GetCurrentRowInDB reloads.
            MyAdapter.Fill(Me.ZarybneniDataSet.Zarybneni)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try

        Try
            ' Only rows with KodRyby above zero are listed, in the order the query returns them.
            Dim adp As New OleDbDataAdapter("SELECT Ryba FROM CiselnikRybUlovky WHERE KodRyby > 0", con)
            Dim dt As New DataTable
            Dim cnt As Long
            adp.Fill(dt)
            RybaComboBox.Items.Clear()
            For cnt = 0 To dt.Rows.Count - 1
                RybaComboBox.Items.Add(dt.Rows(cnt).Item("Ryba"))
            Next
        Catch ex As Exception
            MsgBox("Nemohu načíst číselník ryb!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub ZarybneniBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles ZarybneniBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        ' Deletion needs two answers: No to the first prompt stops it, and Yes to the inverted
        ' second prompt also stops it.
        If MsgBox("Chystáte se odstranit záznam zarybnění! Skutečně odstranit (smazat)?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Exit Sub
        Else
            ' This only marks the row deleted in the dataset; the database row goes on the next
            ' save.
            ZarybneniBindingSource.RemoveCurrent()
        End If

    End Sub

    Private Sub RybaComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RybaComboBox.KeyPress
        'Nedovolím vypisovat text přímo do COMBA tak, jak je to ve Windows defaultní!
        e.Handled = True
    End Sub

    Private Sub VekComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles VekComboBox.KeyPress
        ' Typing stays allowed here, unlike RybaComboBox, where every key press is swallowed.
        e.Handled = False
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' Navázání na globální proměnnou pro letopočet
        Me.ZarybneniDataSet.Tables(0).Columns("Rok").DefaultValue = Letopocet
    End Sub

    Private Sub ZaznamyZarybneni_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' It is cleared first so that a failure from an earlier save attempt does not block this
        ' close.
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub FiltrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrToolStripMenuItem.Click
        Me.Close()
        ' If FormClosing cancelled the close, the form is not disposed, and the filter form is not
        ' opened.
        If Not IsDisposed Then Exit Sub
        CisloSestavy = 911
        FiltrZarybnovaciPlan.Show()
    End Sub

    Private Sub TiskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskToolStripMenuItem.Click
        FiltrTiskZarybnění.Show()
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles _
    PodrevirTextBox.KeyDown, RevirTextBox.KeyDown, RybaCenaTextBox.KeyDown, RybaComboBox.KeyDown, RybaKGTextBox.KeyDown, RybaKSTextBox.KeyDown, VekComboBox.KeyDown, DatumTextBox.KeyDown
        ' Posun focusu na dalsi teckovaci pole (tzv. Tagovane pole) ve formulari - vzdy na dalsi v poradi / podobne jako u DBase aplikace.
        Dim vyrobekKontrola = CType(sender, Control)
        ' The Tag is converted to Integer, so each handled control's Tag must hold a number; focus
        ' cycles over tags 10 to 17.
        Dim CisloKontrolnihoTextboxu As Integer = vyrobekKontrola.Tag

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' For example, Down on tag 17 wraps to 10 and Up on tag 10 wraps to 17. Any other key
            ' leaves the number unchanged, so the same box is refocused.
            If CisloKontrolnihoTextboxu = 17 Then
                CisloKontrolnihoTextboxu = 10
            Else
                CisloKontrolnihoTextboxu += 1
            End If
        End If

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If CisloKontrolnihoTextboxu = 10 Then
                CisloKontrolnihoTextboxu = 17
            Else
                CisloKontrolnihoTextboxu -= 1
            End If
        End If

        ' This looks up the single control in GroupBox1 whose Tag equals the new number.
        Dim cary As Control = GroupBox1.Controls.OfType(Of Control)().SingleOrDefault(Function(XX As Control) XX.Tag = CisloKontrolnihoTextboxu)
        cary.Focus()
        ' Only the navigation keys are marked handled; other keys still reach the control.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub ZarybneniBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles ZarybneniBindingSource.ListChanged
        ' Only a newly added row that is still new moves the position, so items added by a refill
        ' or merge are left alone.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(ZarybneniBindingSource(e.NewIndex), DataRowView).IsNew Then ZarybneniBindingSource.Position = e.NewIndex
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
