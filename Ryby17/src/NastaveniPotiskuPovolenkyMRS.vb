' Loads, validates and saves twenty X/Y print offsets kept in the first row of the
' TiskPovolenkyMRS table of the Jet database found at AdresaDatabaze. On load, each column of that
' row is copied into its own text box. Button1 re-reads the table, checks every box against a
' fixed range, writes the values back into the first row and saves it through a command builder.
' All the text boxes share one KeyDown handler that moves focus between them in numeric Tag order,
' wrapping at both ends, so the Tag numbers must stay in step with the on-screen order.
Imports System.Data.OleDb

Public Class NastaveniPotiskuPovolenkyMRS
    Private Sub NastaveniPotiskuPovolenkyMRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The help text tells the user that 0 is the left or top edge and that larger numbers move
        ' a field right or down, measured along the paper rather than the text; this matches the
        ' lower bound of 0 used when saving.
        LabelInfo.Text = "Vodorovná pozice: - levý okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje doprava. Svislá pozice: - horní okraj má pozici 0 (nula), zvětšováním čísla se kolonka posunuje dolů." & vbCrLf & "Posun ve směru svislém a vodorovném je orientován směrem papíru, ne směrem textu!"

        'Nacitani nastaveni k tisku
        Dim oleDbConnection1 As New OleDbConnection
        Dim ConnString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DataSource As String = "Data Source = " & AdresaDatabaze
        oleDbConnection1.ConnectionString = ConnString & DataSource

        ' Fill opens the closed connection itself and closes it again afterwards, so there is no
        ' explicit Open or Close.
        Dim dsAdapter As New OleDbDataAdapter("SELECT * FROM TiskPovolenkyMRS", oleDbConnection1)
        Dim dstSAPTiskPovolenkyMRS As New DataTable
        dsAdapter.Fill(dstSAPTiskPovolenkyMRS)

        ' Only the first row is read, so the table must hold at least one row; if it is empty,
        ' Rows(0) raises an exception and the form does not finish loading. Each Object value is
        ' converted to text for the matching box.
        TxtCisloPovolenky_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("CisloPovolenkyX")
        TxtCisloPovolenky_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("CisloPovolenkyY")
        TxtPlatnostOD_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("PlatnostODX")
        TxtPlatnostOD_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("PlatnostODY")
        TxtPlatnostDO_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("PlatnostDOX")
        TxtPlatnostDO_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("PlatnostDOY")
        TxtDrzitel_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("DrzitelX")
        TxtDrzitel_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("DrzitelY")
        TxtAdresa1_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("Adresa1X")
        TxtAdresa1_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("Adresa1Y")
        TxtAdresa2_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("Adresa2X")
        TxtAdresa2_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("Adresa2Y")
        TxtClenMO_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("ClenMOX")
        TxtClenMO_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("ClenMOY")
        TxtListek_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("ListekX")
        TxtListek_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("ListekY")
        TxtVydal_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("VydalX")
        TxtVydal_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("VydalY")
        TxtDne_X.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("VydalDneX")
        TxtDne_Y.Text = dstSAPTiskPovolenkyMRS.Rows(0).Item("VydalDneY")
    End Sub
    ''' <summary>
    ''' Closes the form without saving; changes typed since loading are lost.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the settings. The table is read again rather than reused from Load, so the adapter,
    ''' the DataSet table name and the command builder all belong to this call.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim oleDbConnection1 As New OleDbConnection
        Dim ConnString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DataSource As String = "Data Source = " & AdresaDatabaze
        oleDbConnection1.ConnectionString = ConnString & DataSource

        Dim dsAdapter As New OleDbDataAdapter("SELECT * FROM TiskPovolenkyMRS", oleDbConnection1)
        Dim dstSAPTiskPovolenkyMRS As New DataSet
        ' The DataSet table is named TiskPovolenkyMRS so that the Update call at the end can point
        ' at the same name.
        dsAdapter.Fill(dstSAPTiskPovolenkyMRS, "TiskPovolenkyMRS")
        ' The command builder creates the UPDATE command from the SELECT above. That needs a
        ' primary key or unique column in the returned columns; without one, Update throws, and
        ' the catch below reports the error.
        Dim oleDBcBuilder As New OleDbCommandBuilder(dsAdapter)

        'Vstupni kontroly

        Dim ChybaChybka As Long 'Sem priradim a kontroluji chybu pri prevodu na LONG a kontroluji
        ' Each box is checked in turn, top to bottom, and the first failure ends the method, so
        ' only one message appears and nothing is saved. Example: "abc" or an empty box makes CLng
        ' throw and the catch shows the message; "-5" passes CLng but fails the range test and
        ' also moves focus to that box. A decimal entry written with the current culture's
        ' separator is rounded by CLng rather than refused.
        Try
            ChybaChybka = CLng(TxtCisloPovolenky_X.Text)
            ' Every X offset shares the upper limit of 11500.
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Číslo povolenky)!")
                TxtCisloPovolenky_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Číslo povolenky)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtCisloPovolenky_Y.Text)
            ' The Y limits differ from field to field (4900 here, 5000 for both validity dates,
            ' 3200 for the holder, 3900 and 3300 for the address lines, 4200 for ClenMO and Vydal,
            ' 5300 for the licence, 5200 for the date). Changing one box's limit does not affect
            ' the others.
            If ChybaChybka < 0 Or ChybaChybka > 4900 Then
                MsgBox("Nepovolený rozsah posunu (Číslo povolenky)!")
                TxtCisloPovolenky_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Číslo povolenky)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtPlatnostOD_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Platnost od)!")
                TxtPlatnostOD_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Platnost od)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtPlatnostOD_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 5000 Then
                MsgBox("Nepovolený rozsah posunu (Platnost od)!")
                TxtPlatnostOD_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Platnost od)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtPlatnostDO_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Platnost do)!")
                TxtPlatnostDO_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Platnost do)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtPlatnostDO_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 5000 Then
                MsgBox("Nepovolený rozsah posunu (Platnost do)!")
                TxtPlatnostDO_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Platnost do)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtDrzitel_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Jméno držitele)!")
                TxtDrzitel_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Jméno držitele)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtDrzitel_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 3200 Then
                MsgBox("Nepovolený rozsah posunu (Jméno držitele)!")
                TxtDrzitel_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Jméno držitele)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtAdresa1_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Adresa 1. řádek)!")
                TxtAdresa1_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Adresa 1. řádek)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtAdresa1_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 3900 Then
                MsgBox("Nepovolený rozsah posunu (Adresa 1. řádek)!")
                TxtAdresa1_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Adresa 1. řádek)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtAdresa2_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Adresa 2. řádek)!")
                TxtAdresa2_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Adresa 2. řádek)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtAdresa2_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 3300 Then
                MsgBox("Nepovolený rozsah posunu (Adresa 2. řádek)!")
                TxtAdresa2_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Adresa 2. řádek)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtClenMO_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Člen MO)!")
                TxtClenMO_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Člen MO)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtClenMO_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 4200 Then
                MsgBox("Nepovolený rozsah posunu (Člen MO)!")
                TxtClenMO_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Člen MO)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtListek_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Státní rybářský lístek)!")
                TxtListek_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Státní rybářský lístek)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtListek_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 5300 Then
                MsgBox("Nepovolený rozsah posunu (Státní rybářský lístek)!")
                TxtListek_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Státní rybářský lístek)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtVydal_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Vydal)!")
                TxtVydal_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Vydal)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtVydal_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 4200 Then
                MsgBox("Nepovolený rozsah posunu (Vydal)!")
                TxtVydal_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Vydal)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtDne_X.Text)
            If ChybaChybka < 0 Or ChybaChybka > 11500 Then
                MsgBox("Nepovolený rozsah posunu (Dne)!")
                TxtDne_X.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Dne)!")
            Exit Sub
        End Try
        Try
            ChybaChybka = CLng(TxtDne_Y.Text)
            If ChybaChybka < 0 Or ChybaChybka > 5200 Then
                MsgBox("Nepovolený rozsah posunu (Dne)!")
                TxtDne_Y.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nepovolený rozsah posunu (Dne)!")
            Exit Sub
        End Try

        ' Each text is converted again instead of reusing ChybaChybka, which only holds the last
        ' value checked. The checks above make sure every CLng here succeeds. Only row 0 is
        ' changed, the same row that Load showed.
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("CisloPovolenkyX") = CLng(TxtCisloPovolenky_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("CisloPovolenkyY") = CLng(TxtCisloPovolenky_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("PlatnostODX") = CLng(TxtPlatnostOD_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("PlatnostODY") = CLng(TxtPlatnostOD_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("PlatnostDOX") = CLng(TxtPlatnostDO_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("PlatnostDOY") = CLng(TxtPlatnostDO_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("DrzitelX") = CLng(TxtDrzitel_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("DrzitelY") = CLng(TxtDrzitel_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("Adresa1X") = CLng(TxtAdresa1_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("Adresa1Y") = CLng(TxtAdresa1_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("Adresa2X") = CLng(TxtAdresa2_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("Adresa2Y") = CLng(TxtAdresa2_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("ClenMOX") = CLng(TxtClenMO_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("ClenMOY") = CLng(TxtClenMO_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("ListekX") = CLng(TxtListek_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("ListekY") = CLng(TxtListek_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("VydalX") = CLng(TxtVydal_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("VydalY") = CLng(TxtVydal_Y.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("VydalDneX") = CLng(TxtDne_X.Text)
        dstSAPTiskPovolenkyMRS.Tables(0).Rows(0).Item("VydalDneY") = CLng(TxtDne_Y.Text)

        Try
            ' Update sends the modified row through the generated UPDATE command. "Uloženo!"
            ' appears only if that call returns without an exception.
            dsAdapter.Update(dstSAPTiskPovolenkyMRS, "TiskPovolenkyMRS")
            MsgBox("Uloženo!")
        Catch ex As Exception
            ' The full exception text is shown so that a database or command-builder error can be
            ' read straight from the message box.
            MsgBox("Nepodařilo se uložit nastavení potisku!" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Moves focus between the offset boxes using their numeric Tags (10 to 29). Enter, Right and
    ''' Down move forward; Left and Up move back. Any other key leaves the tag unchanged, so focus
    ''' is set again on the same box and the key is not marked as handled.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles _
        TxtCisloPovolenky_X.KeyDown,
        TxtCisloPovolenky_Y.KeyDown,
        TxtPlatnostOD_X.KeyDown,
        TxtPlatnostOD_Y.KeyDown,
        TxtPlatnostDO_X.KeyDown,
        TxtPlatnostDO_Y.KeyDown,
        TxtDrzitel_X.KeyDown,
        TxtDrzitel_Y.KeyDown,
        TxtAdresa1_X.KeyDown,
        TxtAdresa1_Y.KeyDown,
        TxtAdresa2_X.KeyDown,
        TxtAdresa2_Y.KeyDown,
        TxtClenMO_X.KeyDown,
        TxtClenMO_Y.KeyDown,
        TxtListek_X.KeyDown,
        TxtListek_Y.KeyDown,
        TxtVydal_X.KeyDown,
        TxtVydal_Y.KeyDown,
        TxtDne_X.KeyDown,
        TxtDne_Y.KeyDown

        'Tagy
        'TxtCisloPovolenky_X = 10
        'TxtCisloPovolenky_Y = 11
        'TxtPlatnostOD_X = 12
        'TxtPlatnostOD_Y = 13      
        'TxtPlatnostDO_X = 14
        'TxtPlatnostDO_Y = 15
        'TxtDrzitel_X = 16
        'TxtDrzitel_Y = 17
        'TxtAdresa1_X = 18
        'TxtAdresa1_Y = 19
        'TxtAdresa2_X = 20
        'TxtAdresa2_Y = 21
        'TxtClenMO_X = 22
        'TxtClenMO_Y = 23
        'TxtListek_X = 24
        'TxtListek_Y = 25
        'TxtVydal_X = 26
        'TxtVydal_Y = 27
        'TxtDne_X = 28
        'TxtDne_Y = 29

        'Kliknul sem. V handles se deklaruji udalosti, nad kterymi se kod provede. Read 'Handles' jako 'a take...'

        'tedka si muzu ten tag nacist ('nastavit aktivni soucasny prvek')
        Dim InputTagChange As Integer = CInt(CType(sender, Control).Tag)
        ' Moving forward wraps from the last tag back to the first. Example: Tag 17 with Down
        ' gives 18, and Tag 29 with Enter gives 10.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down) Then
            If InputTagChange = 29 Then 'Preskakuji pod sebe, cili od pozice X: prejdu na pozici Y: atd.
                'Zpracovava na KeyDown
                InputTagChange = 10
            Else
                InputTagChange = InputTagChange + 1
            End If
        End If
        ' Moving back wraps the other way. Example: Tag 10 with Up gives 29, and Tag 20 with Left
        ' gives 19.
        If (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up) Then
            If InputTagChange = 10 Then 'Preskakuji pod sebe, cili od pozice X: prejdu na pozici Y: atd.
                'Zpracovava na KeyDown
                InputTagChange = 29
            Else
                InputTagChange = InputTagChange - 1
            End If
        End If
        ' Only the form's direct child controls are searched, and each Tag is compared with the
        ' target number, so exactly one control may carry each tag. If two match, SingleOrDefault
        ' throws; if none match, it returns Nothing and the Focus call fails.
        Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = InputTagChange).Focus()
        ' Marking navigation keys as handled stops the text box from also acting on them, for
        ' example moving the caret on Left or Right, after focus has already moved.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up
    End Sub
End Class
