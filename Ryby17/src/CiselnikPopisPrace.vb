Public Class CiselnikPopisPrace

    Dim TempPopisPraceDataTable As New PopisPraceDataSet.CiselnikPraceDataTable
    Dim UlozeniSelhalo As Boolean = False

    Private Sub UpdateDatabase()
        ' Ulož změny do databáze. 
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        CiselnikPraceBindingSource.EndEdit()

        Try
            CiselnikPraceTableAdapter.Update(Me.PopisPraceDataSet.CiselnikPrace)
            LabelUlozeno.Visible = True
            ' Refresh paints the label now, because Sleep blocks the UI thread and no paint
            ' message would run before it hides again.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException

            Dim dr As DialogResult = MessageBox.Show(CreateMessage(CType(ex.Row, PopisPraceDataSet.CiselnikPraceRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(dr)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCr & ex.Message)
        End Try

    End Sub

    Private Function CreateMessage(ByVal cr As PopisPraceDataSet.CiselnikPraceRow) As String
        Return "Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) + vbCrLf +
        "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) + vbCrLf +
        "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "(smazání záznamu)", GetRowData(cr, DataRowVersion.Current)) +
         vbCrLf + "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function


    Private Function GetCurrentRowInDB(ByVal RowWithError As PopisPraceDataSet.CiselnikPraceRow) As PopisPraceDataSet.CiselnikPraceRow

        ' Tento kod nahradí Row.Row.. který má nastaveny nové hodnoty načtením dat z databáze na kterou ukazuje CiselnikPraceTableAdapter
        Dim r As PopisPraceDataSet.CiselnikPraceRow
        ' ClearBeforeFill is set on this adapter, so the table holds only the latest database
        ' state on each conflict.
        Me.CiselnikPraceTableAdapter.Fill(TempPopisPraceDataTable)
        r = CType(TempPopisPraceDataTable.Rows.Find(If(RowWithError.RowState = DataRowState.Deleted, RowWithError("ID", DataRowVersion.Original), RowWithError.ID)), PopisPraceDataSet.CiselnikPraceRow)


        Return r

    End Function

    Private Function GetRowData(ByVal custRow As PopisPraceDataSet.CiselnikPraceRow, ByVal RowVersion As DataRowVersion) As String
        Dim sb As String = ""
        If custRow Is Nothing Then Return "(záznam byl smazán)"

        ' Jednoduchá funkce vracející všechna data ve zvolené datovém řádku.
        Dim i As Integer
        For i = 0 To custRow.Table.Columns.Count - 1
            sb += custRow(i, RowVersion).ToString + " "
        Next


        Return sb
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        ' Podle zadání uživatele vlastní aplikace vykoná daný úkon - přepiš změny v datech, uprav změněná data...
        Select Case response
            Case System.Windows.Forms.DialogResult.Yes

                ' Merging with preserveChanges True keeps the user's edited values but takes the
                ' database values as the original version, so the next Update passes the
                ' concurrency check and overwrites the newer data. If the data changed again in
                ' the meantime, the user is asked again.
                Me.PopisPraceDataSet.CiselnikPrace.Merge(TempPopisPraceDataTable, True)
                UpdateDatabase()
                Exit Select

            Case System.Windows.Forms.DialogResult.No

                ' Without preserveChanges the database values replace both versions of matching
                ' rows, so the user's edits to those rows are discarded.
                Me.PopisPraceDataSet.CiselnikPrace.Merge(TempPopisPraceDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
                Exit Select

        End Select
    End Sub

    Private Sub ZavriTo()
        ' Tady využiju toho, že sem uložím data do databáze ještě před tím než se tahle tabulka zavře
        Me.Validate()
        Me.CiselnikPraceBindingSource.EndEdit()
        ' This check runs after EndEdit so that an edit still in progress counts as a change.
        If Me.PopisPraceDataSet.HasChanges() Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = vbYes Then
                UpdateDatabase()
            End If
        End If
    End Sub


    Private Sub CiselnikPraceBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikPraceBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikPopisPrace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CiselnikPraceBindingSource.DataMember = "CiselnikPrace"
            ' The database path is set here at run time, before the first Fill.
            CiselnikPraceTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & Module1.AdresaDatabaze
            CiselnikPraceTableAdapter.Fill(Me.PopisPraceDataSet.CiselnikPrace)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub CiselnikPopisPrace_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikPraceBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikPraceBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikPraceBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
