' The form loads one row of card print positions from the TiskPrukazuMRS table of the Jet database
' at AdresaDatabaze into fourteen text boxes, with an X and a Y box for each of seven printed
' fields. On save it reads the table again, checks that every box holds a whole number within its
' range, and writes the values into the same row. An OleDbCommandBuilder then sends the change
' back. A shared KeyDown handler moves focus between the boxes by their Tag numbers and wraps
' around at both ends. Only row 0 is read or written, so the table must hold at least one row.
Imports System.Data.OleDb

Public Class NastaveniPotiskuPrukazkyMRS

    Private Sub NastaveniPotiskuPrukazkyMRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The help text states the coordinate rules: 0 is the left and top paper edge, and larger
        ' numbers move a field right or down relative to the paper, not the text.
        LabelInfo.Text = "Vodorovná pozice: - levý okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje doprava. Svislá pozice: - horní okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje dolů." & vbNewLine &
            "Posun ve směru svislém a vodorovném je orientován směrem papíru, ne směrem textu!"
        Dim Database As New OleDbConnection
        Dim ProviderJET As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim adresa As String = "Data Source = " & AdresaDatabaze
        Database.ConnectionString = ProviderJET & adresa
        Dim databaze As New OleDbDataAdapter("SELECT * FROM TiskPrukazuMRS", Database)
        Dim tabulka As New DataTable
        ' Fill opens the closed connection itself and closes it again, so nothing here opens or
        ' disposes it.
        databaze.Fill(tabulka)

        ' Every box reads row 0, so an empty table throws here. A null cell would also fail the
        ' implicit conversion to text.
        TxtCisloMO_X.Text = tabulka.Rows(0)("CisloMOX")
        TxtCisloMO_Y.Text = tabulka.Rows(0)("CisloMOY")

        TxtCisloLegitimace_X.Text = tabulka.Rows(0)("CisloLegitimaceX")
        TxtCisloLegitimace_Y.Text = tabulka.Rows(0)("CisloLegitimaceY")

        TxtDatumNarozeni_X.Text = tabulka.Rows(0)("DatumNarozeniX")
        TxtDatumNarozeni_Y.Text = tabulka.Rows(0)("DatumNarozeniY")

        TxtJmeno_X.Text = tabulka.Rows(0)("JmenoX")
        TxtJmeno_Y.Text = tabulka.Rows(0)("JmenoY")

        TxtAdresa_X.Text = tabulka.Rows(0)("AdresaX")
        TxtAdresa_Y.Text = tabulka.Rows(0)("AdresaY")

        TxtClenOdRoku_X.Text = tabulka.Rows(0)("ClenOdRokuX")
        TxtClenOdRoku_Y.Text = tabulka.Rows(0)("ClenOdRokuY")

        TxtClenMO_X.Text = tabulka.Rows(0)("ClenMOX")
        TxtClenMO_Y.Text = tabulka.Rows(0)("ClenMOY")
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the table instead of reusing the load data, so the update works on a fresh copy of
    ''' the stored row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Database As New OleDbConnection
        Dim ProviderJET As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim adresa As String = "Data Source = " & AdresaDatabaze
        Database.ConnectionString = ProviderJET & adresa
        Dim databaze As New OleDbDataAdapter("SELECT * FROM TiskPrukazuMRS", Database)
        Dim tabulka As New DataSet
        ' The table is named in the DataSet so that the later Update call can address it by the
        ' same name.
        databaze.Fill(tabulka, "TiskPrukazuMRS")
        ' The builder derives the UPDATE statement from the SELECT, and that works only if the
        ' select returns a key column.
        Dim builderNastaveni As New OleDbCommandBuilder(databaze)

        Dim promenna As Long
        Try
            ' CLng accepts decimals and rounds them, so "12.6" becomes 13. Text such as "abc"
            ' throws and lands in the Catch, which shows the message but does not move focus.
            ' Checking stops at the first bad box, so nothing is written unless all fourteen pass.
            promenna = CLng(TxtCisloMO_X.Text)
            ' Every X position allows 0 to 11500. For example, -5 or 11501 is rejected and focus
            ' returns to the offending box.
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Číslo MO)!") : TxtCisloMO_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Číslo MO)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtCisloMO_Y.Text)
            ' This Y limit of 4700 also applies to the card number, birth date and member-since
            ' fields.
            If (promenna < 0 Or promenna > 4700) Then : MsgBox("Nepovolený rozsah posunu (Číslo MO)!") : TxtCisloMO_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Číslo MO)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtCisloLegitimace_X.Text)
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!") : TxtCisloLegitimace_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtCisloLegitimace_Y.Text)
            If (promenna < 0 Or promenna > 4700) Then : MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!") : TxtCisloLegitimace_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Číslo legitimace)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtDatumNarozeni_X.Text)
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Datum narození)!") : TxtDatumNarozeni_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Datum narození)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtDatumNarozeni_Y.Text)
            If (promenna < 0 Or promenna > 4700) Then : MsgBox("Nepovolený rozsah posunu (Datum narození)!") : TxtDatumNarozeni_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Datum narození)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtJmeno_X.Text)
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Jméno)!") : TxtJmeno_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Jméno)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtJmeno_Y.Text)
            ' Name, address and MO membership use a tighter Y limit of 3900.
            If (promenna < 0 Or promenna > 3900) Then : MsgBox("Nepovolený rozsah posunu (Jméno)!") : TxtJmeno_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Jméno)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtAdresa_X.Text)
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Adresa)!") : TxtAdresa_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Adresa)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtAdresa_Y.Text)
            If (promenna < 0 Or promenna > 3900) Then : MsgBox("Nepovolený rozsah posunu (Adresa)!") : TxtAdresa_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Adresa)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtClenOdRoku_X.Text)
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Člen od roku)!") : TxtClenOdRoku_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Člen od roku)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtClenOdRoku_Y.Text)
            If (promenna < 0 Or promenna > 4700) Then : MsgBox("Nepovolený rozsah posunu (Člen od roku)!") : TxtClenOdRoku_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Člen od roku)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtClenMO_X.Text)
            If (promenna < 0 Or promenna > 11500) Then : MsgBox("Nepovolený rozsah posunu (Člen MO)!") : TxtClenMO_X.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Člen MO)!") : Exit Sub : End Try
        Try
            promenna = CLng(TxtClenMO_Y.Text)
            If (promenna < 0 Or promenna > 3900) Then : MsgBox("Nepovolený rozsah posunu (Člen MO)!") : TxtClenMO_Y.Focus() : Exit Sub : End If
        Catch ex As Exception : MsgBox("Nepovolený rozsah posunu (Člen MO)!") : Exit Sub : End Try

        ' Each box is converted again rather than stored from the checks above. All of them have
        ' just passed, so these conversions cannot fail here.
        tabulka.Tables(0).Rows(0)("CisloMOX") = CLng(TxtCisloMO_X.Text)
        tabulka.Tables(0).Rows(0)("CisloMOY") = CLng(TxtCisloMO_Y.Text)

        tabulka.Tables(0).Rows(0)("CisloLegitimaceX") = CLng(TxtCisloLegitimace_X.Text)
        tabulka.Tables(0).Rows(0)("CisloLegitimaceY") = CLng(TxtCisloLegitimace_Y.Text)

        tabulka.Tables(0).Rows(0)("DatumNarozeniX") = CLng(TxtDatumNarozeni_X.Text)
        tabulka.Tables(0).Rows(0)("DatumNarozeniY") = CLng(TxtDatumNarozeni_Y.Text)

        tabulka.Tables(0).Rows(0)("JmenoX") = CLng(TxtJmeno_X.Text)
        tabulka.Tables(0).Rows(0)("JmenoY") = CLng(TxtJmeno_Y.Text)

        tabulka.Tables(0).Rows(0)("AdresaX") = CLng(TxtAdresa_X.Text)
        tabulka.Tables(0).Rows(0)("AdresaY") = CLng(TxtAdresa_Y.Text)

        tabulka.Tables(0).Rows(0)("ClenOdRokuX") = CLng(TxtClenOdRoku_X.Text)
        tabulka.Tables(0).Rows(0)("ClenOdRokuY") = CLng(TxtClenOdRoku_Y.Text)

        tabulka.Tables(0).Rows(0)("ClenMOX") = CLng(TxtClenMO_X.Text)
        tabulka.Tables(0).Rows(0)("ClenMOY") = CLng(TxtClenMO_Y.Text)

        Try
            ' Update writes the modified row through the builder's command. Any database error is
            ' shown with its full exception text, and the form stays open.
            databaze.Update(tabulka, "TiskPrukazuMRS")
            MsgBox("Uloženo!")
        Catch ex As Exception : MsgBox("Nepodařilo se uložit nastavení potisku!" & vbNewLine & ex.ToString) : End Try
    End Sub

    Private Sub PohybFocusu(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCisloMO_X.KeyDown, TxtClenMO_Y.KeyDown, TxtCisloMO_Y.KeyDown,
            TxtClenOdRoku_Y.KeyDown, TxtAdresa_Y.KeyDown, TxtJmeno_Y.KeyDown, TxtDatumNarozeni_Y.KeyDown, TxtClenMO_X.KeyDown, TxtCisloLegitimace_Y.KeyDown, TxtClenOdRoku_X.KeyDown,
            TxtAdresa_X.KeyDown, TxtJmeno_X.KeyDown, TxtDatumNarozeni_X.KeyDown, TxtCisloLegitimace_X.KeyDown
        ' The boxes are expected to carry Tags 10 to 23, one per box, in the order focus should
        ' travel. The implicit conversion of the Object Tag to Integer depends on that.
        Dim aktualnipozice As Integer
        aktualnipozice = CType(sender, Control).Tag
        ' Enter, Right and Down advance to the next Tag, and from 23 they wrap to 10.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If aktualnipozice = 23 Then
                aktualnipozice = 10
            Else
                aktualnipozice = aktualnipozice + 1
            End If
        End If
        ' Left and Up go back one Tag, and from 10 they wrap to 23. Any other key leaves the
        ' number unchanged, so focus is simply set again on the same box.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If aktualnipozice = 10 Then
                aktualnipozice = 23
            Else
                aktualnipozice = aktualnipozice - 1
            End If
        End If
        ' Only the form's direct child controls are searched. The boxes must therefore sit
        ' directly on the form, and no two controls may share a Tag, or SingleOrDefault throws.
        Me.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = aktualnipozice).Focus()
        ' The navigation keys are marked as handled so the text box does not act on them as well.
        ' All other keys reach the box and type normally.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub
End Class
