Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data
Imports System.Linq
''' <summary>
''' TempPrestupkyDataTable holds the latest database copy used to show and resolve save conflicts.
''' </summary>
Public Class ZaznamyPrestupku
    'Formulář převzat z editačního formuláře člena pro jednodušší práci
    Dim TempPrestupkyDataTable As New PrestupkyRSDataSet.PrestupkyDataTable
    Dim UlozeniSelhalo As Boolean
    Private Sub UpdateDatabase()

        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        ValidateChildren(ValidationConstraints.None)

        ' End the edit on the form and the binding source.
        PrestupkyBindingSource.EndEdit()

        ' Update the database.
        ' If a DBConcurrencyException is thrown, process the dialog result
        ' from the MessageBox.
        Try
            PrestupkyTableAdapter.Update(PrestupkyRSDataSet.Prestupky)
            LabelUlozeno.Visible = True
            ' The repaint is forced because the Sleep blocks the UI thread and the label would
            ' otherwise never be drawn.
            LabelUlozeno.Refresh()
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch d As System.Data.DBConcurrencyException
            Dim response As DialogResult
            response = MessageBox.Show(CreateMessage(d.Row), _
            "Varování: Původní data byla před uložení změněna!", _
            MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As PrestupkyRSDataSet.PrestupkyRow) As String

        '  First, get the row from the database that has changes
        '  that conflict with the changes in the dataset.
        Dim currentRow As PrestupkyRSDataSet.PrestupkyRow = _
        GetCurrentRowInDB(cr)

        'Build and return the display string.
        Return "Aktuální stav databáze: " & _
        If(currentRow Is Nothing, "", GetRowData(currentRow, DataRowVersion.Default)) & _
        vbCrLf & "Původní stav databáze: " & _
        GetRowData(cr, DataRowVersion.Original) & _
        vbCrLf & "Požadovaná změna: " & _
        If(cr.RowState = DataRowState.Deleted, "", GetRowData(cr, DataRowVersion.Current)) & _
        vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?"

    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As PrestupkyRSDataSet.PrestupkyRow) As PrestupkyRSDataSet.PrestupkyRow

        '  Summary: retrieve a row from the database that has
        '  values that can replace the current values in the DataSet
        '  when the update encounters an error.
        TempPrestupkyDataTable.Clear()
        Dim OleDbDataAdapter1 As New System.Data.OleDb.OleDbDataAdapter(SQLPrestupky, PrestupkyTableAdapter.Connection)
        OleDbDataAdapter1.Fill(TempPrestupkyDataTable)

        ' Each conflict reloads the rows of the form's own query and replaces the previous
        ' snapshot, so no rows the filter left out come in.
        Return CType(TempPrestupkyDataTable.Rows.Find(RowWithError("ID", If(RowWithError.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current))), PrestupkyRSDataSet.PrestupkyRow)

    End Function

    Private Function GetRowData( _
    ByVal custRow As PrestupkyRSDataSet.PrestupkyRow, _
    ByVal RowVersion As DataRowVersion) _
    As String

        '  Summary: Format a string to display the proposed changes that
        '  are causing a conflict.
        Dim rowData As String = ""
        ' One value per column, in column order, separated by spaces.
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            rowData = rowData & custRow(i, RowVersion).ToString & " "
        Next

        'Return the formatted string.
        Return rowData

    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)

        Select Case response
            Case Windows.Forms.DialogResult.Yes
                '  User chose Yes.
                '  Conflict was caused by another user. Replace user's
                '  original values with current values in the database.
                PrestupkyRSDataSet.Prestupky.Merge(TempPrestupkyDataTable, True)

                '  Since we are saving the original values in the dataset
                '  the original values will be the conflicting values
                '  in the database after the merge. As a result, the next
                '  update will succeed. In this case, it is possible that
                '  the user is unaware that the original values causing the conflict
                '  are being saved.

                ' Update the database again.
                UpdateDatabase()

            Case Windows.Forms.DialogResult.No
                '  User chose no.
                '  Cancel the update. Leave the original values in the dataset.
                '  The next time the data is saved, the changes will be made again
                '  and the error will occur again, unless the original
                '  values are changed.
                PrestupkyRSDataSet.Prestupky.Merge(TempPrestupkyDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub
    Private Sub ZavriTo()
        ' Pending text box edits are committed first so HasChanges sees them.
        Validate()
        PrestupkyBindingSource.EndEdit()
        If Me.PrestupkyRSDataSet.HasChanges() Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub


    Private Sub prestupky_FormClosing(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.FormClosingEventArgs) _
   Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub
    Private Sub PrestupkyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles PrestupkyBindingNavigatorSaveItem.Click
        UpdateDatabase()

    End Sub

    Private Sub ZaznamyPrestupku_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On Mono an empty date or number box would otherwise be read as a value or not at all.
        PrazdnaPoleJakoNull(Me)
        Dim strProvider As String
        Dim strDataSource As String
        Dim cn As New OleDb.OleDbConnection
        strProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        strDataSource = "Data Source = " & AdresaDatabaze
        cn.ConnectionString = strProvider & strDataSource

        Try
            PrestupkyBindingSource.DataMember = "Prestupky"
            TableAdapterManager.PrestupkyTableAdapter = PrestupkyTableAdapter

            ' The adapter's connection is pointed at the same file, so later updates write to
            ' where the rows were loaded from.
            PrestupkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' Rows come from SQLPrestupky rather than the adapter's own query, so the shown set
            ' follows that SQL.
            Dim OleDbDataAdapter1 As New System.Data.OleDb.OleDbDataAdapter(SQLPrestupky, PrestupkyTableAdapter.Connection)
            OleDbDataAdapter1.Fill(PrestupkyRSDataSet.Prestupky)
        Catch ex As Exception
            MsgBox("Nepodařilo se načíst data přestupků!")
            ' After a failed load, adding and deleting are hidden.
            BindingNavigatorAddNewItem.Visible = False
            BindingNavigatorDeleteItem.Visible = False
        End Try

    End Sub

    Private Sub ZavřiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZavřiToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub FiltrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrToolStripMenuItem.Click
        ' Closing first runs the save prompt before the filter form opens.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrPrestupku.Show()
    End Sub

    ''' <summary>
    ''' The navigator's DeleteItem is Nothing in the designer, so this handler is the only path that
    ''' deletes.
    ''' </summary>
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit záznam přestupku! Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The second prompt asks whether to cancel, so only answering No deletes; the row is
        ' removed from the dataset and reaches the database only on the next save.
        If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & _
                  "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then

            PrestupkyBindingSource.RemoveCurrent()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        AkceIdentifikace = "P"c
        IdentifikaceClena.Show()

    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles ReseniPoProjednaniTextBox.KeyDown, SetreniNaMisteTextBox.KeyDown, _
        PopisTextBox.KeyDown, MistoTextBox.KeyDown, HodinaTextBox.KeyDown, DatumTextBox.KeyDown, _
        OsobaTextBox.KeyDown, DatumProjednaniTextBox.KeyDown

        ' Tag holds a string from the designer, so it is converted before the arithmetic.
        Dim akt As Integer = CInt(CType(sender, Control).Tag)

        '---BESTAVČÍ ENTER---
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If akt = 17 Then
                akt = 10
            Else
                akt = akt + 1
            End If
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If akt = 10 Then
                akt = 17
            Else
                akt = akt - 1
            End If
        End If
        ' Tags 10 to 17 on the text boxes set the arrow and Enter order, wrapping from 17 to 10
        ' and back; each value must stay unique in GroupBox1, or SingleOrDefault throws or returns
        ' Nothing.
        GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = akt).Focus()

        '---ZNEPLATNĚNÍ KLAVESOVÉ KOMBINACE---
        e.Handled = (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up)


    End Sub


    Private Sub TiskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiskToolStripMenuItem.Click
        CisloSestavy = 710
        SQLPrestupekTisk = "SELECT * FROM Prestupky WHERE ID = " & CType(PrestupkyBindingSource.Current, DataRowView).Row.Item("ID")
        TiskoveSestavy.Show()
    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub PrestupkyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles PrestupkyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(PrestupkyBindingSource(e.NewIndex), DataRowView).IsNew Then PrestupkyBindingSource.Position = e.NewIndex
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
