Imports System.Data.OleDb

Public Class CiselnikRS

    Dim TempCiselnikRSDataTable As CiselnikRSDataSet.CiselnikRSDataTable = New CiselnikRSDataSet.CiselnikRSDataTable()

    Private Sub UpdateDatabase()
        ' Tato metoda provede kontrolu existence původních dat před jejich aktualizací
        ' pokud během editace uživatele do db přibudou změny, je navázaná kontrola připravena.

        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        ' EndEdit pushes the pending edit from the bound controls into the DataTable, so Update
        ' sees the last field the user changed.
        CiselnikRSBindingSource.EndEdit()
        ' http://msdn.microsoft.com/en-us/library/ms171921.aspx   

        Dim response As DialogResult

        Try
            Me.CiselnikRSTableAdapter.Update(Me.CiselnikRSDataSet.CiselnikRS)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh paints the label right away, because Sleep then blocks the UI thread for one
            ' second and no paint message would run before it is hidden again.
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            Dim cr As CiselnikRSDataSet.CiselnikRSRow = ex.Row
            response = MessageBox.Show(CreateMessage(cr), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch e As Exception
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & e.ToString)
        End Try

    End Sub

    Private Function CreateMessage(ByVal cr As CiselnikRSDataSet.CiselnikRSRow) As String
        ' http://msdn.microsoft.com/en-us/library/ms171921.aspx
        ' Get the current values in the database.
        Dim CurrentRowInDB As CiselnikRSDataSet.CiselnikRSRow
        CurrentRowInDB = GetCurrentRowInDB(cr)

        ' Default on the freshly filled row is its Current value, the state now in the database.
        CreateMessage = "Aktuální stav databáze: " & If(CurrentRowInDB Is Nothing, "(záznam odstraněn)", GetRowData(CurrentRowInDB, DataRowVersion.Default)) & vbCrLf & "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf & "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "(záznam odstraněn)", GetRowData(cr, DataRowVersion.Current)) & vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As CiselnikRSDataSet.CiselnikRSRow) As CiselnikRSDataSet.CiselnikRSRow
        ' http://msdn.microsoft.com/en-us/library/ms171921.aspx

        ' The form's own query, so the merge brings in no rows its filter left out.
        TempCiselnikRSDataTable.Clear()
        Dim radkyVDatabazi As OleDbDataAdapter = New OleDbDataAdapter(SQLCiselnikRS, CiselnikRSTableAdapter.Connection)
        radkyVDatabazi.Fill(TempCiselnikRSDataTable)
        GetCurrentRowInDB = TempCiselnikRSDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))
    End Function

    Private Function GetRowData(ByVal custRow As CiselnikRSDataSet.CiselnikRSRow, ByVal RowVersion As DataRowVersion) As String
        ' Tato metoda prostou zjisti obsah radku v definovane podobe
        ' http://msdn.microsoft.com/en-us/library/ms171921.aspx

        Dim buffer As String = ""
        Dim i As Integer
        Dim TotalC As Integer

        With custRow
            TotalC = custRow.Table.Columns.Count - 1

            For i = 0 To TotalC
                buffer &= custRow.Item(i, RowVersion).ToString & " "
            Next
        End With
        Return buffer
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case DialogResult.Yes
                ' uloží původní, změněná data
                Me.CiselnikRSDataSet.CiselnikRS.Merge(TempCiselnikRSDataTable, True)
                UpdateDatabase()
            Case DialogResult.No
                ' Without preserveChanges the database values overwrite the user's edits in the
                ' row.
                Me.CiselnikRSDataSet.CiselnikRS.Merge(TempCiselnikRSDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        CiselnikRSBindingSource.EndEdit()
        If Me.CiselnikRSDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub CiselnikRSBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikRSBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' nastaveni default hodnot pro sloupec Pusobnost
        Me.CiselnikRSDataSet.Tables(0).Columns("Pusobnost").DefaultValue = "místní"
        ' Mono's binding cannot turn an empty text into a number, so it keeps the focus in the field
        ' and refuses to close the window; an empty number field stands for no value, as in .NET.
        For Each pole In {CisloRSTextBox, PlatiOdTextBox, PlatiDoTextBox}
            AddHandler pole.DataBindings(0).Parse, Sub(s, a) If CStr(a.Value) = "" Then a.Value = DBNull.Value
        Next

        Dim nactiDataCon As OleDbConnection = New OleDbConnection()
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze
        nactiDataCon.ConnectionString = Provider & Zdroj


        Try

            Me.CiselnikRSTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Dim nactiData As OleDbDataAdapter = New OleDbDataAdapter(SQLCiselnikRS, Me.CiselnikRSTableAdapter.Connection)
            nactiData.Fill(CiselnikRSDataSet.CiselnikRS)

        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' The navigator's DeleteItem is Nothing, so only this handler deletes. RemoveCurrent only
    ''' marks the row; the database changes on the next save.
    ''' </summary>
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click


        If MsgBox("Chystáte se odstranit záznam člena rybářské stráže!" & vbCr &
                  vbCr &
                  "POZOR, záznam v číselníku doporučujeme ponechat i v případě, kdy člen RS ukončil činnost. Důvodem je možná existence záznamů jeho kontrol v minulosti. Pokud záznam odstraníte, odstraníte zároveň i možnost provedení statistiky jeho činnosti v minulosti!" & vbCr &
                  vbCr &
                  "Chcete přesto záznam tohoto člena RS odstranit z číselníku členů RS?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' kontrola, zda uzivatel myslel s rozhodnutim o odstraneni vůbec vazne
        If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr &
                  "Pokud kliknete na << Ne >>, bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub

        ' Vsechny promenne OK, lze provest odstraneni z bindingsource:
        CiselnikRSBindingSource.RemoveCurrent()
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles PusobnostComboBox.KeyDown, CisloRSTextBox.KeyDown, JmenoRSTextBox.KeyDown, PlatiOdTextBox.KeyDown, PlatiDoTextBox.KeyDown, PoznamkaTextBox.KeyDown
        ' Tags "10" to "15" are set in the designer and give the arrow order; they must stay
        ' unique within GroupBox1 for SingleOrDefault.
        Dim aktivPrvek As Integer = CType(sender, Control).Tag
        Dim line As Integer = aktivPrvek Mod 10
        Dim col As Integer = aktivPrvek - line
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right, Keys.Down
                ' Moving past the last field wraps to the first, and back from the first wraps to
                ' the last.
                If aktivPrvek = 15 Then
                    aktivPrvek = 10
                Else
                    aktivPrvek += 1
                End If
            Case Keys.Left, Keys.Up
                If aktivPrvek = 10 Then
                    aktivPrvek = 15
                Else
                    aktivPrvek -= 1
                End If
            Case Else
                Exit Sub
        End Select

        GroupBox1.Controls.OfType(Of Control).Where(Function(XX) XX.Tag = aktivPrvek).SingleOrDefault.Focus()
        e.Handled = True
    End Sub

    Private Sub PusobnostComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PusobnostComboBox.KeyPress
        ' Typed characters are dropped, so the scope can only be picked from the list.
        e.Handled = True
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikRSBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikRSBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikRSBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
