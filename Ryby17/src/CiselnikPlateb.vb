Option Explicit On

Public Class CiselnikPlateb

    ''' <summary>
    ''' Holds a fresh copy of the database rows for resolving conflicts.
    ''' </summary>
    Private TempCiselnikPlatebDataTable As New CiselnikPlatebDataSet.CiselnikPlatbyDataTable

    Private UlozeniSelhalo As Boolean = False

    Private Sub UpdateDatabase()
        ' Pushes pending edits from the bound controls into the row, so Update sees the last
        ' edited field.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        CiselnikPlatbyBindingSource.EndEdit()
        Try
            CiselnikPlatbyTableAdapter.Update(Me.CiselnikPlatebDataSet.CiselnikPlatby)
            LabelUlozeno.Visible = True
            ' Refresh paints the label before Sleep blocks the UI thread for one second.
            LabelUlozeno.Refresh()
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch dbcException As System.Data.DBConcurrencyException
            Dim response As DialogResult
            response = MessageBox.Show(CreateMessage(CType(dbcException.Row,
                        CiselnikPlatebDataSet.CiselnikPlatbyRow)), _
                        "Varování: Původní data byla před uložení změněna!",
                        MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch E1 As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." + vbCr +
            "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCrLf & E1.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As CiselnikPlatebDataSet.CiselnikPlatbyRow) As String
        Dim DbRow As CiselnikPlatebDataSet.CiselnikPlatbyRow = GetCurrentRowInDB(cr)
        CreateMessage = "Aktuální stav databáze: " & If(DbRow Is Nothing, "(záznam v databázi neexistuje)", GetRowData(DbRow, Data.DataRowVersion.Default)) & vbCrLf
        CreateMessage = CreateMessage & "Původní data v databázi: " & GetRowData(cr, Data.DataRowVersion.Original) & vbCrLf
        CreateMessage = CreateMessage & "Požadovaná změna: " & If(cr.RowState = DataRowState.Deleted, "(smazání záznamu)", GetRowData(cr, Data.DataRowVersion.Current)) & vbCrLf
        CreateMessage = CreateMessage & "Chcete data uložit, i když byla data během vaší editace změněna?"
        Return CreateMessage
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As CiselnikPlatebDataSet.CiselnikPlatbyRow) _
                                       As CiselnikPlatebDataSet.CiselnikPlatbyRow
        CiselnikPlatbyTableAdapter.Fill(TempCiselnikPlatebDataTable)

        Return CType(TempCiselnikPlatebDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)), CiselnikPlatebDataSet.CiselnikPlatbyRow)
    End Function

    Private Function GetRowData(ByVal custRow As CiselnikPlatebDataSet.CiselnikPlatbyRow, _
                                ByVal RowVersion As DataRowVersion) As String
        Dim Retval As String = ""

        Dim i As Integer
        For i = 0 To custRow.Table.Columns.Count - 1
            Retval &= custRow(i, RowVersion).ToString & " "
        Next
        Return Retval
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                'Uložení změn
                Me.CiselnikPlatebDataSet.CiselnikPlatby.Merge(TempCiselnikPlatebDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                'Zrušení uložení
                Me.CiselnikPlatebDataSet.CiselnikPlatby.Merge(TempCiselnikPlatebDataTable)
                MsgBox("Uložení dta bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        CiselnikPlatbyBindingSource.EndEdit()
        ' If the user declines, the changes are lost when the form closes.
        If Me.CiselnikPlatebDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", vbYesNo) = vbYes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub CiselnikPlatbyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CiselnikPlatbyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub CiselnikPlateb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono's binding cannot turn an empty text into a number, so it keeps the focus in the field
        ' and refuses to close the window; an empty amount stands for no value, as in .NET.
        AddHandler CastkaTextBox.DataBindings(0).Parse, Sub(s, a) If CStr(a.Value) = "" Then a.Value = DBNull.Value
        Try
            Me.CiselnikPlatbyBindingSource.DataMember = "CiselnikPlatby"
            ' The connection string must be set before any Fill.
            Me.CiselnikPlatbyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

            CiselnikPlatbyTableAdapter.Fill(Me.CiselnikPlatebDataSet.CiselnikPlatby)
            'Výběr platných plateb pro výpočet roku
            CiselnikPlatbyTableAdapter.Adapter.SelectCommand.CommandText =
                "SELECT * FROM CiselnikPlatby WHERE PlatnostRok = " & Letopocet & " ORDER BY TextPopis"
            CiselnikPlatbyTableAdapter.Fill(Me.CiselnikPlatebDataSet.CiselnikPlatby)
        Catch E1 As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & E1.Message)
        End Try
    End Sub

    Private Sub PohybComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PohybComboBox.KeyPress
        ' Swallowing typed characters means Pohyb can only be set by picking a listed item.
        e.Handled = True
    End Sub

    Private Sub CiselnikPlateb_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub ZavřítToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ZavriTo()
    End Sub

    Private Sub PrevodNaNovyRokToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrevodNaNovyRokToolStripMenuItem.Click
        KopieRokuCiselnikuPlateb.Show()
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' New rows take the current year, which the read-only PlatnostRokLabel1 then shows.
        Me.CiselnikPlatebDataSet.Tables(0).Columns.Item("PlatnostRok").DefaultValue = Letopocet
    End Sub

    ''' <summary>
    ''' Moves focus among the three fields by their Tag (10, 11, 12), wrapping at the ends. For
    ''' example, Tag "11" plus Enter gives 12, which is CastkaTextBox. Other keys leave the position
    ''' as is, so focus stays put.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextTextBox.KeyDown, CastkaTextBox.KeyDown, PohybComboBox.KeyDown
        'Focus - pohyb mezi jednotlivými Text Boxy na základě klávesy ENTER
        Dim PoziceTextbox As Integer = CInt(CType(sender, Control).Tag)
        Dim Textbox As Integer = PoziceTextbox Mod 10
        Dim Radek As Integer = PoziceTextbox - Textbox

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right, Keys.Down
                If PoziceTextbox = 12 Then
                    PoziceTextbox = 10
                Else
                    PoziceTextbox += 1
                End If
            Case Keys.Left, Keys.Up
                If PoziceTextbox = 10 Then
                    PoziceTextbox = 12
                Else
                    PoziceTextbox -= 1
                End If
        End Select
        ' Each tag value must belong to exactly one control in GroupBox1, or SingleOrDefault
        ' throws.
        Dim PotrebnyControl = (From XX In GroupBox1.Controls.OfType(Of Control)()
                Where XX.Tag = PoziceTextbox).SingleOrDefault
        PotrebnyControl.Focus()
        e.Handled = (PoziceTextbox <> CInt(CType(sender, Control).Tag))
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub CiselnikPlatbyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles CiselnikPlatbyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CiselnikPlatbyBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons do not validate the focused field before they act, as .NET's do, so
    ''' its pending edit is written into the row here first (this runs before the navigator's own handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
    End Sub

    ''' <summary>
    ''' Mono leaves a list's text as it was when the item picked is the one the list had selected
    ''' already; the picked item is put into the text here, so that it is saved.
    ''' </summary>
    Private Sub ZapisVyber(sender As Object, e As EventArgs) Handles PohybComboBox.SelectionChangeCommitted
        CType(sender, ComboBox).Text = CStr(CType(sender, ComboBox).SelectedItem)
    End Sub
End Class
