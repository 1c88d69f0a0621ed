Public Class BrigadyDetail
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' Validate and EndEdit push the edit still in progress into the table; without them the
        ' last typed value is not saved.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.BrigadyBindingSource.EndEdit()
        Try
            Me.BrigadyTableAdapter.Update(Me.KartyClenuDataSet.Brigady)
            KartyClenu.AktualizujData(False)

            If AktivaceParametr1 = False Then
                DoplneniDat()
            Else
                SmazaniDat()
            End If


            LabelUlozeno.Visible = True
            ' Refresh paints the label now, because Sleep blocks the UI thread before it could
            ' repaint.
            LabelUlozeno.Refresh()
            Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False

        Catch ex As DBConcurrencyException
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private Sub ZavriTo()
        Validate()
        Me.BrigadyBindingSource.EndEdit()

        'Kontrola, zda jsou v DataSetu nějaké změny
        If KartyClenuDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?",
                       Global.Microsoft.VisualBasic.MsgBoxStyle.YesNo) = Global.Microsoft.VisualBasic.MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If


    End Sub


    Private Sub BrigadyBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrigadyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub BrigadyDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Text = "Brigády " & Letopocet & " člena " & PrenosClena

        ' New rows from the navigator take the current member and year, with "---" placeholders.
        Me.KartyClenuDataSet.Tables("Brigady").Columns("IDClena").DefaultValue = HledanyClenID
        Me.KartyClenuDataSet.Tables("Brigady").Columns("FormaPlneni").DefaultValue = "práce"
        Me.KartyClenuDataSet.Tables("Brigady").Columns("Misto").DefaultValue = "---"
        Me.KartyClenuDataSet.Tables("Brigady").Columns("Prace").DefaultValue = "---"
        Me.KartyClenuDataSet.Tables("Brigady").Columns("Kontroloval").DefaultValue = "---"
        Me.KartyClenuDataSet.Tables("Brigady").Columns("Rok").DefaultValue = Letopocet


        Dim PripojeniDatabaze As New OleDb.OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DatabazeAdresa As String = "Data Source = " & AdresaDatabaze
        PripojeniDatabaze.ConnectionString = Provider & DatabazeAdresa

        'Bindování na položky datagridu
        Try
            Me.KartyClenuDataSet.Brigady.Clear()
            Me.BrigadyBindingSource.DataMember = "Brigady"
            Me.BrigadyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' OLE DB parameters are positional, so the values must be added in the order Rok, then
            ' IDClena.
            Dim BrigadyDA As New OleDb.OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = ? AND IDClena = ? ORDER BY Datum DESC", Me.BrigadyTableAdapter.Connection)
            BrigadyDA.SelectCommand.Parameters.AddWithValue("?", Letopocet)
            BrigadyDA.SelectCommand.Parameters.AddWithValue("?", HledanyClenID)
            BrigadyDA.Fill(Me.KartyClenuDataSet.Brigady)
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy brigád!")
        End Try

        'Naplňování comboboxu MistoComboBox
        Dim dotaz As String = "SELECT MistoPrace FROM CiselnikMistoPrace"
        Dim mistoDA As New OleDb.OleDbDataAdapter(dotaz, PripojeniDatabaze)
        Dim mistoDT As New DataTable
        mistoDA.Fill(mistoDT)
        ' This removes the designer's "---" item, so "---" appears only if the lookup table holds
        ' it.
        MistoComboBox.Items.Clear()

        For i = 0 To mistoDT.Rows.Count - 1
            MistoComboBox.Items.Add(mistoDT.Rows(i).Item("MistoPrace"))
        Next

        'Naplňování comboboxu KontrolovalComboBox
        dotaz = "SELECT Kontroloval FROM CiselnikKontroloval"
        Dim kontrolovalDA As New OleDb.OleDbDataAdapter(dotaz, PripojeniDatabaze)
        Dim kontrolovalDT As New DataTable
        kontrolovalDA.Fill(kontrolovalDT)
        KontrolovalComboBox.Items.Clear()

        For i = 0 To kontrolovalDT.Rows.Count - 1
            KontrolovalComboBox.Items.Add(kontrolovalDT.Rows(i).Item("Kontroloval"))
        Next

        'Naplňování comboboxu PraceComboBox
        dotaz = "SELECT Prace FROM CiselnikPrace"
        Dim praceDA As New OleDb.OleDbDataAdapter(dotaz, PripojeniDatabaze)
        Dim praceDT As New DataTable
        praceDA.Fill(praceDT)
        PraceComboBox.Items.Clear()

        For i = 0 To praceDT.Rows.Count - 1
            PraceComboBox.Items.Add(praceDT.Rows(i).Item("Prace"))
        Next

    End Sub

    ''' <summary>
    ''' Swallowing every key press means a value can only be picked from the list, not typed.
    ''' </summary>
    Private Sub ComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FormaPlneniComboBox.KeyPress, KontrolovalComboBox.KeyPress, MistoComboBox.KeyPress, PraceComboBox.KeyPress
        'Vypne interní našeptávač
        e.Handled = True
    End Sub

    Private Sub BrigadyDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub PohybFocusu(ByVal sender As Object, e As KeyEventArgs) Handles DatumTextBox.KeyDown, HodinyTextBox.KeyDown, FormaPlneniComboBox.KeyDown, MistoComboBox.KeyDown, PraceComboBox.KeyDown, KontrolovalComboBox.KeyDown

        Dim FocusSender As Control = DirectCast(sender, Control)

        ' Tag holds a string such as "10" and converts implicitly here, so it must stay numeric.
        Dim focusTag As Integer = FocusSender.Tag

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' Wraps from the last field (15) back to the first (10); the Up/Left branch wraps the
            ' other way.
            If focusTag = 15 Then focusTag = 10 Else focusTag += 1
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If focusTag = 10 Then focusTag = 15 Else focusTag -= 1
        End If

        ' Each field's Tag (10–15) sets its place in the arrow and Enter focus cycle. Every
        ' control in GroupBox1 matched here must have a unique numeric Tag, or this lookup fails.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = focusTag).Focus()
            e.Handled = True
        End If


    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub BrigadyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BrigadyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(BrigadyBindingSource(e.NewIndex), DataRowView).IsNew Then BrigadyBindingSource.Position = e.NewIndex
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
    Private Sub ZapisVyber(sender As Object, e As EventArgs) Handles FormaPlneniComboBox.SelectionChangeCommitted, MistoComboBox.SelectionChangeCommitted, PraceComboBox.SelectionChangeCommitted, KontrolovalComboBox.SelectionChangeCommitted
        CType(sender, ComboBox).Text = CStr(CType(sender, ComboBox).SelectedItem)
    End Sub
End Class
