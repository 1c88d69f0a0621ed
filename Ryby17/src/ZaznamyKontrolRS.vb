' Shows and edits the KontrolyRS records of the active year (Letopocet), loaded from the Jet
' database at AdresaDatabaze with the query SQLKontrolyRS and bound through
' KontrolyRSBindingSource. UpdateDatabase writes changes back through the table adapter, and Zmena
' looks up names in lookup tables for the numbers typed into the boxes. On closing, ZavriTo asks
' whether to save unsaved changes. If that save fails with a general error, UpdateDatabase sets
' UlozeniSelhalo, and FormClosing reads it to keep the form open.
Imports System.Threading
Imports System.Data.OleDb

Public Class ZaznamyKontrolRS
    ''' <summary>
    ''' Reset to False at the start of each FormClosing and set to True only by the general catch in
    ''' UpdateDatabase, so a concurrency failure does not keep the form open.
    ''' </summary>
    Private UlozeniSelhalo As Boolean
    Private Sub UpdateDatabase()    'Uložení dat do databáze
        ' Mono's Validate and EndEdit take no value from the controls; validating every control
        ' writes each bound value into the record before it is saved.
        Me.ValidateChildren(ValidationConstraints.None)
        ' Commits the pending edit of the current row into the DataTable; without it Update would
        ' not see the last typed change.
        KontrolyRSBindingSource.EndEdit()
        Try
            ' Sends added, modified and deleted rows to the database; on success the label is
            ' shown for one second.
            Me.KontrolyRSTableAdapter.Update(Me.KontrolyRSDataSet.KontrolyRS)
            LabelUlozeno.Visible = True
            ' The label must be painted before Sleep blocks the UI thread, or it would never
            ' appear.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch DBException As System.Data.DBConcurrencyException
            ' This branch leaves UlozeniSelhalo False, so a close in progress still goes ahead.
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private Sub ZavriTo()
        'Uzavření formu a ošetření vnášení změn do databáze
        Me.Validate()
        KontrolyRSBindingSource.EndEdit()
        ' HasChanges counts the current row's edit only because EndEdit ran just before.
        If KontrolyRSDataSet.HasChanges() Then
            ' Answering No skips saving and lets the form close with the changes dropped.
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", vbYesNo) = vbYes Then
                UpdateDatabase()
            End If
        End If
    End Sub

    Private Sub KontrolyRSBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles KontrolyRSBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub ZaznamyKontrolRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On Mono an empty date or number box would otherwise be read as a value or not at all.
        PrazdnaPoleJakoNull(Me)
        Me.Text = "Záznamy kontrol RS za rok " & Letopocet
        Dim DatabazoveSpojeni As New OleDbConnection
        Dim CastA As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim CastB As String = "Data Source = " & AdresaDatabaze
        DatabazoveSpojeni.ConnectionString = CastA & CastB
        Try
            ' Clearing first makes the table hold only the rows returned by this query, even when
            ' the form is loaded again.
            Me.KontrolyRSDataSet.KontrolyRS.Clear()
            KontrolyRSBindingSource.DataMember = "KontrolyRS"
            ' The table adapter gets the same database file, so later saves go to the file that
            ' was read.
            Me.KontrolyRSTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' Rows are filled by a separate adapter over SQLKontrolyRS, while the generated table
            ' adapter is used only for saving.
            Dim AdapterKontrolyRS As OleDbDataAdapter = New OleDbDataAdapter(SQLKontrolyRS, Me.KontrolyRSTableAdapter.Connection)
            AdapterKontrolyRS.Fill(Me.KontrolyRSDataSet.KontrolyRS)
        Catch ex As Exception
            ' After a failure the exception text is shown before the general message, and the form
            ' stays open with an empty table.
            MsgBox(ex.ToString)
            MsgBox("Nepodařilo se otevřít záznamy kontrol rybářské stráže!")
        End Try
    End Sub

    Private Sub FiltrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrToolStripMenuItem.Click
        Me.Close()
        ' Close runs FormClosing. If the save failed there, the close is cancelled and the form is
        ' not disposed, so the filter form is not opened.
        If Not IsDisposed Then Exit Sub
        FiltrKontrolRS.Show()
    End Sub

    Private Sub ZaznamyKontrolRS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        ' Cancelling keeps the form open so the user can correct the data and save again.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub Zmena()
        Dim DatabazoveSpojeni As New OleDbConnection
        Dim CastA As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim CastB As String = "Data Source = " & AdresaDatabaze
        DatabazoveSpojeni.ConnectionString = CastA & CastB

        Dim xnazev, xcislo As Long
        Try
            ' Text is converted to Long implicitly. Empty or non-numeric text throws and gives 0.
            xcislo = RevirTextBox.Text
        Catch ex As Exception
            xcislo = 0
        End Try
        ' Only numbers strictly between the two bounds are looked up. For example, 12 shows "není
        ' v seznamu" without a query.
        If xcislo > 400000 And xcislo < 4500000 Then
            Dim Prikaz_ToFind1 As New OleDbDataAdapter("SELECT Cislo, Nazev FROM CiselnikReviru WHERE Cislo = " & xcislo, DatabazoveSpojeni)
            Dim DataTableRevir As New DataTable
            Prikaz_ToFind1.Fill(DataTableRevir)
            If DataTableRevir.Rows.Count = 0 Then
                LabelRevirNazev.Text = "není v seznamu"
            Else
                LabelRevirNazev.Text = DataTableRevir.Rows(0)("Nazev")
            End If
        Else
            LabelRevirNazev.Text = "není v seznamu"
        End If

        Try
            ' Unlike the first box, this number is queried with no range check, including 0 after
            ' a failed conversion.
            xcislo = CisloRSTextBox.Text
        Catch ex As Exception
            xcislo = 0
        End Try
        Dim Prikaz_ToFind2 As New OleDbDataAdapter("SELECT JmenoRS FROM CiselnikRS WHERE CisloRS = " & xcislo, DatabazoveSpojeni)
        Dim DataTableRyba As New DataTable
        Prikaz_ToFind2.Fill(DataTableRyba)
        If DataTableRyba.Rows.Count = 0 Then
            LabelClenRS.Text = "není v seznamu"
        Else
            LabelClenRS.Text = DataTableRyba.Rows(0)("JmenoRS")
        End If

        Try
            ' The member number comes from a label bound to the record, not from an editable box.
            xnazev = IDClenaLabel1.Text
        Catch ex As Exception
            xnazev = 0
        End Try
        Dim Prikaz_ToFind4 As New OleDbDataAdapter("SELECT Jmeno, Prijmeni, DatumNarozeni, Legitimace FROM Cleni WHERE Legitimace = " & xnazev, DatabazoveSpojeni)
        Dim DataTableClen2 As New DataTable
        Prikaz_ToFind4.Fill(DataTableClen2)
        If DataTableClen2.Rows.Count = 0 Then
            LabelIDClena.Text = "není v seznamu"
        Else
            ' Shows the first matching member's first name, surname and birth date.
            LabelIDClena.Text = DataTableClen2.Rows(0)("Jmeno") & " " & DataTableClen2.Rows(0)("Prijmeni") & ", " & DataTableClen2.Rows(0)("DatumNarozeni")
        End If

    End Sub

    Private Sub DatumTextBox_TextChanged(sender As Object, e As EventArgs) Handles DatumTextBox.TextChanged
        Try
            ' CDate parses by the current culture. Empty or unparsable text throws and reports a
            ' format error.
            If CDate(DatumTextBox.Text).Year = Letopocet Then
                LabelDatum.Text = ""
            Else
                LabelDatum.Text = "Datum neodpovídá aktivnímu roku " & Letopocet & "!"
            End If
        Catch ex As Exception
            LabelDatum.Text = "Chybný formát data"
        End Try
    End Sub

    Private Sub ZavřítToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZavřítToolStripMenuItem.Click
        ' Closing raises FormClosing, which asks about saving changes.
        Me.Close()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        ' Two confirmations are needed. The first must not be No, and the second must not be Yes,
        ' so answering No to the second deletes.
        If MsgBox("Chystáte se odstranit záznam kontroly RS! Opravdu odstranit?", vbYesNo) <> vbNo Then
            If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr &
                           "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", vbYesNo) <> vbYes Then
                ' Only marks the row deleted in the DataTable; the database loses it when
                ' UpdateDatabase runs.
                KontrolyRSBindingSource.RemoveCurrent()
            End If
        End If
    End Sub

    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles CisloRSTextBox.KeyDown, DatumTextBox.KeyDown, RevirTextBox.KeyDown
        ' Each box's Tag holds its position from 10 to 12. Forward keys wrap 12 to 10 and back
        ' keys wrap 10 to 12; for example, Up in the box tagged 10 focuses 12.
        Dim Souradnice As Integer = CType(sender, Control).Tag
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down) Then
            If Souradnice = 12 Then
                Souradnice = 10
            Else
                Souradnice += 1
            End If
        End If
        If (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up) Then
            If Souradnice = 10 Then
                Souradnice = 12
            Else
                Souradnice -= 1
            End If
        End If
        ' For keys other than the arrows and Enter, Souradnice is unchanged, so the same box is
        ' focused again.
        GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = Souradnice).Focus()
        ' Marking the navigation keys handled stops the box from also processing them.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' Defaults apply to rows created after this assignment, so a new record gets IDClena 0 and
        ' the active year in Rok.
        KontrolyRSDataSet.Tables("KontrolyRS").Columns("IDClena").DefaultValue = 0
        KontrolyRSDataSet.Tables("KontrolyRS").Columns("Rok").DefaultValue = Letopocet
    End Sub

    Private Sub KontrolyRSBindingSource_CurrentChanged(sender As Object, e As EventArgs) Handles KontrolyRSBindingSource.CurrentChanged
        Try
            ' These labels are read from columns of the current row rather than queried. When
            ' Current is Nothing or a column is absent, the catch clears all three.
            LabelClenRS.Text = CType(KontrolyRSBindingSource.Current, DataRowView)("JmenoRS").ToString
            LabelRevirNazev.Text = CType(KontrolyRSBindingSource.Current, DataRowView)("NazevReviru").ToString
            LabelIDClena.Text = CType(KontrolyRSBindingSource.Current, DataRowView)("Clen").ToString
        Catch ex As Exception
            LabelClenRS.Text = ""
            LabelRevirNazev.Text = ""
            LabelIDClena.Text = ""
        End Try
    End Sub

    Private Sub ZmenaNaFormulari(sender As Object, e As EventArgs) Handles CisloRSTextBox.TextChanged, RevirTextBox.TextChanged, InfoToolStripMenuItem.Click
        ' Runs on every keystroke in either box, so the three lookups are queried each time. The
        ' Info menu item refreshes the member label too.
        Zmena()
    End Sub

    Private Sub DoplnUdajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DoplnUdajToolStripMenuItem.Click
        ' The form is opened modelessly with Show, so this form stays usable while it is open.
        NajdiCisloIDRS.Show()
    End Sub

    ''' <summary>
    ''' Mono keeps the position where it was when a record is added to a list that has rows; the new
    ''' record becomes the current one, as the navigator makes it on Windows.
    ''' </summary>
    Private Sub KontrolyRSBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles KontrolyRSBindingSource.ListChanged
        ' IsNew is true only for a row created by AddNew and not yet committed, so other added
        ' rows do not move the position.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(KontrolyRSBindingSource(e.NewIndex), DataRowView).IsNew Then KontrolyRSBindingSource.Position = e.NewIndex
    End Sub

    ''' <summary>
    ''' Mono's navigator buttons take no value from the boxes before they move or add, as .NET's do,
    ''' so the values are written into the record here first (this runs before the navigator's own
    ''' handler).
    ''' </summary>
    Private Sub ZapisPole(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click, BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ' ValidationConstraints.None validates every child control, including hidden or disabled
        ' ones, so each bound value is written.
        ValidateChildren(ValidationConstraints.None)
    End Sub
End Class
