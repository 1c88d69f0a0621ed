''' <summary>
''' Edits the CiselnikUrady table of a typed DataSet through a BindingSource and navigator, loading
''' and saving it with a table adapter over a Jet OLE DB connection. Saves come from the save button
''' and from closing, and both run through UpdateDatabase. On a concurrency conflict, UpdateDatabase
''' refills TempUradyDataTable from the database and shows the database, original and requested
''' values. Depending on the answer, it then merges that table and retries, or merges and discards
''' the edits. The flag UlozeniSelhalo carries a failed save from UpdateDatabase back to FormClosing
''' so the close can be cancelled.
''' </summary>
Public Class CiselnikUrady
   ''' <summary>
   ''' Scratch copy of the database table, refilled each time a conflict is reported and then merged
   ''' into the bound table.
   ''' </summary>
   Dim TempUradyDataTable As New UradyDataSet.CiselnikUradyDataTable
   ''' <summary>
   ''' Reset at the start of each close and set only by the general error path of UpdateDatabase; a
   ''' concurrency conflict leaves it False.
   ''' </summary>
   Dim UlozeniSelhalo As Boolean


   Private Sub UpdateDatabase()

      ' Writing the focused control's bindings (Mono's Validate does nothing) and EndEdit push a
      ' pending text box edit into the row, otherwise Update would not see it.
      ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
      CiselnikUradyBindingSource.EndEdit()
      Try
         ' Update sends inserts, updates and deletes; a row whose original values no longer match
         ' the database raises DBConcurrencyException for that row.
         Me.CiselnikUradyTableAdapter.Update(Me.UradyDataSet.CiselnikUrady)
         LabelUlozeno.Visible = True
         ' The label is repainted explicitly because Sleep blocks the UI thread for one second, so
         ' the message loop could not paint it.
         LabelUlozeno.Refresh()
         System.Threading.Thread.Sleep(1000)
         LabelUlozeno.Visible = False
      Catch e As DBConcurrencyException
         Dim cr = CType(e.Row, UradyDataSet.CiselnikUradyRow)
         Dim responce As DialogResult = MessageBox.Show(CreateMessage(cr), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
         ' Answering Yes calls UpdateDatabase again, so a fresh conflict asks again.
         ProcessDialogResult(responce)
      Catch ex As Exception
         UlozeniSelhalo = True
         MsgBox("Chyba při pokusu o uložení dat..." & vbCr & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCrLf & ex.Message)
      End Try

   End Sub

   Private Function CreateMessage(cr As UradyDataSet.CiselnikUradyRow) As String
      Dim dbRow = GetCurrentRowInDB(cr)
      ' A conflicting row missing from the refreshed table means another user deleted it.
      Return "Stav databáze: " & If(dbRow Is Nothing, "(záznam byl smazán)", GetRowData(dbRow, DataRowVersion.Default)) & vbCrLf &
             "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf &
             "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "(smazání záznamu)", GetRowData(cr, DataRowVersion.Current)) & vbCrLf &
             "Chcete data uložit, i když byla data během vaší editace změněna?"
   End Function

   Private Function GetCurrentRowInDB(RowWithError As UradyDataSet.CiselnikUradyRow) As UradyDataSet.CiselnikUradyRow
      CiselnikUradyTableAdapter.Fill(TempUradyDataTable)
      ' The Original ID is used because deleted rows have only that version. Find relies on the
      ' table's primary key.
      GetCurrentRowInDB = CType(TempUradyDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)), UradyDataSet.CiselnikUradyRow)
   End Function

   Private Function GetRowData(custRow As UradyDataSet.CiselnikUradyRow, RowVersion As DataRowVersion) As String
      Dim tempStr As String = ""

      For i = 0 To custRow.Table.Columns.Count - 1
         ' Each column value is followed by a space, so two columns 5 and "Praha" give "5 Praha ".
         tempStr &= custRow.Item(i, RowVersion).ToString & " "
      Next

      Return tempStr
   End Function

   Private Sub ProcessDialogResult(response As DialogResult)
      Select Case response
         Case DialogResult.Yes
            ' Keeps local current values but takes original values from the database, so the
            ' retried Update's concurrency check matches the stored row.
            UradyDataSet.CiselnikUrady.Merge(TempUradyDataTable, True)
            UpdateDatabase()
         Case DialogResult.No
            ' Without preserving changes, the database values overwrite the local edits.
            UradyDataSet.CiselnikUrady.Merge(TempUradyDataTable)
            MsgBox("Uložení dat bylo zrušeno!")
      End Select
   End Sub

   Private Sub ZavriTo()
      Me.Validate()
      CiselnikUradyBindingSource.EndEdit()
      ' Answering No discards unsaved changes; a failed save keeps the form open.
      If UradyDataSet.HasChanges Then
         If (MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo)) = vbYes Then
            UpdateDatabase()
         End If

      End If
   End Sub

   Private Sub CiselnikUradyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikUradyBindingNavigatorSaveItem.Click
      UpdateDatabase()
   End Sub

   Private Sub CiselnikUrady_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Try
         Me.CiselnikUradyBindingSource.DataMember = "CiselnikUrady"
         CiselnikUradyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
         ' An empty or missing file ends up in the catch below, and the form stays open with no
         ' rows.
         Me.CiselnikUradyTableAdapter.Fill(Me.UradyDataSet.CiselnikUrady)
      Catch ex As Exception
         MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
      End Try
   End Sub

   Private Sub CiselnikUrady_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
      ' Cleared first, so only a failure during this close cancels it.
      UlozeniSelhalo = False
      ZavriTo()
      If UlozeniSelhalo Then e.Cancel = True
   End Sub

   ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
   Private Sub CiselnikUradyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikUradyBindingSource.ListChanged
      If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikUradyBindingSource.Position = e.NewIndex
   End Sub

   Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs)
      MsgBox("Je připraveno odstranění tohoto záznamu z číselníku. Opravdu odstranit?", MsgBoxStyle.YesNo)
   End Sub

   ''' <summary>
   ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
   ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
   ''' </summary>
   Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
      ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
   End Sub
End Class
