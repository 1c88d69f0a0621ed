''' <summary>
''' Lets the user edit, check and save the catch rows (Ulovky) of one member for one year. On load
''' it sets column defaults and refills the table from the database, filtered by Letopocet and
''' HledanyClenID. The KS and KG totals are recomputed when a box is left, when a total label is
''' clicked and before saving. Saving goes through UpdateDatabase, which commits the edit, writes
''' through the table adapter and then runs the follow-up routines. Button1 offers to save, then
''' runs Proverka, and closes the form only if Proverka leaves Chyba at 0.
''' </summary>
Public Class UlovkyDetail
    ''' <summary>
    ''' Error flag. Proverka resets it to 0 and sets it to 1 at the first failed check, and
    ''' Button1_Click reads it to decide whether the form may close.
    ''' </summary>
    Private Chyba As Integer

    ''' <summary>
    ''' Called by both the save button and ZavriTo. Any exception from the adapter or the follow-up
    ''' calls is shown in a message box and is not rethrown, so callers go on as if the save had
    ''' run.
    ''' </summary>
    Private Sub UpdateDatabase()
        ' This pushes the edit in progress into the row; without it the last typed value would be
        ' neither detected nor saved.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        ' Commits the current row into the Ulovky table so that Update sees it as added or
        ' modified.
        Me.UlovkyBindingSource.EndEdit()
        Try
            ' Sends every pending insert, change and delete in Ulovky to the database. A
            ' DBConcurrencyException, caught below, stops the steps that follow it.
            Me.UlovkyTableAdapter.Update(Me.KartyClenuDataSet.Ulovky)
            KartyClenu.AktualizujData(False)
            ' AktivaceParametr1 picks which of the two follow-up routines runs after a successful
            ' write. Exactly one of them runs.
            If AktivaceParametr1 = False Then
                DoplneniDat()
            Else
                SmazaniDat()
            End If
            LabelUlozeno.Visible = True
            ' Refresh paints the label at once because Sleep then blocks the UI thread for a
            ' second. Without it the label would be shown and hidden again before it was ever
            ' drawn.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch ex As DBConcurrencyException
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")
        Catch ex As Exception
            MsgBox("Chyba při pokusu o uložení dat..." & Chr(13) & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' HasChanges looks at the whole dataset. If the user answers No, the edits stay pending in
    ''' memory and nothing is written, but the close can still go ahead.
    ''' </summary>
    Private Sub ZavriTo()
        Me.Validate()
        Me.UlovkyBindingSource.EndEdit()
        If Me.KartyClenuDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = vbYes Then
                UpdateDatabase()
            End If
        End If
    End Sub
    Private Sub UlovkyBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles UlovkyBindingNavigatorSaveItem.Click
        ' Totals are computed first so that the row being saved holds the current sums rather than
        ' the sums from the last recalculation.
        SouctyKsKg()
        ' The totals go into their labels; Mono's EndEdit does not read them into the catch, as .NET does.
        CelkemKSLabel1.DataBindings("Text").WriteValue()
        CelkemKGLabel1.DataBindings("Text").WriteValue()
        UpdateDatabase()
    End Sub

    Private Sub UlovkyDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GroupBox1.Text = "Úlovky " & Letopocet & " člena " & PrenosClena
        ' Sets defaults for rows added through the navigator. A new row gets IDClena =
        ' HledanyClenID, Dochazky = 1 and 0 in every other column. ID, Kupon, Revir and Podrevir
        ' are left untouched, so the user has to fill them in, and Proverka then checks them.
        For Each I As DataColumn In KartyClenuDataSet.Tables("Ulovky").Columns
            If I.ColumnName = "IDClena" Then 'Tady doplnit plnění ID člena z filtrovaného člena
                I.DefaultValue = HledanyClenID
            ElseIf I.ColumnName = "Dochazky" Then
                I.DefaultValue = 1
            ElseIf I.ColumnName = "ID" Or I.ColumnName = "Kupon" Or I.ColumnName = "Revir" Or I.ColumnName = "Podrevir" Then
            Else
                I.DefaultValue = 0
            End If
        Next
        Dim myOleDbConnection1 As New System.Data.OleDb.OleDbConnection()
        Dim ActiveConnectionPart1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim ActiveConnectionPart2 As String = "Data Source = " & AdresaDatabaze
        myOleDbConnection1.ConnectionString = ActiveConnectionPart1 & ActiveConnectionPart2
        Try
            ' Fill appends rows, so the table is cleared first; otherwise rows from an earlier
            ' load would stay mixed in.
            KartyClenuDataSet.Ulovky.Clear()
            UlovkyBindingSource.DataMember = "Ulovky"
            UlovkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' OleDb ignores parameter names and binds the ? markers by position. The values must
            ' therefore be added in the same order as the markers: Rok first, then IDClena.
            Dim UlovkyDataAdapter As New OleDb.OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = ? AND IDClena = ? ORDER BY Revir", UlovkyTableAdapter.Connection)
            UlovkyDataAdapter.SelectCommand.Parameters.AddWithValue("Rok", Letopocet)
            UlovkyDataAdapter.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
            UlovkyDataAdapter.Fill(KartyClenuDataSet.Ulovky)
        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy úlovků!" & Chr(13) & Chr(10) & ex.ToString)
        End Try
        ' Starts input at the coupon field, which is also where the Tag-based arrow navigation
        ' enters the field cycle.
        KuponTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Adds up the text boxes inside GroupBox1 by name: those containing KS into the piece count
    ''' and those containing KG into the weight. The sums go into the two total labels. Any text
    ''' that will not convert to Single jumps to CHYBA and shows "-" in both labels. An empty box
    ''' does this too, since converting "" throws.
    ''' </summary>
    Private Sub SouctyKsKg()
        On Error GoTo CHYBA
        Dim SumaKs As Long = 0, SumaKg As Single = 0
        ' The KS match is upper-cased first, so TloustKsTextBox counts too. For example, Kapr "3"
        ' and Stika "2" give a total of 5.
        For Each TextB As TextBox In GroupBox1.Controls.OfType(Of TextBox)().Where(Function(XX) XX.Name.ToUpper().Contains("KS"))
            SumaKs += CType(TextB.Text, Single)
        Next
        ' This match is case-sensitive, so only names that contain an upper-case KG are summed.
        For Each TextB As TextBox In GroupBox1.Controls.OfType(Of TextBox)().Where(Function(XX) XX.Name.Contains("KG"))
            SumaKg += CType(TextB.Text, Single)
        Next
        CelkemKSLabel1.Text = SumaKs
        CelkemKGLabel1.Text = SumaKg
        Exit Sub
CHYBA:
        CelkemKSLabel1.Text = "-"
        CelkemKGLabel1.Text = "-"
    End Sub

    Private Sub CelkemKSLabel_Click(sender As Object, e As EventArgs)
        SouctyKsKg()
    End Sub

    ''' <summary>
    ''' Both total labels share this handler, so clicking either one recomputes both sums.
    ''' </summary>
    Private Sub CelkemKSLabel1_Click(sender As Object, e As EventArgs) Handles CelkemKSLabel1.Click, CelkemKGLabel1.Click
        SouctyKsKg()
    End Sub

    Private Sub CelkemKGLabel_Click(sender As Object, e As EventArgs)
        SouctyKsKg()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ZavriTo()
        Proverka()
        If Chyba = 0 Then Me.Close()
    End Sub

    Private Sub KaprKSTextBox_Leave(sender As Object, e As EventArgs) Handles StikaKSTextBox.Leave, StikaKGTextBox.Leave, PodoustevKSTextBox.Leave, PodoustevKGTextBox.Leave, OstroretkaKSTextBox.Leave, OstroretkaKGTextBox.Leave, ParmaKSTextBox.Leave, ParmaKGTextBox.Leave, OkounKSTextBox.Leave, OkounKGTextBox.Leave, TloustKsTextBox.Leave, TloustKGTextBox.Leave, CejnKSTextBox.Leave, CejnKGTextBox.Leave, LinKSTextBox.Leave, LinKGTextBox.Leave, KaprKSTextBox.Leave, KaprKGTextBox.Leave, CandatKSTextBox.Leave, CandatKGTextBox.Leave, SumecKSTextBox.Leave, SumecKGTextBox.Leave, UhorKSTextBox.Leave, UhorKGTextBox.Leave, PObecnyKSTextBox.Leave, PObecnyKGTextBox.Leave, PDuhovyKSTextBox.Leave, PDuhovyKGTextBox.Leave, LipanKSTextBox.Leave, LipanKGTextBox.Leave, SivenKSTextBox.Leave, SivenKGTextBox.Leave, BolenKSTextBox.Leave, BolenKGTextBox.Leave, MarenaKSTextBox.Leave, MarenaKGTextBox.Leave, HlavatkaKSTextBox.Leave, HlavatkaKGTextBox.Leave, AmurKSTextBox.Leave, AmurKGTextBox.Leave, TolstolobikKSTextBox.Leave, TolstolobikKGTextBox.Leave, KarasKSTextBox.Leave, KarasKGTextBox.Leave, MnikKSTextBox.Leave, MnikKGTextBox.Leave, JesenKSTextBox.Leave, JesenKGTextBox.Leave, OstatniKSTextBox.Leave, OstatniKGTextBox.Leave
        ' Leaving an empty box does not recompute, so clearing a field does not immediately turn
        ' the totals into "-".
        If Len(sender.Text) > 0 Then SouctyKsKg()
    End Sub

    ''' <summary>
    ''' Checks every loaded row in field order: coupon, district, sub-district, visits, then each
    ''' fish's count/weight pair. Each failure sets Chyba, moves the binding source to the row so
    ''' the form shows it, and shows one message. Only the first problem found is reported.
    ''' </summary>
    Private Sub Proverka()
        Dim TableName1 As String = "Ulovky"
        Dim i As Long
        Chyba = 0
        For i = 0 To KartyClenuDataSet.Tables(TableName1).Rows.Count - 1
            Try
                ' A value that will not convert to Long (text or DBNull) lands in the catch as a
                ' non-numeric coupon. Numbers below the threshold count as too short.
                If CType(KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Kupon"), Long) < 100001400000 Then
                    Chyba = 1
                    UlovkyBindingSource.Position = i
                    MsgBox("Chyba v čísle kuponu povolenky (číslo musí být 12i místné)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                    Exit For
                End If
            Catch ex As Exception
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v čísle kuponu povolenky (údaj musí být číselný)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit For
            End Try

            ' Len must report 12 for the Kupon value.
            If Len(KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Kupon")) <> 12 Then
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v čísle kuponu povolenky (číslo musí být 12i místné)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit Sub
            End If
            ' Characters 6 and 7 of the coupon must equal the year minus 2000. For example, with
            ' Letopocet 2024 they must read "24".
            If CInt(Mid(CType(KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Kupon"), String), 6, 2)) <> Letopocet - 2000 Then
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v čísle kuponu povolenky (neodpovídá rok platnosti)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit Sub
            End If

            Try
                ' Accepted values are 400000 through 499999 plus the single value 251008. A value
                ' that cannot be compared as a number goes to the catch.
                If (KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Revir") < 400000 Or KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Revir") > 499999) And KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Revir") <> 251008 Then
                    Chyba = 1
                    UlovkyBindingSource.Position = i
                    MsgBox("Chyba v čísle revíru (číslo musí být šestimístné a začínat číslicí 4)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                    Exit For
                End If
            Catch ex As Exception
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v čísle revíru (číslo musí být šestimístné a začínat číslicí 4)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit For
            End Try

            ' The third character of the district number must be 1 or 3. For example, 431001
            ' passes and 422001 fails.
            If CInt(Mid(CType(KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Revir"), String), 3, 1)) <> 1 And CInt(Mid(CType(KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Revir"), String), 3, 1)) <> 3 Then
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v čísle revíru (třetí pozice musí být 1 (MP) nebo 3 (P) revír)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit Sub
            End If

            Try
                ' Comparing a non-numeric or empty value can throw, which the catch reports as a
                ' non-numeric character.
                If KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Podrevir") < 0 Then
                    Chyba = 1
                    UlovkyBindingSource.Position = i
                    MsgBox("Chyba v čísle podrevíru (číslo musí být 0 nebo větší)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                    Exit For
                End If
            Catch ex As Exception
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v čísle podrevíru (obsahuje nečíselný znak)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit For
            End Try

            Try
                ' At least one visit is required, which matches the default of 1 set on load.
                If KartyClenuDataSet.Tables(TableName1).Rows(i).Item("Dochazky") < 1 Then
                    Chyba = 1
                    UlovkyBindingSource.Position = i
                    MsgBox("Chyba v počtu docházek (číslo musí být větší než 0)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                    Exit For
                End If
            Catch ex As Exception
                Chyba = 1
                UlovkyBindingSource.Position = i
                MsgBox("Chyba v počtu docházek (obsahuje nečíselný znak)!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                Exit For
            End Try

            ' Each name in NazvyRyb, except "docházky", is turned into the column pair name & "KS"
            ' and name & "KG".
            For Each NamedVal1 In [Enum].GetNames(GetType(NazvyRyb)).ToList
                If NamedVal1 = "docházky" Then Continue For
                ' Count and weight must be both zero or both positive, and neither may be
                ' negative. For example, Kapr KS = 2 with KG = 0 is rejected, as is KS = 0 with KG
                ' = 1.5.
                If (KartyClenuDataSet.Tables(TableName1).Rows(i).Item(NamedVal1 & "KS") <= 0 And KartyClenuDataSet.Tables(TableName1).Rows(i).Item(NamedVal1 & "KG") > 0) Or _
                (KartyClenuDataSet.Tables(TableName1).Rows(i).Item(NamedVal1 & "KS") > 0 And KartyClenuDataSet.Tables(TableName1).Rows(i).Item(NamedVal1 & "KG") <= 0) Or _
                KartyClenuDataSet.Tables(TableName1).Rows(i).Item(NamedVal1 & "KS") < 0 Or _
                KartyClenuDataSet.Tables(TableName1).Rows(i).Item(NamedVal1 & "KG") < 0 Then
                    Chyba = 1
                    UlovkyBindingSource.Position = i
                    MsgBox("Byl nalezen nesoulad v datech úlovků - u ryby " & NamedVal1 & "!" & Chr(13) & "Bez opravy této chyby nebude možné uzavřít formulář")
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Moves focus between the fields using their Tag numbers, which form a ring from 10 to 63.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles DochazkyTextBox.KeyDown, PodrevirTextBox.KeyDown, RevirTextBox.KeyDown, KuponTextBox.KeyDown, CandatKSTextBox.KeyDown, StikaKSTextBox.KeyDown, PodoustevKSTextBox.KeyDown, OstroretkaKSTextBox.KeyDown, ParmaKSTextBox.KeyDown, OkounKSTextBox.KeyDown, TloustKsTextBox.KeyDown, CejnKSTextBox.KeyDown, LinKSTextBox.KeyDown, KaprKSTextBox.KeyDown, OstatniKSTextBox.KeyDown, JesenKSTextBox.KeyDown, MnikKSTextBox.KeyDown, KarasKSTextBox.KeyDown, TolstolobikKSTextBox.KeyDown, AmurKSTextBox.KeyDown, HlavatkaKSTextBox.KeyDown, MarenaKSTextBox.KeyDown, BolenKSTextBox.KeyDown, SivenKSTextBox.KeyDown, LipanKSTextBox.KeyDown, PDuhovyKSTextBox.KeyDown, PObecnyKSTextBox.KeyDown, UhorKSTextBox.KeyDown, SumecKSTextBox.KeyDown, StikaKGTextBox.KeyDown, PodoustevKGTextBox.KeyDown, OstroretkaKGTextBox.KeyDown, ParmaKGTextBox.KeyDown, OkounKGTextBox.KeyDown, TloustKGTextBox.KeyDown, CejnKGTextBox.KeyDown, LinKGTextBox.KeyDown, KaprKGTextBox.KeyDown, CandatKGTextBox.KeyDown, SumecKGTextBox.KeyDown, UhorKGTextBox.KeyDown, PObecnyKGTextBox.KeyDown, PDuhovyKGTextBox.KeyDown, LipanKGTextBox.KeyDown, SivenKGTextBox.KeyDown, BolenKGTextBox.KeyDown, MarenaKGTextBox.KeyDown, HlavatkaKGTextBox.KeyDown, AmurKGTextBox.KeyDown, TolstolobikKGTextBox.KeyDown, KarasKGTextBox.KeyDown, MnikKGTextBox.KeyDown, JesenKGTextBox.KeyDown, OstatniKGTextBox.KeyDown
        ' Tag is read before the key filter, so every control wired to this handler needs a Tag
        ' that converts to an integer.
        Dim ActiveControlTag = CInt(sender.Tag)
        ' Only Enter and the unshifted arrow keys are handled. Shift plus an arrow keeps its usual
        ' text-selection behaviour, while Shift+Enter still moves on.
        If Not (e.KeyCode = Keys.Enter Or (Not e.Shift And (e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up))) Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' Forward movement wraps from 63 back to 10.
            If ActiveControlTag = 63 Then ActiveControlTag = 10 Else ActiveControlTag += 1
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            ' Backward movement wraps from 10 to 63.
            If ActiveControlTag = 10 Then ActiveControlTag = 63 Else ActiveControlTag -= 1
        End If
        ' Relies on exactly one control in GroupBox1 carrying each Tag from 10 to 63. Setting
        ' Handled stops the key from also acting inside the box that was left.
        GroupBox1.Controls.OfType(Of Control)().SingleOrDefault(Function(XX) XX.Tag = ActiveControlTag).Focus()
        e.Handled = True
    End Sub


End Class
