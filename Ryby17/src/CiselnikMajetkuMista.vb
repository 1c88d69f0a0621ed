Public Class CiselnikMajetkuMista

#Region "Databaze - funkce pro ošetření konfliktu při editaci a uložení dat"
    Private TempCiselnikMajetekMistaDataTable As CiselnikMajetekMistaDataSet.CiselnikMajetekMistaDataTable = New CiselnikMajetekMistaDataSet.CiselnikMajetekMistaDataTable
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' --- Následující 4 řádky slouží k označení / uložení dat v bindingsource a tím je zajištěno jejich
        ' okamžité update v zobrazeném datagridview - jinak by bylo nutné uložené řádky ještě jednou na datagridview dát klik... 
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        ' EndEdit pushes the pending text box edit into the table; otherwise Update misses the
        ' last change.
        CiselnikMajetekMistaBindingSource.EndEdit()
        'update and replace variance data (if required) 
        Try
            ' Update throws DBConcurrencyException when a row's Original values no longer match
            ' the stored row; ex.Row is that row.
            CiselnikMajetekMistaTableAdapter.Update(CiselnikMajetekMistaDataSet.CiselnikMajetekMista)
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh paints the label before Sleep, because Sleep blocks the UI thread for one
            ' second and no paint message runs meanwhile.
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            Dim DialogResponse As DialogResult
            DialogResponse = MessageBox.Show(CreateMessage(ex.Row), _
            "Varování: Původní data byla před uložení změněna!", _
            MessageBoxButtons.YesNo)
            ProcessDialogResult(DialogResponse)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCr & ex.Message)
        End Try
    End Sub
    Private Function CreateMessage(ByVal cr As CiselnikMajetekMistaDataSet.CiselnikMajetekMistaRow) As String
        Dim sMessage As String
        sMessage = "Aktuální stav databáze: " & _
        GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf & _
        "Původní stav databáze: " & _
        GetRowData(cr, DataRowVersion.Original) & vbCrLf & _
        "Požadovaná změna: " & _
        GetRowData(cr, DataRowVersion.Current) & vbCrLf & _
        "Chcete data uložit, i když byla data během vaší editace změněna?"
        Return sMessage
    End Function
    Private Function GetCurrentRowInDB _
        (ByVal RowWithError As CiselnikMajetekMistaDataSet.CiselnikMajetekMistaRow) _
        As CiselnikMajetekMistaDataSet.CiselnikMajetekMistaRow
        ' ClearBeforeFill is True on this adapter, so each conflict reloads the temp table from
        ' scratch rather than piling up rows.
        CiselnikMajetekMistaTableAdapter.Fill(TempCiselnikMajetekMistaDataTable)
        Dim verzeID As DataRowVersion = If(RowWithError.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Default)
        Return DirectCast(TempCiselnikMajetekMistaDataTable.Rows.Find(RowWithError("ID", verzeID)), CiselnikMajetekMistaDataSet.CiselnikMajetekMistaRow)
    End Function
    Private Function GetRowData _
       (ByVal custRow As CiselnikMajetekMistaDataSet.CiselnikMajetekMistaRow, _
        ByVal RowVersion As DataRowVersion) As String
        Dim sData As String = ""
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return sData
        ' Joins every column of the chosen version with a trailing space, e.g. ID 3 and "Sklad"
        ' give "3 Sklad ".
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            sData = sData & custRow(i, RowVersion).ToString & " "
        Next
        Return sData
    End Function
    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case DialogResult.Yes
                'update existing values from the db to the dataset 
                Me.CiselnikMajetekMistaDataSet.CiselnikMajetekMista.Merge(TempCiselnikMajetekMistaDataTable, True)
                'update again... 
                UpdateDatabase()
            Case DialogResult.No
                'change my dataset back to what's in the db 
                Me.CiselnikMajetekMistaDataSet.CiselnikMajetekMista.Merge(TempCiselnikMajetekMistaDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub
#End Region

#Region "Formulář - Vlastnosti, Události atd."

    Private Sub ZavriTo()
        Dim VratimeOdpoved As MsgBoxResult
        ' --- Následující 4 řádky slouží k označení / uložení dat v bindingsource a tím je zajištěno jejich
        ' okamžité update v zobrazeném datagridview - jinak by bylo nutné uložené řádky ještě jednou na datagridview dát klik... 
        Me.Validate()
        CiselnikMajetekMistaBindingSource.EndEdit()
        ' ---- pokud existují nějaké změny v datasetu, zeptám se na update...
        If Me.CiselnikMajetekMistaDataSet.HasChanges Then
            VratimeOdpoved = MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo)
            If VratimeOdpoved = MsgBoxResult.Yes Then UpdateDatabase()
        End If
    End Sub

    Private Sub CiselnikMajetkuMista_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikMajetekMistaBindingNavigatorSaveItem_Click_1(sender As Object, e As EventArgs) Handles CiselnikMajetekMistaBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikMajetkuMista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Přímé načtení dat do datasetu při načtení formu... 
        Try
            Me.CiselnikMajetekMistaBindingSource.DataMember = "CiselnikMajetekMista"
            Me.CiselnikMajetekMistaTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.CiselnikMajetekMistaTableAdapter.Fill(Me.CiselnikMajetekMistaDataSet.CiselnikMajetekMista)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor " & _
                   "Data17.mdb!" & vbNewLine & ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikMajetekMistaBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikMajetekMistaBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikMajetekMistaBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
