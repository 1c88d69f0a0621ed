Imports System.Data.OleDb

''' <summary>
''' Print positions for overprinting the ČRS permit form (report 420): one X/Y pair per printed
''' field, kept in the single row of TiskPovolenkyCRS. The sibling of NastaveniPotiskuPovolenkyMRS.
''' </summary>
Public Class NastaveniPotiskuPovolenkyCRS
    Private Sub NastaveniPotiskuPovolenkyCRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The hint tells the user that 0 is the left and the top edge of the paper, and that
        ' larger numbers move a field right or down.
        LabelInfo.Text = "Vodorovná pozice: - levý okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje doprava. Svislá pozice: - horní okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje dolů." & vbCrLf & "Posun ve směru svislém a vodorovném je orientován směrem papíru, ne směrem textu!"

        'Nacitani nastaveni k tisku
        Dim oleDbConnection1 As New OleDbConnection
        ' The same Jet 4.0 connection string is built again in Button1_Click, so a change to the
        ' provider or the path must be made in both places.
        Dim ConnString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DataSource As String = "Data Source = " & AdresaDatabaze
        oleDbConnection1.ConnectionString = ConnString & DataSource

        ' Fill opens and closes the connection itself, so no Open or Close call is needed.
        Dim dsAdapter As New OleDbDataAdapter("SELECT * FROM TiskPovolenkyCRS", oleDbConnection1)
        Dim dstSAPTiskPovolenkyCRS As New DataTable
        ' If TiskPovolenkyCRS has no row, the Rows(0) reads below throw IndexOutOfRangeException
        ' and no box is filled.
        dsAdapter.Fill(dstSAPTiskPovolenkyCRS)

        ' Only the first row is used; a new database holds it with every position 0.
        TxtPlatnostOD_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("PlatnostOdX")
        ' Item returns Object, which is converted implicitly to the box text; the 16 boxes map one
        ' to one onto the 16 X and Y columns that Button1_Click writes back.
        TxtPlatnostOD_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("PlatnostOdY")
        TxtPlatnostDO_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("PlatnostDoX")
        TxtPlatnostDO_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("PlatnostDoY")
        TxtDrzitel_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("DrzitelX")
        TxtDrzitel_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("DrzitelY")
        TxtDatumNarozeni_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("DatumNarozeniX")
        TxtDatumNarozeni_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("DatumNarozeniY")
        TxtAdresa_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("AdresaX")
        TxtAdresa_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("AdresaY")
        TxtClenMO_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("ClenMOX")
        TxtClenMO_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("ClenMOY")
        TxtVydal_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("VydalX")
        TxtVydal_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("VydalY")
        TxtDne_X.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("VydalDneX")
        TxtDne_Y.Text = dstSAPTiskPovolenkyCRS.Rows(0).Item("VydalDneY")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Storno closes without writing anything.
        Me.Close()
    End Sub

    ''' <summary>
    ''' True when the box holds a whole number from 0 to Maximum; otherwise shows the message
    ''' naming the printed field and puts the focus into the box.
    ''' </summary>
    Private Function PosunVRozsahu(ByVal Box As TextBox, ByVal Maximum As Long, ByVal Kolonka As String) As Boolean
        ' CLng reads the text with the current culture's decimal separator and rounds any fraction
        ' to even. For example, "2.5" gives 2 and "2.6" gives 3. Empty, non-numeric or out-of-Long
        ' text throws and is caught below.
        Dim ChybaChybka As Long
        Try
            ChybaChybka = CLng(Box.Text)
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (" & Kolonka & ")!")
            Box.Focus()
            Return False
        End Try
        ' Both bounds are inclusive, so 0 and Maximum pass. With Maximum 5300, "5300" passes and
        ' "5301" fails.
        If ChybaChybka < 0 Or ChybaChybka > Maximum Then
            MsgBox("Nepovolený rozsah posunu (" & Kolonka & ")!")
            Box.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reloads the row on every save instead of reusing what Load read, so the saved row is
    ''' whatever the table holds at this moment.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim oleDbConnection1 As New OleDbConnection
        Dim ConnString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DataSource As String = "Data Source = " & AdresaDatabaze
        oleDbConnection1.ConnectionString = ConnString & DataSource

        Dim dsAdapter As New OleDbDataAdapter("SELECT * FROM TiskPovolenkyCRS", oleDbConnection1)
        Dim dstSAPTiskPovolenkyCRS As New DataSet
        ' The table name given here must match the name passed to Update below.
        dsAdapter.Fill(dstSAPTiskPovolenkyCRS, "TiskPovolenkyCRS")
        ' The builder derives the UPDATE command from the SELECT * above and must exist before
        ' Update is called. It can do so only if the table has a primary key or a unique column.
        Dim oleDBcBuilder As New OleDbCommandBuilder(dsAdapter)

        'Vstupni kontroly
        ' Every X may run across the paper (0 to 11500) and every Y down it (0 to 5300), the
        ' largest ranges the MRS permit form allows. The first value out of range stops the save
        ' before any column is written.
        If Not PosunVRozsahu(TxtPlatnostOD_X, 11500, "Platnost od") Then Exit Sub
        ' X and Y of one field share the same field name in the message. The focus placed in the
        ' failing box is what shows which coordinate was wrong.
        If Not PosunVRozsahu(TxtPlatnostOD_Y, 5300, "Platnost od") Then Exit Sub
        If Not PosunVRozsahu(TxtPlatnostDO_X, 11500, "Platnost do") Then Exit Sub
        If Not PosunVRozsahu(TxtPlatnostDO_Y, 5300, "Platnost do") Then Exit Sub
        If Not PosunVRozsahu(TxtDrzitel_X, 11500, "Jméno držitele") Then Exit Sub
        If Not PosunVRozsahu(TxtDrzitel_Y, 5300, "Jméno držitele") Then Exit Sub
        If Not PosunVRozsahu(TxtDatumNarozeni_X, 11500, "Datum narození") Then Exit Sub
        If Not PosunVRozsahu(TxtDatumNarozeni_Y, 5300, "Datum narození") Then Exit Sub
        If Not PosunVRozsahu(TxtAdresa_X, 11500, "Adresa") Then Exit Sub
        If Not PosunVRozsahu(TxtAdresa_Y, 5300, "Adresa") Then Exit Sub
        If Not PosunVRozsahu(TxtClenMO_X, 11500, "Člen MO") Then Exit Sub
        If Not PosunVRozsahu(TxtClenMO_Y, 5300, "Člen MO") Then Exit Sub
        If Not PosunVRozsahu(TxtVydal_X, 11500, "Vydal") Then Exit Sub
        If Not PosunVRozsahu(TxtVydal_Y, 5300, "Vydal") Then Exit Sub
        If Not PosunVRozsahu(TxtDne_X, 11500, "Dne") Then Exit Sub
        If Not PosunVRozsahu(TxtDne_Y, 5300, "Dne") Then Exit Sub

        ' This is the same CLng conversion that the check used, so the stored value is the rounded
        ' one. For example, "12.6" passes the check and is saved as 13.
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("PlatnostOdX") = CLng(TxtPlatnostOD_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("PlatnostOdY") = CLng(TxtPlatnostOD_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("PlatnostDoX") = CLng(TxtPlatnostDO_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("PlatnostDoY") = CLng(TxtPlatnostDO_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("DrzitelX") = CLng(TxtDrzitel_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("DrzitelY") = CLng(TxtDrzitel_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("DatumNarozeniX") = CLng(TxtDatumNarozeni_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("DatumNarozeniY") = CLng(TxtDatumNarozeni_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("AdresaX") = CLng(TxtAdresa_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("AdresaY") = CLng(TxtAdresa_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("ClenMOX") = CLng(TxtClenMO_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("ClenMOY") = CLng(TxtClenMO_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("VydalX") = CLng(TxtVydal_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("VydalY") = CLng(TxtVydal_Y.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("VydalDneX") = CLng(TxtDne_X.Text)
        dstSAPTiskPovolenkyCRS.Tables(0).Rows(0).Item("VydalDneY") = CLng(TxtDne_Y.Text)

        ' The form fields are written only after all 16 checks have passed, so a failed check
        ' never leaves a half-written row.
        Try
            ' Update sends only the changed row through the generated UPDATE and opens the
            ' connection itself. On failure, the full exception text is shown and the form stays
            ' open.
            dsAdapter.Update(dstSAPTiskPovolenkyCRS, "TiskPovolenkyCRS")
            MsgBox("Uloženo!")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit nastavení potisku!" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter, Right and Down go to the next position box, Left and Up to the previous one, by the
    ''' Tags 10 to 25 (X, then Y of each row), wrapping at both ends.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles _
        TxtPlatnostOD_X.KeyDown,
        TxtPlatnostOD_Y.KeyDown,
        TxtPlatnostDO_X.KeyDown,
        TxtPlatnostDO_Y.KeyDown,
        TxtDrzitel_X.KeyDown,
        TxtDrzitel_Y.KeyDown,
        TxtDatumNarozeni_X.KeyDown,
        TxtDatumNarozeni_Y.KeyDown,
        TxtAdresa_X.KeyDown,
        TxtAdresa_Y.KeyDown,
        TxtClenMO_X.KeyDown,
        TxtClenMO_Y.KeyDown,
        TxtVydal_X.KeyDown,
        TxtVydal_Y.KeyDown,
        TxtDne_X.KeyDown,
        TxtDne_Y.KeyDown

        ' Every position box needs a numeric Tag from 10 to 25. Any key other than the five
        ' navigation keys keeps this Tag, so the current box simply gets the focus again.
        Dim InputTagChange As Integer = CInt(CType(sender, Control).Tag)
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down) Then
            ' Wrapping forward takes 25 to 10, and wrapping back below takes 10 to 25. Every other
            ' Tag moves by one, so 17 goes to 18 or 16.
            If InputTagChange = 25 Then
                InputTagChange = 10
            Else
                InputTagChange = InputTagChange + 1
            End If
        End If
        If (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up) Then
            If InputTagChange = 10 Then
                InputTagChange = 25
            Else
                InputTagChange = InputTagChange - 1
            End If
        End If
        ' Only controls placed directly on the form are searched. SingleOrDefault throws if two
        ' controls share the target Tag. If none has it, the result is Nothing and the Focus call
        ' throws.
        Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = InputTagChange).Focus()
        ' Only the five navigation keys are marked handled, so digits and editing keys still reach
        ' the box.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub
End Class
