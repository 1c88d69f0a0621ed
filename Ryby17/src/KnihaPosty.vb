''' <summary>
''' Edits the Posta table of letters in a bound form. On load it fills PostaDataSet.Posta through
''' the SQLPosta query, and every save, whether from the navigator button or on closing, goes
''' through UpdateDatabase. A save that hits a concurrency conflict refills TempPostaDataTable and
''' shows the database, original and edited values. The user then either keeps the edits on top of
''' the database values and saves again, or takes the database values and drops the edits.
''' UlozeniSelhalo carries a failed save from UpdateDatabase to FormClosing, which then keeps the
''' form open.
''' </summary>
Public Class KnihaPosty

    Private Sub UpdateDatabase()
        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        Me.ValidateChildren(ValidationConstraints.None)
        Me.PostaBindingSource.EndEdit()

        Try
            Me.PostaTableAdapter.Update(Me.PostaDataSet.Posta)
            LabelUlozeno.Visible = True
            ' Refresh paints the label at once, because the Sleep below blocks the UI thread and
            ' no paint message would be handled before the label is hidden again.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            ' The row in the exception is the one whose original values no longer match the
            ' database; the Yes/No answer decides in ProcessDialogResult whether it is saved
            ' anyway.
            Dim Response As DialogResult = MessageBox.Show(CreateMessage(CType(ex.Row, PostaDataSet.PostaRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(Response)

        Catch generalException As System.Exception
            ' Only this branch sets the flag, so after a concurrency conflict answered No the form
            ' still closes.
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & generalException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Holds the database's current rows between GetCurrentRowInDB and the merge in
    ''' ProcessDialogResult, so the message and the merge use the same snapshot.
    ''' </summary>
    Private TempPostaDataTable As New PostaDataSet.PostaDataTable

    Private UlozeniSelhalo As Boolean

    Private Function CreateMessage(ByVal cr As PostaDataSet.PostaRow) As String
        ' A deleted row has no Current version, so for a deletion the requested change is left
        ' empty.
        CreateMessage = "Aktuální stav databáze: " _
                    & GetRowData(GetCurrentRowInDB(cr),
                                 DataRowVersion.Default) _
                    & vbCrLf _
                    & "Původní data v databázi: " _
                    & GetRowData(cr, DataRowVersion.Original) _
                    & vbCrLf _
                    & "Požadovaná změna: " _
                    & If(cr.RowState = DataRowState.Deleted, "", GetRowData(cr, DataRowVersion.Current)) _
                    & vbCrLf _
                    & "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As PostaDataSet.PostaRow) As PostaDataSet.PostaRow
        ' TempPostaDataTable is refilled with the form's own query on every conflict and keeps the
        ' fresh rows for the merge in ProcessDialogResult, so no filtered-out letters come in.
        TempPostaDataTable.Clear()
        Dim PostaAdapterTemp As New OleDb.OleDbDataAdapter(SQLPosta, PostaTableAdapter.Connection)
        PostaAdapterTemp.Fill(TempPostaDataTable)
        ' The original ID is used because a deleted row can only be read through its Original
        ' version; if the database no longer has the row, FindByID gives Nothing and GetRowData
        ' reports it as removed.
        GetCurrentRowInDB = TempPostaDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))
    End Function

    Private Function GetRowData(ByVal custRow As PostaDataSet.PostaRow, ByVal RowVersion As DataRowVersion) As String
        Dim tempString As String = ""
        If custRow Is Nothing Then
            Return "(záznam byl z databáze odstraněn)"
        End If
        ' Every column of the chosen version is joined with a trailing space, e.g. ID 5 and Obsah
        ' "Faktura" give "5 Faktura ...".
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            tempString &= custRow(i, RowVersion).ToString & " "
        Next
        GetRowData = tempString
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case DialogResult.Yes
                ' With preserveChanges the local edits stay as current values while the original
                ' values are taken from the database, so the repeated UpdateDatabase no longer
                ' conflicts unless the row changed again in the meantime.
                Me.PostaDataSet.Posta.Merge(TempPostaDataTable, True)
                UpdateDatabase()
            Case DialogResult.No
                ' Without preserveChanges the database values overwrite the local row, which
                ' discards the user's edits.
                Me.PostaDataSet.Posta.Merge(TempPostaDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        ' Pending edits must be committed first, or HasChanges would miss the record still being
        ' edited.
        Me.PostaBindingSource.EndEdit()

        If Me.PostaDataSet.HasChanges Then
            Dim Otazka = MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo)
            If Otazka = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If

    End Sub


    Private Sub PostaBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles PostaBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub KnihaPosty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On Mono an empty date or number box would otherwise be read as a value or not at all.
        PrazdnaPoleJakoNull(Me)
        Dim OleConnection As New OleDb.OleDbConnection

        ' Vytvoření řetězce ConnectionString

        Dim CSProvider As String
        CSProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim CSDataSource As String
        CSDataSource = "Data Source = " & AdresaDatabaze
        OleConnection.ConnectionString = CSProvider + CSDataSource

        ' Test otevření spojení

        Try
            ' Clearing first keeps a repeated load from adding the same letters twice.
            Me.PostaDataSet.Posta.Clear()
            PostaBindingSource.DataMember = "Posta"
            PostaTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

            Dim PostaAdapterTemp As New OleDb.OleDbDataAdapter(SQLPosta, PostaTableAdapter.Connection)
            ' Filling through SQLPosta loads only the letters that query selects, the same set
            ' GetCurrentRowInDB reloads on a conflict.
            PostaAdapterTemp.Fill(PostaDataSet.Posta)

        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy pošty!" & Chr(13) & Chr(10) & ex.ToString)
        End Try

        'Nastavení vchozích hodnot pro nový záznam

        Me.PostaDataSet.Tables(0).Columns("Dorucena").DefaultValue = True
        ' These defaults are given to each row created through the navigator's add button.
        Me.PostaDataSet.Tables(0).Columns("Odeslana").DefaultValue = False
        Me.PostaDataSet.Tables(0).Columns("Vyrizeno").DefaultValue = False
        Me.PostaDataSet.Tables(0).Columns("ZpusobDoruceni").DefaultValue = "Obyčejně"
        Me.PostaDataSet.Tables(0).Columns("Postovne").DefaultValue = 0
        ' The year is read once at load, so later changes to Letopocet do not reach new rows until
        ' the form is loaded again.
        Me.PostaDataSet.Tables(0).Columns("RokSkartace").DefaultValue = Letopocet

    End Sub

    Private Sub ZpusobDoruceniComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ZpusobDoruceniComboBox.KeyPress
        ' Swallowing every typed character keeps the delivery method to the list's entries; arrow
        ' keys still reach PohybFocusu through KeyDown.
        e.Handled = True
    End Sub

    Private Sub FiltrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrToolStripMenuItem.Click
        Me.Close()
        ' Close runs FormClosing, which cancels after a failed save; the form is then not disposed
        ' and the filter form is not opened.
        If Not IsDisposed Then Exit Sub
        FiltrPosty.Show()
    End Sub

    Private Sub KnihaPosty_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Reset on each close attempt so an earlier failure does not block this one.
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles Adresa1TextBox.KeyDown, Adresa2TextBox.KeyDown, Adresa3TextBox.KeyDown, Adresa4TextBox.KeyDown, ArchivCisloTextBox.KeyDown, CJNaseTextBox.KeyDown, CJVaseTextBox.KeyDown, DorucenoTextBox.KeyDown, ObsahTextBox.KeyDown, OsobaTextBox.KeyDown, PostovneTextBox.KeyDown, PSCTextBox.KeyDown, RokSkartaceTextBox.KeyDown, TerminVyrizeniTextBox.KeyDown, ZpusobDoruceniComboBox.KeyDown
        ' Each box's Tag holds its place in a focus cycle from 10 to 24.
        Dim Octis1 As Integer = CInt(CType(sender, Control).Tag)

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' Forward keys wrap from the last place to the first, e.g. Enter on Tag 24 focuses Tag
            ' 10, and Up on Tag 10 focuses Tag 24.
            If Octis1 = 24 Then
                Octis1 = 10
            Else
                Octis1 += 1
            End If
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If Octis1 = 10 Then
                Octis1 = 24
            Else
                Octis1 -= 1
            End If
        End If

        Dim SeznamPrvku As New List(Of Control)

        ' The target control is looked up among the children of GroupBox3 to GroupBox8, searched
        ' through the whole form.
        For I = 3 To 8
            SeznamPrvku.AddRange(CType(Controls.Find("GroupBox" & I, True).SingleOrDefault, GroupBox).Controls.OfType(Of Control))
        Next

        SeznamPrvku.SingleOrDefault(Function(XX) XX.Tag = Octis1).Focus()

        ' Only the navigation keys are marked handled, so the box does not also act on them while
        ' other keys type as usual.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub

    Private Sub TisknoutAdresuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TisknoutAdresuToolStripMenuItem.Click
        ' Without this check, Current would be Nothing when no record is shown.
        If Me.PostaBindingSource.Current Is Nothing Then
            MsgBox("Není dostupná žádná adresa pro tisk!")
            Exit Sub
        End If

        ' The address is taken from the boxes as shown, trimmed, one line per field.
        AdresaDoruceni = Trim(Adresa1TextBox.Text) & Chr(13) & Chr(10) _
                       & Trim(Adresa2TextBox.Text) & Chr(13) & Chr(10) _
                       & Trim(Adresa3TextBox.Text) & Chr(13) & Chr(10) _
                       & Trim(Adresa4TextBox.Text) & Chr(13) & Chr(10) _
                       & Trim(PSCTextBox.Text)
        ' This query reads the saved address of the current record by its ID, so unsaved edits
        ' appear in AdresaDoruceni but not in its result.
        SQLTiskAdresy = "SELECT (Adresa1 & CHR(13) & CHR(10) & Adresa2 & CHR(13) & CHR(10) & Adresa3 & CHR(13) & CHR(10) & Adresa4 & CHR(13) & CHR(10) & PSC) AS AdresaDoruceni FROM Posta WHERE ID = " & CType(Me.PostaBindingSource.Current, DataRowView).Item("ID")
        VolbaObalky.Show()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Copies the delivery date text into the deadline box as it stands, without parsing it.
        Me.TerminVyrizeniTextBox.Text = Me.DorucenoTextBox.Text
    End Sub

    Private Sub VložitAdresuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VložitAdresuToolStripMenuItem.Click

        VložitAdresuDoZaznamu.ShowDialog()

    End Sub

    Private Sub VložitObsahToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VložitObsahToolStripMenuItem.Click
        VlozitObsahDoZaznamu.ShowDialog()

    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub PostaBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles PostaBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(PostaBindingSource(e.NewIndex), DataRowView).IsNew Then PostaBindingSource.Position = e.NewIndex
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
