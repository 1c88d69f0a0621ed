Option Explicit On
Option Strict On
Public Class CiselnikSkupinyClenu
    ''' <summary>
    ''' Holds a fresh database snapshot for conflict handling. Each Fill clears it first because the
    ''' adapter has ClearBeforeFill set.
    ''' </summary>
    Private TempSkupinyClenuDataTable As New SkupinyClenuDataSet.CiselnikSkupinyClenuDataTable
    Private UlozeniSelhalo As Boolean
    Private Sub UpdateDatabase()
        UlozeniSelhalo = False
        ' This and EndEdit push a pending text box edit into the row. Without them, that edit
        ' would be missing from Update and HasChanges.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        CiselnikSkupinyClenuBindingSource.EndEdit()


        Try
            CiselnikSkupinyClenuTableAdapter.Update(Me.SkupinyClenuDataSet.CiselnikSkupinyClenu)

            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh paints the label right away, because Sleep blocks the UI thread and a plain
            ' Visible change would not be drawn before it is hidden again.
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            Dim response As DialogResult
            'Display message box to user notifying them of the database conflict.
            response = System.Windows.Forms.MessageBox.Show(CreateMessage(CType(ex.Row, SkupinyClenuDataSet.CiselnikSkupinyClenuRow)), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." + Chr(13) + "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" + Chr(13) + ex.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As SkupinyClenuDataSet.CiselnikSkupinyClenuRow) As String
        'Create a string containing original, current and database row data.
        Dim dbRow As SkupinyClenuDataSet.CiselnikSkupinyClenuRow = GetCurrentRowInDB(cr)
        Return "Aktuální stav databáze: " & If(dbRow Is Nothing, "(záznam smazán)", GetRowData(dbRow, DataRowVersion.Default)) & Chr(13) & Chr(10) &
         "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & Chr(13) & Chr(10) &
         "Požadovaná změna: " & If(cr.HasVersion(DataRowVersion.Current), GetRowData(cr, DataRowVersion.Current), "(záznam smazán)") & Chr(13) & Chr(10) &
         "Chcete data uložit, i když byla data během vaší editace změněna?"

    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As SkupinyClenuDataSet.CiselnikSkupinyClenuRow) As SkupinyClenuDataSet.CiselnikSkupinyClenuRow
        'Gets the current database values for the row with an error.
        'Copy database values into a temp table so the dataset 
        'remains with its original values for the failed update 

        CiselnikSkupinyClenuTableAdapter.Fill(TempSkupinyClenuDataTable)
        Return CType(TempSkupinyClenuDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)), SkupinyClenuDataSet.CiselnikSkupinyClenuRow)
    End Function

    Private Function GetRowData(ByVal custRow As SkupinyClenuDataSet.CiselnikSkupinyClenuRow, ByVal RowVersion As DataRowVersion) As String
        'Display values from the designated row version.

        Dim buf As String = ""
        ' Joins every column of the given version with spaces, for example "3 Junior ".
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            buf = buf & custRow.Item(i, RowVersion).ToString & " "
        Next
        Return buf

    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        'Handle the user response to the update conflict

        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' Proved "přepis"
                'Update DB with current data
                Me.SkupinyClenuDataSet.CiselnikSkupinyClenu.Merge(TempSkupinyClenuDataTable, True)

                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Without preserveChanges, the database values overwrite the user's edits for the
                ' merged rows, so the rejected changes are discarded.
                Me.SkupinyClenuDataSet.CiselnikSkupinyClenu.Merge(TempSkupinyClenuDataTable)
                MsgBox("Uložení dta bylo zrušeno!")

        End Select

    End Sub


    Private Sub ZavriTo()
        Me.Validate()
        CiselnikSkupinyClenuBindingSource.EndEdit()

        If SkupinyClenuDataSet.HasChanges() Then

            ' Answering No still lets the form close, and the unsaved changes are dropped.
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub CiselnikMistoPrace_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True

    End Sub

    Private Sub CiselnikSkupinyClenuBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikSkupinyClenuBindingNavigatorSaveItem.Click
        UpdateDatabase()

    End Sub

    Private Sub CiselnikSkupinyClenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.CiselnikSkupinyClenuBindingSource.DataMember = "CiselnikSkupinyClenu"
            Me.CiselnikSkupinyClenuTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " + AdresaDatabaze
            Me.CiselnikSkupinyClenuTableAdapter.Fill(Me.SkupinyClenuDataSet.CiselnikSkupinyClenu)

            Me.CiselnikSkupinyClenuTableAdapter.Adapter.SelectCommand.CommandText = "SELECT * FROM CiselnikSkupinyClenu ORDER BY SkupinaClenu"
            ' The new command text stays on the adapter, so later Fill calls, including the
            ' conflict snapshot, also return rows sorted by SkupinaClenu.
            Me.CiselnikSkupinyClenuTableAdapter.Fill(Me.SkupinyClenuDataSet.CiselnikSkupinyClenu)


        Catch ex As Exception

            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" + Chr(13) + Chr(10) + ex.Message)

        End Try
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit záznam číselníku! Jednou pro vždy. Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim PripojeniDB As New System.Data.OleDb.OleDbConnection
        Dim zacatekRetezce = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim stredRetezce = "Data Source = " + AdresaDatabaze
        PripojeniDB.ConnectionString = zacatekRetezce + stredRetezce

        ' OLE DB parameters are positional, so the 12 placeholders must match the 12 values added
        ' for 2014 to 2025. The parameter names are ignored.
        Dim sql = "SELECT Prijmeni FROM Cleni WHERE " +
                "Skupina2014=? OR " +
                "Skupina2015=? OR " +
                "Skupina2016=? OR " +
                "Skupina2017=? OR " +
                "Skupina2018=? OR " +
                "Skupina2019=? OR " +
                "Skupina2020=? OR " +
                "Skupina2021=? OR " +
                "Skupina2022=? OR " +
                "Skupina2023=? OR " +
                "Skupina2024=? OR " +
                "Skupina2025=?"

        Dim da As New OleDb.OleDbDataAdapter(sql, PripojeniDB)
        For rok As Integer = 2014 To 2025
            da.SelectCommand.Parameters.AddWithValue("Skupina" & rok, Me.SkupinaClenuTextBox.Text)
        Next

        Dim dt As New DataTable

        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            MsgBox("Tato skupina je použita nejméně u jednoho člena. Nelze ji proto odstranit!")
            Exit Sub
        End If

        If MsgBox("Opravdu chcete tuto skupinu odstranit (smazat) z databáze skupin členů?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' This only marks the row as deleted in the dataset. The database row is deleted on the
        ' next save or on close.
        Me.CiselnikSkupinyClenuBindingSource.RemoveCurrent()
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikSkupinyClenuBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikSkupinyClenuBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikSkupinyClenuBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub
End Class
