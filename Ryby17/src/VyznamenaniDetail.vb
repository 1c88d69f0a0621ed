''' <summary>
''' Lets the user view and edit one member's decorations, with the member given by HledanyClenID, in
''' a form bound to the Vyznamenani table of KartyClenuDataSet. Loading fills that table with only
''' this member's rows, newest date first, and saving pushes edits through VyznamenaniTableAdapter.
''' On a concurrency conflict, the database's rows are read into TempVyznamenaniDataTable and shown
''' beside the user's change. They are then trimmed to this member and merged back, either keeping
''' the user's edits for another save or replacing them. UlozeniSelhalo carries a failed save from
''' UpdateDatabase to FormClosing so that the close is cancelled.
''' </summary>
Public Class VyznamenaniDetail
    ''' <summary>
    ''' Scratch table that GetCurrentRowInDB fills during a conflict and that ProcessDialogResult
    ''' later trims and merges, so the fill must come first.
    ''' </summary>
    Private TempVyznamenaniDataTable As New KartyClenuDataSet.VyznamenaniDataTable
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' Pushes pending edits from the bound controls into the row before saving.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.VyznamenaniBindingSource.EndEdit()
        Try
            Me.VyznamenaniTableAdapter.Update(Me.KartyClenuDataSet.Vyznamenani)
            ' Runs only after the update succeeded, because a failed update jumps to a Catch
            ' first.
            KartyClenu.AktualizujData(False)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Sleep blocks the UI thread, so the Refresh above is what paints the label before the
            ' pause.
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            Dim response As DialogResult
            response = MessageBox.Show(CreateMessage(CType(ex.Row, KartyClenuDataSet.VyznamenaniRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ' Takes the Yes path only if the user accepts overwriting the newer database data.
            ProcessDialogResult(response)
        Catch ex As Exception
            ' Only this general failure marks the save as failed; a concurrency conflict, even if
            ' declined, does not block closing.
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub
    Private Function CreateMessage(cr As KartyClenuDataSet.VyznamenaniRow) As String
        Dim dbRow As KartyClenuDataSet.VyznamenaniRow = GetCurrentRowInDB(cr)
        Return "Stav databáze: " & If(dbRow Is Nothing, "", GetRowData(dbRow, DataRowVersion.Default)) & vbCrLf &
                    "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf &
                    "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "", GetRowData(cr, DataRowVersion.Current)) & vbCrLf &
                    "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function
    Private Function GetCurrentRowInDB(RowWithError As KartyClenuDataSet.VyznamenaniRow) As KartyClenuDataSet.VyznamenaniRow
        Me.VyznamenaniTableAdapter.Fill(TempVyznamenaniDataTable)
        ' A deleted row's current values cannot be read, so its ID is taken from the Original
        ' version; Nothing comes back if another user already removed the row.
        Return TempVyznamenaniDataTable.FindByID(If(RowWithError.RowState = DataRowState.Deleted, RowWithError("ID", DataRowVersion.Original), RowWithError.ID))
    End Function
    Private Function GetRowData(custRow As KartyClenuDataSet.VyznamenaniRow, RowVersion As DataRowVersion) As String
        Dim s As String = ""
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            ' Joins every column of the chosen version, each followed by a space, e.g. ID 5 and
            ' IDClena 7 give "5 7 …".
            s &= custRow(i, RowVersion).ToString & " "
        Next
        Return s
    End Function
    Private Sub PonechRadkyClena()
        ' Keeps only this member's rows in the temp table before it is merged into the view.
        For Each r As DataRow In TempVyznamenaniDataTable.Select("IDClena <> " & HledanyClenID)
            TempVyznamenaniDataTable.Rows.Remove(r)
        Next
    End Sub
    Private Sub ProcessDialogResult(response As DialogResult)
        PonechRadkyClena()
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' With preserveChanges True the user's current values stay while the original
                ' values take the database's, so the repeated Update passes the concurrency check.
                Me.KartyClenuDataSet.Vyznamenani.Merge(TempVyznamenaniDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Without preserving changes the database values overwrite the user's edits.
                Me.KartyClenuDataSet.Vyznamenani.Merge(TempVyznamenaniDataTable)
                MsgBox("Uložení dat bylo zrušeno!")
        End Select
    End Sub
    Private Sub ZavriTo()
        Me.Validate()
        Me.VyznamenaniBindingSource.EndEdit()
        ' Any pending change in the whole dataset triggers the prompt; answering No closes without
        ' saving.
        If Me.KartyClenuDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub VyznamenaniBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles VyznamenaniBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub
    Private Sub VyznamenaniDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rows added through the navigator then belong to this member automatically.
        Me.KartyClenuDataSet.Vyznamenani.Columns("IDClena").DefaultValue = HledanyClenID

        GroupBox1.Text = "Vynamenání člena " & PrenosClena

        Dim ConnectionString_ As String
        ConnectionString_ = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DBConnectionOleDB As System.Data.OleDb.OleDbConnection
        DBConnectionOleDB = New System.Data.OleDb.OleDbConnection
        Dim DBSourceOleDB As String = "Data Source = " & AdresaDatabaze
        DBConnectionOleDB.ConnectionString = ConnectionString_ + DBSourceOleDB

        Try
            ' Clearing first keeps rows from a previously shown member out of the view.
            Me.KartyClenuDataSet.Vyznamenani.Clear()
            VyznamenaniBindingSource.DataMember = "Vyznamenani"
            VyznamenaniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' OLE DB binds the ? placeholder by position, so the parameter's name does not affect
            ' the query.
            Dim VyznamenaniDataAdapter As New OleDb.OleDbDataAdapter("SELECT * FROM Vyznamenani WHERE IDClena = ? ORDER BY Datum DESC", VyznamenaniTableAdapter.Connection)
            VyznamenaniDataAdapter.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
            VyznamenaniDataAdapter.Fill(Me.KartyClenuDataSet.Vyznamenani)
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy vyznamenání!")
        Finally
        End Try
    End Sub
    Private Sub VyznamenaniDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resetting first lets an earlier failed save not block this close.
        UlozeniSelhalo = False
        Call ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub
    Private Sub VyznamenaniComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles VyznamenaniComboBox.KeyPress
        ' Swallows typed characters, so the value changes only by choosing an item.
        e.Handled = True
    End Sub
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles VyznamenaniComboBox.KeyDown, DuvodTextBox.KeyDown, DatumTextBox.KeyDown
        ' This controls keyboard navigation
        Dim ControlTag As Integer = CType(sender, Control).Tag
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' Tags 10 to 12 form a ring, e.g. Down on 11 goes to 12 and Enter on 12 wraps to 10.
            If ControlTag = 12 Then ControlTag = 10 Else ControlTag += 1
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If ControlTag = 10 Then ControlTag = 12 Else ControlTag -= 1
        End If
        ' Other keys leave ControlTag unchanged and refocus the same control; each tag must belong
        ' to exactly one control in GroupBox1.
        GroupBox1.Controls.OfType(Of Control).Where(Function(XX) XX.Tag = ControlTag).SingleOrDefault.Focus()
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub VyznamenaniBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles VyznamenaniBindingSource.ListChanged
        ' IsNew limits this to rows created by AddNew, not rows arriving from a fill or merge.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(VyznamenaniBindingSource(e.NewIndex), DataRowView).IsNew Then VyznamenaniBindingSource.Position = e.NewIndex
    End Sub
End Class
