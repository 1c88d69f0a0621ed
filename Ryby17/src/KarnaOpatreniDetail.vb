' Loads the KarnaOpatreni rows whose IDClena equals HledanyClenID into the bound dataset table,
' newest Datum first, and saves edits back through KarnaOpatreniTableAdapter. When a save hits a
' concurrency conflict, the member's rows are read again into TempKarnaOpatreniDataTable and the
' user sees the database, original and requested values. The user then either forces the edit or
' takes the database values. Closing the form offers to save pending changes and keeps the form
' open if the save throws any error other than a conflict. Arrow and Enter keys move focus in a
' cycle among the text boxes by their Tag numbers.
Imports System.Data.OleDb
Public Class KarnaOpatreniDetail

    ''' <summary>
    ''' Holds the member's rows as read again during a conflict. GetCurrentRowInDB fills it and
    ''' ProcessDialogResult then merges it, so those two must run in that order.
    ''' </summary>
    Private TempKarnaOpatreniDataTable As New KartyClenuDataSet.KarnaOpatreniDataTable
    ''' <summary>
    ''' Set only by the general error branch of UpdateDatabase and reset by FormClosing, which
    ''' cancels the close while it is True. A declined conflict leaves it False.
    ''' </summary>
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' Validate and EndEdit push an unfinished text box edit into the row; without them the
        ' last typed value would not be saved.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        KarnaOpatreniBindingSource.EndEdit()
        Try
            KarnaOpatreniTableAdapter.Update(KartyClenuDataSet.KarnaOpatreni)
            KartyClenu.AktualizujData(False)
            LabelUlozeno.Visible = True
            ' Refresh paints the label now, because Sleep below blocks the UI thread for one
            ' second and no paint would happen until it ends.
            LabelUlozeno.Refresh()
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            Dim response As DialogResult = MessageBox.Show(CreateMessage(ex.Row), _
                "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As KartyClenuDataSet.KarnaOpatreniRow) As String
        Return "Stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf & _
               "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf & _
               "Požadovaná změna: " & GetRowData(cr, DataRowVersion.Current) & vbCrLf & _
               "Chcete data uložit, i když byla data během vaší editace změněna?"
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As KartyClenuDataSet.KarnaOpatreniRow) As KartyClenuDataSet.KarnaOpatreniRow
        Dim radkyVDatabazi As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM KarnaOpatreni WHERE IDClena = ? ORDER BY Datum DESC", KarnaOpatreniTableAdapter.Connection)
        radkyVDatabazi.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
        ' Cleared first so rows from an earlier conflict do not stay and get merged again.
        TempKarnaOpatreniDataTable.Clear()
        radkyVDatabazi.Fill(TempKarnaOpatreniDataTable)
        ' The ID comes from the Original version because a deleted row has no Current one.
        ' FindByID returns Nothing when the row is gone from the database, and GetRowData shows
        ' that as an empty string.
        Return TempKarnaOpatreniDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))
    End Function

    Private Function GetRowData(ByVal custRow As KartyClenuDataSet.KarnaOpatreniRow, ByVal RowVersion As DataRowVersion) As String
        Dim RowString As String = ""
        ' An added row has no Original version and a deleted row has no Current one, so these
        ' cases give an empty string instead of an exception.
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return RowString
        For i As Integer = 0 To custRow.Table.Columns.Count - 1
            RowString &= custRow(i, RowVersion).ToString() & " "
        Next
        Return RowString
    End Function

    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case Windows.Forms.DialogResult.Yes
                ' With preserveChanges True the local current values stay and the originals take
                ' the database values, so the next concurrency check passes and the edit
                ' overwrites. UpdateDatabase may then raise the dialog again.
                KartyClenuDataSet.KarnaOpatreni.Merge(TempKarnaOpatreniDataTable, True)
                UpdateDatabase()
            Case Windows.Forms.DialogResult.No
                ' Without preserving changes the database values replace the local row, so the
                ' user's edit is dropped.
                KartyClenuDataSet.KarnaOpatreni.Merge(TempKarnaOpatreniDataTable)
                MsgBox("Uložení dat bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        KarnaOpatreniBindingSource.EndEdit()
        ' Asks only when something is pending, so closing an unedited form saves nothing.
        If KartyClenuDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub KarnaOpatreniBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles KarnaOpatreniBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub KarnaOpatreniDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rows added through the navigator thus get the current member's ID without it being
        ' typed.
        KartyClenuDataSet.KarnaOpatreni.Columns("IDClena").DefaultValue = HledanyClenID
        GroupBox1.Text = "Kárná opatření člena " + PrenosClena
        ' Mono parses an empty date box as 1.1.0001; empty means no date, as on .NET.
        AddHandler PlatiDoTextBox.DataBindings("Text").Parse, Sub(s, a) If CStr(a.Value) = "" Then a.Value = DBNull.Value

        Dim con As New OleDbConnection
        Dim prov As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim sou As String = "Data Source = " + AdresaDatabaze
        con.ConnectionString = prov + sou
        Try
            ' Cleared so rows of a previously shown member do not remain next to the new ones.
            Me.KartyClenuDataSet.KarnaOpatreni.Clear()
            KarnaOpatreniBindingSource.DataMember = "KarnaOpatreni"
            ' Set before the adapter below is built on this same connection, which loading and
            ' saving share.
            Me.KarnaOpatreniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " + AdresaDatabaze
            Dim radkyKarnychOPatreni As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM KarnaOpatreni WHERE IDClena = ? ORDER BY Datum DESC", KarnaOpatreniTableAdapter.Connection)
            radkyKarnychOPatreni.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
            radkyKarnychOPatreni.Fill(KartyClenuDataSet.KarnaOpatreni)
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy karných opatření!")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OdkladTextBox.Text = "bez odkladu"
        ' Written into the row at once, as Mono's EndEdit does not read a box that never had the focus.
        OdkladTextBox.DataBindings("Text").WriteValue()
    End Sub


    Private Sub KarnaOpatreniDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Reset on each close attempt so an earlier failed save does not keep the form open.
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles PlatiDoTextBox.KeyDown, DuvodTextBox.KeyDown, DatumTextBox.KeyDown, OdkladTextBox.KeyDown, OpatreniTextBox.KeyDown, OrganTextBox.KeyDown
        ' Tags 10 to 15 order the six boxes. For example, Down on Tag 15 wraps to 10, and Up on
        ' Tag 12 goes to 11.
        Dim cislo As Integer = CInt(DirectCast(sender, Control).Tag)
        Dim PoziceText As Integer = cislo Mod 10
        Dim SouradniceText As Integer = cislo - PoziceText
        Select Case e.KeyCode
            Case Keys.Down, Keys.Right, Keys.Enter
                If cislo = 15 Then
                    cislo = 10
                Else
                    cislo += 1
                End If
            Case Keys.Up, Keys.Left
                If cislo = 10 Then
                    cislo = 15
                Else
                    cislo -= 1
                End If
            Case Else
                Exit Sub
        End Select
        ' Each tag from 10 to 15 must belong to exactly one control in GroupBox1, since
        ' SingleOrDefault throws when two match.
        Dim dalsiPrvek As Control = GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = cislo)
        dalsiPrvek.Focus()
        ' Marking the key handled stops the text box from also moving its caret or acting on
        ' Enter.
        e.Handled = True
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub KarnaOpatreniBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles KarnaOpatreniBindingSource.ListChanged
        ' IsNew limits this to a row started by AddNew, so rows that appear through Fill or Merge
        ' leave the position alone.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(KarnaOpatreniBindingSource(e.NewIndex), DataRowView).IsNew Then KarnaOpatreniBindingSource.Position = e.NewIndex
    End Sub
End Class
