Public Class PovolenkyDetail

    Private Sub UpdateDatabase()
        ' Validate and EndEdit push pending control edits into the row so that Update and
        ' HasChanges see them.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.PovolenkyBindingSource.EndEdit()

        Try

            ' Update must succeed before the steps below run, because an exception jumps straight
            ' to Catch.
            Me.PovolenkyTableAdapter.Update(KartyClenuDataSet.Povolenky)

            KartyClenu.AktualizujData(False)

            If AktivaceParametr1 = False Then
                DoplneniDat()
            Else
                SmazaniDat()
            End If

            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()
            ' Refresh paints the label before Sleep, which blocks the UI thread for one second.
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False


        Catch ex As System.Data.DBConcurrencyException
            ' This is caught before the general Exception because it is more specific.
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")


        Catch ex As Exception
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private ZavreniZruseno As Boolean

    Private Sub ZavriTo()
        ZavreniZruseno = False
        Me.Validate()
        Me.PovolenkyBindingSource.EndEdit()
        ' The close is cancelled only when the save fails, so unsaved changes are lost if the user
        ' answers No.
        If KartyClenuDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
                ZavreniZruseno = KartyClenuDataSet.HasChanges
            End If
        End If
    End Sub

    Private Sub PovolenkyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles PovolenkyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub PovolenkyDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GroupBox1.Text = "Povolenky " & Letopocet & " člena " & PrenosClena

        'Nastavení defaultních hodnot v nové povolence
        With KartyClenuDataSet.Tables("Povolenky")
            ' New rows get this member and year, so they match the filter used when loading.
            .Columns("IDClena").DefaultValue = HledanyClenID
            .Columns("Drzitel").DefaultValue = PrenosPovolenkaDrzitel
            .Columns("Legitimace").DefaultValue = PrenosPovolenkaLegitimace
            .Columns("Adresa").DefaultValue = PrenosPovolenkaAdresa
            .Columns("DatumNarozeni").DefaultValue = PrenosPovolenkaDatumNarozeni
            .Columns("Vraceno").DefaultValue = False
            .Columns("ListekCislo").DefaultValue = PrenosPovolenkaListekCislo
            .Columns("ListekVydal").DefaultValue = PrenosPovolenkaListekVydal
            .Columns("ListekPlatnost").DefaultValue = PrenosPovolenkaListekPlatnost
            ' Keeps at most the first 30 characters.
            .Columns("ZMO").DefaultValue = Mid(LicenceUzivatel, 1, 30)
            .Columns("Host").DefaultValue = False
            .Columns("Rok").DefaultValue = Letopocet
        End With

        Dim objExcelConn As New System.Data.OleDb.OleDbConnection

        Dim ConnectionString As String
        Dim Provider As String
        Dim DataSource As String

        Provider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource = "Data Source = " & AdresaDatabaze
        ConnectionString = Provider & DataSource

        'připojení k databázovému zdroji
        objExcelConn.ConnectionString = ConnectionString

        Try
            ' Clearing stops rows from an earlier load being merged with this one.
            KartyClenuDataSet.Povolenky.Clear()
            Me.PovolenkyBindingSource.DataMember = "Povolenky"
            Me.PovolenkyTableAdapter.Connection.ConnectionString =
                "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

            Dim PovolenkyTableAdapterDataAdapterSQL As New System.Data.OleDb.OleDbDataAdapter(
            "SELECT * FROM Povolenky WHERE Rok = ? AND IDClena = ? ORDER BY DatumVydani",
            PovolenkyTableAdapter.Connection)
            ' OleDb parameters are positional, so the Add order must match the order of the ?
            ' marks.
            PovolenkyTableAdapterDataAdapterSQL.SelectCommand.Parameters.Add("Rok", System.Data.OleDb.OleDbType.Integer).Value = Letopocet
            PovolenkyTableAdapterDataAdapterSQL.SelectCommand.Parameters.Add("IDClena", System.Data.OleDb.OleDbType.Integer).Value = HledanyClenID

            PovolenkyTableAdapterDataAdapterSQL.Fill(KartyClenuDataSet.Povolenky)

        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy povolenek!")
        End Try

        'Naplnění roletky povolenku vydal
        Dim CiselnikPovolenkuVydal As String
        CiselnikPovolenkuVydal = "SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal"

        Dim TableAdapterCiselnikPovolenkuVydal As New System.Data.OleDb.OleDbDataAdapter(CiselnikPovolenkuVydal, objExcelConn)
        Dim DataTableCiselnikPovolenkuVydal As New System.Data.DataTable

        Try
            TableAdapterCiselnikPovolenkuVydal.Fill(DataTableCiselnikPovolenkuVydal)
        Catch ex As Exception
            MsgBox("Nepodařilo se načíst číselník povolenku vydal!")
        End Try

        Dim I As Int64

        PovolenkuVydalComboBox.Items.Clear()
        For I = 0 To DataTableCiselnikPovolenkuVydal.Rows.Count - 1
            PovolenkuVydalComboBox.Items.Add(DataTableCiselnikPovolenkuVydal.Rows(CInt(I))("PovolenkuVydal"))
        Next
    End Sub

    Private Sub PovolenkyDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ZavriTo()
        If ZavreniZruseno Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Typed characters are discarded, so the issuer can only be picked from the list.
    ''' </summary>
    Private Sub PovolenkuVydalComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PovolenkuVydalComboBox.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The date buttons write their date into the permit at once: Mono's EndEdit does not read a box
    ''' that never had the focus, as .NET does.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DatumVydaniTextBox.Text = Today.Date
        DatumVydaniTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' One day before today.
        DatumVydaniTextBox.Text = DateAdd("d", -1, Today.Date)
        DatumVydaniTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PlatnostOdTextBox.Text = Today.Date
        PlatnostOdTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The year is appended to the button caption and parsed under the current culture: "1.1."
        ' with Letopocet 2024 gives "1.1.2024".
        PlatnostOdTextBox.Text = CDate(Button4.Text & Letopocet)
        PlatnostOdTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        PlatnostOdTextBox.Text = CDate(Button5.Text & Letopocet)
        PlatnostOdTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        PlatnostDoTextBox.Text = CDate(Button7.Text & Letopocet)
        PlatnostDoTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        PlatnostDoTextBox.Text = CDate(Button6.Text & Letopocet)
        PlatnostDoTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub PohybFocusu(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PlatnostOdTextBox.KeyDown, PlatnostDoTextBox.KeyDown, DatumVydaniTextBox.KeyDown, PovolenkuVydalComboBox.KeyDown, KuponTextBox.KeyDown

        Dim lookingFor As Integer = CInt(CType(sender, Control).Tag)
        Select Case e.KeyCode
            Case Keys.Up, Keys.Left
                If lookingFor = 10 Then
                    lookingFor = 14
                Else
                    lookingFor -= 1
                End If

            Case Keys.Enter, Keys.Right, Keys.Down
                If lookingFor = 14 Then
                    lookingFor = 10
                Else
                    lookingFor += 1
                End If

            Case Else
                Exit Sub
        End Select

        ' Tags 10 to 14 sit on the five input fields and form a ring, so Up on tag 10 goes to 14
        ' and Down on tag 14 goes back to 10. Each tag must belong to exactly one control in
        ' GroupBox1, or SingleOrDefault finds no single match. Any other key has left the
        ' handler above and is left to the control.
        GroupBox1.Controls.OfType(Of Control)().SingleOrDefault(Function(XX) XX.Tag = lookingFor).Focus()
        e.Handled = True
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
    Private Sub ZapisVyber(sender As Object, e As EventArgs) Handles PovolenkuVydalComboBox.SelectionChangeCommitted
        CType(sender, ComboBox).Text = CStr(CType(sender, ComboBox).SelectedItem)
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        Dim ConnectionString As String
        Dim Provider As String
        Dim DataSource As String

        Dim objExcelConn As New System.Data.OleDb.OleDbConnection
        Provider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        DataSource = "Data Source = " & AdresaDatabaze
        ConnectionString = Provider & DataSource
        objExcelConn.ConnectionString = ConnectionString

        Dim PovolenkyTableAdapterDataAdapterSQLR As New System.Data.OleDb.OleDbDataAdapter(
            "SELECT ID FROM Povolenky WHERE Rok = ?", objExcelConn)
        PovolenkyTableAdapterDataAdapterSQLR.SelectCommand.Parameters.Add("Rok", System.Data.OleDb.OleDbType.Integer).Value = Letopocet
        Dim PovolenkyTableAdapterDataTable As New System.Data.DataTable

        PovolenkyTableAdapterDataAdapterSQLR.Fill(PovolenkyTableAdapterDataTable)

        ' Above ten licensed members there is no limit. At ten or fewer, the count covers every
        ' permit of the year for all members, not just this one.
        If LicencePocetClenuMO > 10 Then
            Me.PovolenkyBindingSource.AddNew()
        End If

        If LicencePocetClenuMO <= 10 Then
            If PovolenkyTableAdapterDataTable.Rows.Count < LicencePocetClenuMO Then
                Me.PovolenkyBindingSource.AddNew()
            Else
                MsgBox("Lituji, ale aplikace běží v režimu demoverze," & vbCrLf & "při kterém můžete vydat nejvýše deset povolenek!" & vbCr &
                   "Nemohu proto založit další záznam vydané povolenky!")
            End If
        End If
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub PovolenkyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles PovolenkyBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(PovolenkyBindingSource(e.NewIndex), DataRowView).IsNew Then PovolenkyBindingSource.Position = e.NewIndex
    End Sub
End Class
