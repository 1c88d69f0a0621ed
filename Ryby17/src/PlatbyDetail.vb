' Edits the payments of one member for one year, read from and saved to an Access database through
' OLE DB. The Load handler fills the cashier combobox from a lookup table, sets column defaults so
' that new rows belong to that member and year, and fills the Platby table with a parameterized
' query. Both the save button and closing the form save through UpdateDatabase. A failed save sets
' UlozeniSelhalo, which FormClosing reads to keep the form open. Arrow and Enter keys move the
' focus between the input controls by their numeric Tag, wrapping from 14 to 10 and back.
Imports System.Threading
Imports System.Data.OleDb

Public Class PlatbyDetail
    ''' <summary>
    ''' Set only by the general exception handler, never by a concurrency conflict, and reset to
    ''' False at the start of every FormClosing.
    ''' </summary>
    Private UlozeniSelhalo As Boolean

    Private Sub UpdateDatabase()
        ' Validate and EndEdit push the value still being edited into the row, so Update and
        ' HasChanges see it.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.PlatbyBindingSource.EndEdit()

        Try
            ' Writes inserted, edited and deleted rows of Platby. A DBConcurrencyException here
            ' jumps past the refresh and the saved label.
            Me.PlatbyTableAdapter.Update(Me.KartyClenuDataSet.Platby)

            KartyClenu.AktualizujData(False)

            ' Refresh paints the label now, because Thread.Sleep blocks the UI thread and the
            ' label would otherwise be hidden again before it was ever drawn.
            LabelUlozeno.Visible = True
            LabelUlozeno.Refresh()

            ' 1 second = 1000
            Thread.Sleep(1000)

            LabelUlozeno.Visible = False
        Catch concurrencyEx As DBConcurrencyException
            ' UlozeniSelhalo stays False here, so a closing form still closes after a conflict.
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try


    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        Me.PlatbyBindingSource.EndEdit()

        ' Answering No discards nothing and still closes; a failed save keeps the form open.
        If Me.KartyClenuDataSet.HasChanges Then
            ' Check changes and close
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Update the database
                UpdateDatabase()
            End If
        End If

    End Sub

    Private Sub PlatbyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles PlatbyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    Private Sub PlatbyDetail_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The connection is never opened here; Fill opens and closes it itself.
        Dim db As New OleDbConnection
        Dim strProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim strDatasource As String = "Data Source = " & AdresaDatabaze
        db.ConnectionString = strProvider & strDatasource

        ' Načtení číselníku, který se bude používat v pokladním comboboxu
        Dim daCiselnik As New OleDbDataAdapter("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", db)
        Dim dtCiselnik As New DataTable
        daCiselnik.Fill(dtCiselnik)
        ' Items are added in the order the query returns them, as the SQL has no ORDER BY.
        For i As Long = 0 To dtCiselnik.Rows.Count - 1
            PokladniComboBox.Items.Add(dtCiselnik.Rows(i).Item("PovolenkuVydal"))
        Next

        GroupBox1.Text = "Platby " & Letopocet & " člena " & PrenosClena

        ' Nastavení defaultních hodnot
        KartyClenuDataSet.Tables("Platby").Columns("IDClena").DefaultValue = HledanyClenID
        KartyClenuDataSet.Tables("Platby").Columns("PlatilPrevzal").DefaultValue = PrenosClena
        KartyClenuDataSet.Tables("Platby").Columns("Hotovost").DefaultValue = True
        KartyClenuDataSet.Tables("Platby").Columns("CastkaPrijem").DefaultValue = 0
        KartyClenuDataSet.Tables("Platby").Columns("CastkaVydej").DefaultValue = 0
        KartyClenuDataSet.Tables("Platby").Columns("Rok").DefaultValue = Letopocet

        ' Platby plní datasource
        Dim db2 As New OleDbConnection
        strProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        strDatasource = "Data Source = " & AdresaDatabaze
        db2.ConnectionString = strProvider & strDatasource

        Try
            ' Clearing first stops rows from an earlier opening of the form from staying beside
            ' the newly loaded ones.
            KartyClenuDataSet.Platby.Clear()

            PlatbyBindingSource.DataMember = "Platby"
            PlatbyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' This uses the table adapter's own connection, so the rows are read from the same
            ' database that Update later writes to.
            Dim daPlatby As New OleDbDataAdapter("SELECT * FROM Platby WHERE Rok = ? AND IDClena = ? ORDER BY Datum", PlatbyTableAdapter.Connection)
            ' OLE DB fills '?' markers by position, so Rok must be added before IDClena.
            daPlatby.SelectCommand.Parameters.AddWithValue("Rok", Letopocet)
            daPlatby.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
            daPlatby.Fill(KartyClenuDataSet.Platby)
        Catch ex As Exception
            ' On failure the form stays open with an empty payment list.
            MsgBox("Nepodařilo se otevřít záznamy plateb!")
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Dát dnešní datum; written into the payment at once, as Mono's EndEdit does not read a box
        ' that never had the focus.
        DatumTextBox.Text = Today.Date
        DatumTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Dát datum včera
        DatumTextBox.Text = DateAdd("d", -1, Today.Date)
        DatumTextBox.DataBindings("Text").WriteValue()
    End Sub

    Private Sub PlatbyDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        ' Only a failed save cancels closing; declining to save or a concurrency conflict lets the
        ' form close.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PlatbaNacteniCiselnik.ShowDialog()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        ' Any answer other than No deletes. RemoveCurrent only marks the row, and the database
        ' changes at the next save.
        If MsgBox("Chystáte se odstranit záznam platby! Opravdu nenávratně odstranit?", MsgBoxStyle.YesNo) <> vbNo Then
            Me.PlatbyBindingSource.RemoveCurrent()
        End If

    End Sub

    Private Sub PohybFocusu(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DokladTextBox.KeyDown, CastkaVydejTextBox.KeyDown, CastkaPrijemTextBox.KeyDown, DatumTextBox.KeyDown, PokladniComboBox.KeyDown
        ' The five handled controls are expected to carry Tags 10 to 14. Down on Tag 14 wraps to
        ' 10, and Up on Tag 10 wraps to 14.
        Dim index As Integer = CType(sender, Control).Tag
        Select Case e.KeyCode
            Case Keys.Up, Keys.Left
                If index = 10 Then
                    index = 14
                Else
                    index -= 1
                End If
            Case Keys.Down, Keys.Right, Keys.Enter
                If index = 14 Then
                    index = 10
                Else
                    index += 1
                End If
            Case Else
                Exit Sub
        End Select

        ' Focus the control whose Tag matches the target index.
        Me.GroupBox1.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = index).Focus()
        ' Marking the key handled keeps Enter and the arrows from also acting inside the control.
        e.Handled = True
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The document number and the report number are passed to TiskoveSestavy through shared
        ' variables set before the dialog opens. HledanaPlatba is stored even when the box is
        ' blank.
        HledanaPlatba = DokladTextBox.Text

        If MsgBox("Vytisknout platební doklad č. " & HledanaPlatba & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If Trim(DokladTextBox.Text) = "" Then
                MsgBox("Lze vytisknout pouze v případě, kdy je zadáno číslo dokladu!")
            Else
                CisloSestavy = 603
                TiskoveSestavy.ShowDialog()
            End If
        End If

    End Sub

    Private Sub PokladniComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PokladniComboBox.KeyPress
        ' Swallowing every typed character means the cashier can only be chosen from the list.
        ' Arrows still reach PohybFocusu through KeyDown.
        e.Handled = True
    End Sub

    ''' <summary>Mono's AddNew leaves the position on the old row; this moves it to the added one, as .NET does.</summary>
    Private Sub PlatbyBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles PlatbyBindingSource.ListChanged
        ' The IsNew test limits the jump to rows created by AddNew, not to other item-added
        ' notifications.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(PlatbyBindingSource(e.NewIndex), DataRowView).IsNew Then PlatbyBindingSource.Position = e.NewIndex
    End Sub
End Class
