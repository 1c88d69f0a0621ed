Imports System.Data.OleDb
''' <summary>
''' Formulář pro zpracování záznamů ulovků.
''' Záznamy ulovků se upravují pouze v tomto formuláři, na ostatních formulářích jsou pouze zobrazeny.
''' </summary>
Partial Public Class ZaznamyUlovku
    Inherits System.Windows.Forms.Form


    Private Sub UlovkyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles UlovkyBindingNavigatorSaveItem.Click
        UpdateDatabase()

    End Sub
    ''' <summary>
    ''' Procedura aktualizuje data v databázi záznamů ulovků.
    ''' Je volána při uložení a při uzavření formuláře, pokud byly provedeny změny.
    ''' </summary>

    Private Sub UpdateDatabase()
        ' Writing the focused box (Mono's Validate does nothing) and the totals that SouctyRyb
        ' sets by code, then EndEdit, commit the pending row. Without them the last typed value
        ' never reaches the data set, so it is neither saved nor counted by HasChanges.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        CelkemKsLabel.DataBindings("Text").WriteValue()
        CelkemKgLabel.DataBindings("Text").WriteValue()
        UlovkyBindingSource.EndEdit()

        Try
            UlovkyTableAdapter.Update(UlovkyDataSet.Ulovky)
            LabelUlozeno.Visible = True
            ' The label is painted before Sleep, because the UI thread is blocked for that second
            ' and cannot repaint.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As System.Data.DBConcurrencyException
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")
        Catch ex As Exception
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)

        End Try

    End Sub
    Private ZavreniZruseno As Boolean

    Private Sub ZavriTo()
        ZavreniZruseno = False
        Validate()
        UlovkyBindingSource.EndEdit()

        ' Declining discards the edits; a failed save keeps the form open.
        If UlovkyDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
                ZavreniZruseno = UlovkyDataSet.HasChanges
            End If
        End If
    End Sub


    Private Sub ZaznamyUlovku_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ZavriTo()
        If ZavreniZruseno Then
            e.Cancel = True
        End If

    End Sub

    Private Sub ZaznamyUlovku_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Záznamy úlovků za rok " & Letopocet

        Dim cn As New OleDb.OleDbConnection
        Dim ConnParam1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ConnParam2 As String = "Data Source = " & AdresaDatabaze
        cn.ConnectionString = ConnParam1 & ConnParam2

        Try
            ' The table is cleared so rows from an earlier fill do not pile up.
            UlovkyDataSet.Ulovky.Clear()
            UlovkyBindingSource.DataMember = "Ulovky"
            ' The update uses this connection, so it must point to the same file the rows were
            ' read from.
            UlovkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze

            Dim da As New OleDbDataAdapter(SQLUlovky, Me.UlovkyTableAdapter.Connection)

            ' If loading fails, the form stays open with an empty table.
            da.Fill(Me.UlovkyDataSet.Ulovky)

        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy úlovků!")
        End Try
    End Sub

    ''' <summary>
    ''' Procedura spočítá celkový počet kusů a kilogramů ryb.
    ''' </summary>

    Private Sub SouctyRyb()

        Dim SumaKs As Long = 0
        Dim SumaKg As Single = 0
        Dim kontrola As TextBox
        ' The species list comes from NazvyRyb. "docházky" is dropped because it has no Ks/Kg pair
        ' to add up. Removing and re-adding "Marena" leaves it in the list exactly once, at the
        ' end.
        Dim PomSeznamRyb As List(Of String) = [Enum].GetNames(GetType(NazvyRyb)).ToList()
        PomSeznamRyb.Remove("docházky")
        PomSeznamRyb.Remove("Marena")
        PomSeznamRyb.Add("Marena")

        Try
            For Each Ryba As String In PomSeznamRyb

                ' Every remaining name needs both a "KsTextBox" and a "KgTextBox" control. A
                ' missing control or text that is not a number ends in the catch, and both totals
                ' show "Chyba".
                kontrola = CType(Controls.Find(Ryba & "KsTextBox", True).SingleOrDefault, TextBox)
                If kontrola.Text <> "" Then
                    SumaKs += CInt(kontrola.Text)
                End If

                kontrola = CType(Controls.Find(Ryba & "KgTextBox", True).SingleOrDefault, TextBox)
                If kontrola.Text <> "" Then
                    SumaKg += CSng(kontrola.Text)
                End If
            Next

            ' For example, Kapr 3 pieces and 4.5 kg plus Lin 2 pieces and 1.25 kg gives "5 " and
            ' "5.75 ". The decimal separator follows the current culture.
            CelkemKsLabel.Text = SumaKs & " "
            CelkemKgLabel.Text = Format(SumaKg, "0.00") & " "
        Catch exc As Exception
            CelkemKsLabel.Text = "Chyba"
            CelkemKgLabel.Text = "Chyba"
        End Try

    End Sub

    ''' <summary>
    ''' Procedura sleduje KeyDown událost klávesnice s cílem přesunout focus na další textové pole, pokud není prázdné.
    ''' Chci jen funkční klávesy..
    ''' </summary>

    Private Sub PohybFocusu(ByVal sender As Object, ByVal e As KeyEventArgs) Handles PObecnyKsTextBox.KeyDown, PObecnyKgTextBox.KeyDown, DochazkyTextBox.KeyDown, KaprKsTextBox.KeyDown, KaprKgTextBox.KeyDown, LinKgTextBox.KeyDown, LinKsTextBox.KeyDown, CejnKgTextBox.KeyDown, CejnKsTextBox.KeyDown, TloustKgTextBox.KeyDown, TloustKsTextBox.KeyDown, OkounKgTextBox.KeyDown, OkounKsTextBox.KeyDown, ParmaKgTextBox.KeyDown, ParmaKsTextBox.KeyDown, OstroretkaKgTextBox.KeyDown, OstroretkaKsTextBox.KeyDown, PodoustevKgTextBox.KeyDown, PodoustevKsTextBox.KeyDown, StikaKgTextBox.KeyDown, StikaKsTextBox.KeyDown, CandatKgTextBox.KeyDown, CandatKsTextBox.KeyDown, SumecKsTextBox.KeyDown, UhorKgTextBox.KeyDown, UhorKsTextBox.KeyDown, PDuhovyKgTextBox.KeyDown, PDuhovyKsTextBox.KeyDown, LipanKgTextBox.KeyDown, LipanKsTextBox.KeyDown, SivenKgTextBox.KeyDown, SivenKsTextBox.KeyDown, BolenKgTextBox.KeyDown, BolenKsTextBox.KeyDown, MarenaKgTextBox.KeyDown, MarenaKsTextBox.KeyDown, HlavatkaKgTextBox.KeyDown, HlavatkaKsTextBox.KeyDown, AmurKgTextBox.KeyDown, AmurKsTextBox.KeyDown, TolstolobikKgTextBox.KeyDown, TolstolobikKsTextBox.KeyDown, KarasKgTextBox.KeyDown, KarasKsTextBox.KeyDown, MnikKgTextBox.KeyDown, MnikKsTextBox.KeyDown, OstatniKsTextBox.KeyDown, OstatniKgTextBox.KeyDown, SumecKgTextBox.KeyDown, JesenKsTextBox.KeyDown, JesenKgTextBox.KeyDown, PodrevirTextBox.KeyDown, RevirTextBox.KeyDown

        Dim SideratkoInteger As New SideratkoInteger
        ' Each handled control must carry its position in Tag. For other keys the position stays
        ' the same, so focus stays on the sender.
        SideratkoInteger.Integeratko = CType(sender, Control).Tag

        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Right) Or (e.KeyCode = Keys.Down)) Then
            ' Positions 10 to 62 form a closed cycle. Enter, Right and Down go forward and wrap
            ' from 62 to 10. Left and Up go back and wrap from 10 to 62. Every control in the
            ' cycle needs its own Tag in that range.
            If SideratkoInteger.Integeratko = 62 Then
                SideratkoInteger.Integeratko = 10
            Else
                SideratkoInteger.Integeratko = SideratkoInteger.Integeratko + 1
            End If
        End If
        If ((e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Up)) Then
            If SideratkoInteger.Integeratko = 10 Then
                SideratkoInteger.Integeratko = 62
            Else
                SideratkoInteger.Integeratko = SideratkoInteger.Integeratko - 1
            End If
        End If

        ' Focus moves to the one control in GroupBox1 or directly on the form that
        ' SideratkoInteger.Sideratko accepts. If two controls match, SingleOrDefault throws. If
        ' none matches, Focus is called on Nothing and fails. Handled is set only for Enter and
        ' the arrows, so the box still gets its editing keys.
        GroupBox1.Controls.OfType(Of Control).ToList().Union(Me.Controls.OfType(Of Control).ToList()).SingleOrDefault(AddressOf SideratkoInteger.Sideratko).Focus()
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub


    Private Sub KaprKsTextBox_TextChanged(sender As Object, e As EventArgs) Handles PObecnyKsTextBox.TextChanged, PObecnyKgTextBox.TextChanged, JesenKsTextBox.TextChanged, JesenKgTextBox.TextChanged, SumecKsTextBox.TextChanged, SumecKgTextBox.TextChanged, OstatniKsTextBox.TextChanged, OstatniKgTextBox.TextChanged, MnikKsTextBox.TextChanged, MnikKgTextBox.TextChanged, KarasKsTextBox.TextChanged, KarasKgTextBox.TextChanged, TolstolobikKsTextBox.TextChanged, TolstolobikKgTextBox.TextChanged, AmurKsTextBox.TextChanged, AmurKgTextBox.TextChanged, HlavatkaKsTextBox.TextChanged, HlavatkaKgTextBox.TextChanged, MarenaKgTextBox.TextChanged, MarenaKsTextBox.TextChanged, BolenKsTextBox.TextChanged, BolenKgTextBox.TextChanged, SivenKsTextBox.TextChanged, SivenKgTextBox.TextChanged, LipanKgTextBox.TextChanged, LipanKsTextBox.TextChanged, PDuhovyKgTextBox.TextChanged, PDuhovyKsTextBox.TextChanged, UhorKsTextBox.TextChanged, UhorKgTextBox.TextChanged, CandatKgTextBox.TextChanged, CandatKsTextBox.TextChanged, StikaKgTextBox.TextChanged, StikaKsTextBox.TextChanged, PodoustevKsTextBox.TextChanged, PodoustevKgTextBox.TextChanged, OstroretkaKgTextBox.TextChanged, OstroretkaKsTextBox.TextChanged, ParmaKgTextBox.TextChanged, ParmaKsTextBox.TextChanged, OkounKsTextBox.TextChanged, OkounKgTextBox.TextChanged, TloustKsTextBox.TextChanged, TloustKgTextBox.TextChanged, CejnKsTextBox.TextChanged, CejnKgTextBox.TextChanged, LinKsTextBox.TextChanged, LinKgTextBox.TextChanged, KaprKsTextBox.TextChanged, KaprKgTextBox.TextChanged
        SouctyRyb()

    End Sub

    Private Sub FiltrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrToolStripMenuItem.Click
        ' Closing first runs FormClosing with its save prompt, and only then is the filter form
        ' shown.
        Me.Close()
        If Not IsDisposed Then Exit Sub
        FiltrUlovku.Show()

    End Sub

    ''' <summary>
    ''' Procedura rovná se smazání aktuálního záznamu, včetně jeho odstranění z DataSource.
    ''' Po smazání se musí ale provést command UPDATE (tj. uložení aktuálního stavu).
    ''' </summary>

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If MsgBox("Chystáte se odstranit záznam úlovků! Opravdu odstranit?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub

        Else
            ' Here the sense is reversed: "Yes" keeps the record and "No" deletes it.
            If MsgBox("Pozor! Je připraveno odstranění záznamu! Mám odstranění zrušit?" & vbCr & "Pokud kliknete na << Ne >>, pak bude záznam definitivně odstraněn!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Exit Sub
            End If


        End If

        ' The row is only marked as deleted in the data set. It leaves the database on the next
        ' save, including saving at close.
        UlovkyBindingSource.RemoveCurrent()

    End Sub

    ''' <summary>
    ''' Zobrazení údajů o držiteli povolenky k danému záznamu úlovků.
    ''' Jeden z případů, kdy záznamy úlovků není nutno ukládat. Otevírá se přímo databáze povolenek.
    ''' </summary>

    Private Sub DržitelPovolenkyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DržitelPovolenkyToolStripMenuItem.Click

        Dim cnn As New OleDb.OleDbConnection
        Dim ConnParam1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ConnParam2 As String = "Data Source = " & AdresaDatabaze
        cnn.ConnectionString = ConnParam1 & ConnParam2
        ' OLE DB parameters are positional. The names are ignored, so the order must stay Rok,
        ' then Kupon.
        Dim da As New OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok = ? AND Kupon = ?", cnn)
        da.SelectCommand.Parameters.AddWithValue("@Rok", Letopocet)
        da.SelectCommand.Parameters.AddWithValue("@Kupon", LabelKupon.Text)
        Dim Povol As New DataTable
        da.Fill(Povol)
        ' When several permits match, only the first one is shown.
        If Povol.Rows.Count = 0 Then
            MsgBox("Povolenka s číslem kuponu " & LabelKupon.Text & " nebyla v databázi vydaných povolenek na rok " & Letopocet & " NALEZENA!")
            Exit Sub
        End If

        MsgBox("Číslo kuponu : " & Povol.Rows(0).Item("Kupon") & Chr(13) &
               "Držitel : " & Povol.Rows(0).Item("Drzitel") & Chr(13) &
               "Legitimace : " & Povol.Rows(0).Item("Legitimace") & Chr(13) &
                   "Adresa : " & Povol.Rows(0).Item("Adresa") & Chr(13) &
               "Datum narození : " & Povol.Rows(0).Item("DatumNarozeni") & Chr(13) &
                   "Člen MO : " & Povol.Rows(0).Item("ZMO"))


    End Sub
End Class
