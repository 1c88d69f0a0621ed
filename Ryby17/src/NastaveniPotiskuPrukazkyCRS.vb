''' <summary>
''' Edits where each of nine fields is printed on a card, as a horizontal (X) and vertical (Y)
''' offset per field. On load, the offsets are read from the first row of table TiskPrukazuCRS in
''' the Jet database at AdresaDatabaze into eighteen text boxes. Button1 reloads that table and
''' checks every box in a fixed order, stopping at the first bad value. It then writes all eighteen
''' values back into the same row and saves them through a command builder. PohybFocusu moves focus
''' between the boxes with Enter and the arrow keys, using each box's numeric Tag as its place in a
''' cycle from 10 to 27.
''' </summary>
Public Class NastaveniPotiskuPrukazkyCRS

    Private Sub NastaveniPotiskuPrukazkyCRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The label tells the user that 0 is the left and top edge of the paper and that larger
        ' numbers move a field right or down. Directions follow the paper, not the printed text.
        LabelInfo.Text = "Vodorovná pozice: - levý okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje doprava. Svislá pozice: - horní okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje dolů." & vbNewLine & "Posun ve směru svislém a vodorovném je orientován směrem papíru, ne směrem textu!"
        Dim connection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
        Dim exportDbProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim exportDbSource As String = "Data Source = " & AdresaDatabaze
        connection.ConnectionString = exportDbProvider & exportDbSource
        ' Fill opens and closes the connection on its own. Only row 0 is used afterwards, so the
        ' table must hold at least one row; otherwise Rows(0) throws and the form's load fails.
        Dim dataadapter As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM TiskPrukazuCRS", connection)
        Dim dt As DataTable = New DataTable
        dataadapter.Fill(dt)
        ' Each field has a column pair named with X and Y suffixes. The pair maps to the matching
        ' Txt..._X / Txt..._Y boxes, and the column names must match the table exactly. Values are
        ' converted to text implicitly.
        TxtCisloLegitimace_X.Text = dt.Rows(0).Item("CisloLegitimaceX")
        TxtCisloLegitimace_Y.Text = dt.Rows(0).Item("CisloLegitimaceY")
        TxtClenOdRoku_X.Text = dt.Rows(0).Item("ClenOdRokuX")
        TxtClenOdRoku_Y.Text = dt.Rows(0).Item("ClenOdRokuY")
        TxtDatumNarozeni_X.Text = dt.Rows(0).Item("DatumNarozeniX")
        TxtDatumNarozeni_Y.Text = dt.Rows(0).Item("DatumNarozeniY")
        TxtPrijmeni_X.Text = dt.Rows(0).Item("PrijmeniX")
        TxtPrijmeni_Y.Text = dt.Rows(0).Item("PrijmeniY")
        TxtJmeno_X.Text = dt.Rows(0).Item("JmenoX")
        TxtJmeno_Y.Text = dt.Rows(0).Item("JmenoY")
        TxtUliceCP_X.Text = dt.Rows(0).Item("UliceCPX")
        TxtUliceCP_Y.Text = dt.Rows(0).Item("UliceCPY")
        TxtMestoPSC_X.Text = dt.Rows(0).Item("MestoPSCX")
        TxtMestoPSC_Y.Text = dt.Rows(0).Item("MestoPSCY")
        TxtClenMO_X.Text = dt.Rows(0).Item("ClenMOX")
        TxtClenMO_Y.Text = dt.Rows(0).Item("ClenMOY")
        TxtDatumVydani_X.Text = dt.Rows(0).Item("DatumVydaniX")
        TxtDatumVydani_Y.Text = dt.Rows(0).Item("DatumVydaniY")

    End Sub

    ''' <summary>
    ''' Closes without saving, so any edits made since load are discarded.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The table is filled again here instead of reusing the load's DataTable, so that the command
    ''' builder can derive its UPDATE from this adapter's SELECT. That derivation needs the table to
    ''' have a primary key or unique column.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim connection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
        Dim exportDbProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim exportDbSource As String = "Data Source = " & AdresaDatabaze
        connection.ConnectionString = exportDbProvider & exportDbSource
        Dim oleadaptOut As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM TiskPrukazuCRS", connection)
        Dim oledtsUpdate As New DataSet

        oleadaptOut.Fill(oledtsUpdate, "TiskPrukazuCRS")
        ' Creating the builder attaches it to oleadaptOut. It must exist before Update runs, or
        ' the adapter has no UPDATE command for the modified row.
        Dim oleCmdBuildUpdate As New System.Data.OleDb.OleDbCommandBuilder(oleadaptOut)

        'KONTROLA:

        Dim lNum As Long
        'LEGITIMACE:
        Try
            ' Each box gets the same two-step check. If CLng cannot convert the text (for example
            ' empty or letters), a message is shown and the method exits without moving focus. If
            ' the number is outside its range, the message is shown and focus moves to that box.
            ' In both cases nothing is saved.
            lNum = CLng(TxtCisloLegitimace_X.Text)
            ' Every X offset allows 0 to 11500, so "11500" passes and "11501" is rejected. The Y
            ' limits differ per field: 4700 here and for the next two fields.
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!")
                TxtCisloLegitimace_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtCisloLegitimace_Y.Text)
            If lNum < 0 Or lNum > 4700 Then
                MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!")
                TxtCisloLegitimace_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!")
            Exit Sub
        End Try

        'ČLEN OD ROKU
        Try
            lNum = CLng(TxtClenOdRoku_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Člen od roku)!")
                TxtClenOdRoku_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Člen od roku)!")

            Exit Sub
        End Try

        Try
            lNum = CLng(TxtClenOdRoku_Y.Text)
            If lNum < 0 Or lNum > 4700 Then
                MsgBox("Nepovolený rozsah posunu (Člen od roku)!")
                TxtClenOdRoku_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Člen od roku)!")
            Exit Sub
        End Try

        'DATUM NAROZENI
        Try
            lNum = CLng(TxtDatumNarozeni_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Datum narození)!")
                TxtDatumNarozeni_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Datum narození)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtDatumNarozeni_Y.Text)
            If lNum < 0 Or lNum > 4700 Then
                MsgBox("Nepovolený rozsah posunu (Datum narození)!")
                TxtDatumNarozeni_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Datum narození)!")
            Exit Sub
        End Try

        'PRIJMENI
        Try
            lNum = CLng(TxtPrijmeni_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Příjmení)!")
                TxtPrijmeni_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Příjmení)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtPrijmeni_Y.Text)
            ' Surname, first name, street and MO membership allow Y only up to 3900.
            If lNum < 0 Or lNum > 3900 Then
                MsgBox("Nepovolený rozsah posunu (Příjmení)!")
                TxtPrijmeni_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Příjmení)!")
            Exit Sub
        End Try

        'JMENO
        Try
            lNum = CLng(TxtJmeno_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Jméno)!")
                TxtJmeno_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Jméno)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtJmeno_Y.Text)
            If lNum < 0 Or lNum > 3900 Then
                MsgBox("Nepovolený rozsah posunu (Jméno)!")
                TxtJmeno_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Jméno)!")
            Exit Sub
        End Try

        'CP
        Try
            lNum = CLng(TxtUliceCP_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Ulice a č.p.)!")
                TxtUliceCP_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Ulice a č.p.)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtUliceCP_Y.Text)
            If lNum < 0 Or lNum > 3900 Then
                MsgBox("Nepovolený rozsah posunu (Ulice a č.p.)!")
                TxtUliceCP_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Ulice a č.p.)!")
            Exit Sub
        End Try
        'MESTO
        Try
            lNum = CLng(TxtMestoPSC_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Město a PSČ)!")
                TxtMestoPSC_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Město a PSČ)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtMestoPSC_Y.Text)
            ' City and postal code has the smallest vertical range, 0 to 2700.
            If lNum < 0 Or lNum > 2700 Then
                MsgBox("Nepovolený rozsah posunu (Město a PSČ)!")
                TxtMestoPSC_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Město a PSČ)!")
            Exit Sub
        End Try
        'CLEN MO

        Try
            lNum = CLng(TxtClenMO_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Člen MO)!")
                TxtClenMO_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Člen MO)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtClenMO_Y.Text)
            If lNum < 0 Or lNum > 3900 Then
                MsgBox("Nepovolený rozsah posunu (Člen MO)!")
                TxtClenMO_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Člen MO)!")
            Exit Sub
        End Try

        'DATUM VYDANI
        Try
            lNum = CLng(TxtDatumVydani_X.Text)
            If lNum < 0 Or lNum > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Datum vydání)!")
                TxtDatumVydani_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Datum vydání)!")
            Exit Sub
        End Try

        Try
            lNum = CLng(TxtDatumVydani_Y.Text)
            ' Issue date allows Y up to 4100.
            If lNum < 0 Or lNum > 4100 Then
                MsgBox("Nepovolený rozsah posunu (Datum vydání)!")
                TxtDatumVydani_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Datum vydání)!")
            Exit Sub
        End Try

        'UKLADANI
        oledtsUpdate.Tables(0).Rows(0).Item("CisloLegitimaceX") = CLng(TxtCisloLegitimace_X.Text)
        ' Every box has already passed CLng above, so these conversions cannot throw here.
        ' Together with the assignment above, they store Long values into row 0 of the freshly
        ' filled table, which marks the row as modified.
        oledtsUpdate.Tables(0).Rows(0).Item("CisloLegitimaceY") = CLng(TxtCisloLegitimace_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("ClenOdRokuX") = CLng(TxtClenOdRoku_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("ClenOdRokuY") = CLng(TxtClenOdRoku_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("DatumNarozeniX") = CLng(TxtDatumNarozeni_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("DatumNarozeniY") = CLng(TxtDatumNarozeni_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("PrijmeniX") = CLng(TxtPrijmeni_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("PrijmeniY") = CLng(TxtPrijmeni_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("JmenoX") = CLng(TxtJmeno_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("JmenoY") = CLng(TxtJmeno_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("UliceCPX") = CLng(TxtUliceCP_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("UliceCPY") = CLng(TxtUliceCP_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("MestoPSCX") = CLng(TxtMestoPSC_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("MestoPSCY") = CLng(TxtMestoPSC_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("ClenMOX") = CLng(TxtClenMO_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("ClenMOY") = CLng(TxtClenMO_Y.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("DatumVydaniX") = CLng(TxtDatumVydani_X.Text)
        oledtsUpdate.Tables(0).Rows(0).Item("DatumVydaniY") = CLng(TxtDatumVydani_Y.Text)

        Try
            ' Update sends only changed rows, so this issues one UPDATE for row 0. Any failure,
            ' such as a locked database or a table without a key, is caught and shown with the
            ' full exception text.
            oleadaptOut.Update(oledtsUpdate, "TiskPrukazuCRS")
            MsgBox("Uloženo!")
        Catch exUp As Exception
            MsgBox("Nepodařilo se uložit nastavení potisku!" & vbNewLine & exUp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all eighteen boxes. It works from the sender's Tag rather than from the
    ''' box names, so box order is set only by the Tag values.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TxtCisloLegitimace_X.KeyDown, TxtCisloLegitimace_Y.KeyDown,
        TxtClenOdRoku_X.KeyDown, TxtClenOdRoku_Y.KeyDown, TxtDatumNarozeni_X.KeyDown, TxtDatumNarozeni_Y.KeyDown, TxtPrijmeni_X.KeyDown, TxtPrijmeni_Y.KeyDown, TxtJmeno_X.KeyDown, TxtJmeno_Y.KeyDown,
        TxtUliceCP_X.KeyDown, TxtUliceCP_Y.KeyDown, TxtMestoPSC_X.KeyDown, TxtMestoPSC_Y.KeyDown,
        TxtClenMO_X.KeyDown, TxtClenMO_Y.KeyDown, TxtDatumVydani_X.KeyDown, TxtDatumVydani_Y.KeyDown

        ' Tag is converted to Integer implicitly. For any key other than the navigation keys, i
        ' keeps the sender's own tag, so focus stays on the same box.
        Dim i As Integer = CType(sender, Control).Tag
        ' Enter, Right and Down move forward one tag and wrap from 27 to 10. For example, tag 15
        ' goes to 16, and tag 27 goes to 10.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If i = 27 Then
                i = 10
            Else
                i += 1
            End If
        End If
        ' Left and Up move back one tag and wrap from 10 to 27. For example, tag 10 goes to 27,
        ' and tag 20 goes to 19.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If i = 10 Then
                i = 27
            Else
                i -= 1
            End If
        End If

        ' Only the form's direct child controls are searched, so a box placed inside a panel or
        ' group box would not be found. SingleOrDefault returns Nothing when no control has tag i
        ' and throws when two share it.
        Dim txtBox = (From XX As Control In Controls.OfType(Of Control)() _
       Where XX.Tag = i).SingleOrDefault()
        txtBox.Focus()
        ' Marks the navigation keys as handled so the text box does not also act on them, such as
        ' moving the caret. Other keys pass through for normal typing.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub
End Class
