' Records one year's catch report for a single permit coupon. Numeric fields are coloured red or
' white as they change, and TestDat checks every field before any save. When all checks pass,
' TestDat calls UlozData, which adds a row to Ulovky for Letopocet and sets Vraceno on the
' matching Povolenky row. The save commands share the CisloChyby flag: TestDat sets it to 1 on
' entry and to 0 only after all checks pass, and each handler reads it afterwards to decide
' whether to close the form and which form to open. Every database access builds its own Jet OLE
' DB connection from AdresaDatabaze.
Imports System.Data.OleDb
Partial Public Class NoveUlovky
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First counts this year's Ulovky rows to enforce the demo limit. It then loads the year's
    ''' rows so OleDbCommandBuilder can derive an INSERT, adds one new row built from the form
    ''' fields and pushes it with Update. The Povolenky step runs whether or not the insert
    ''' succeeded.
    ''' </summary>
    Private Sub UlozData()
        Dim dbConn As New OleDbConnection
        Dim dbProv As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dbSource As String = "Data Source = " & AdresaDatabaze
        dbConn.ConnectionString = dbProv & dbSource
        ' Only the row count is used. With LicencePocetClenuMO = 10 and 10 rows for the year the
        ' save stops; with 9 rows it goes on.
        Dim adapterTest As New OleDbDataAdapter("SELECT ID FROM Ulovky WHERE Rok = " & Letopocet, dbConn)

        Dim tableTest As New DataTable
        adapterTest.Fill(tableTest)
        If LicencePocetClenuMO = 10 And tableTest.Rows.Count >= 10 Then
            MsgBox("Lituji, ale aplikace běží v režimu demoverze," & vbNewLine &
                "při kterém můžete uložit nejvýše deset záznamů úlovků!" & vbCr &
                "Nemohu proto založit další záznam úlovků!")
            Exit Sub
        End If

        Dim dtbConn As New OleDbConnection
        Dim dtbProv As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dtbSource As String = "Data Source = " & AdresaDatabaze
        dtbConn.ConnectionString = dtbProv & dtbSource

        Dim vychozi As String
        vychozi = "SELECT * FROM Ulovky WHERE Rok = " & Letopocet
        Dim adapter As New OleDbDataAdapter(vychozi, dtbConn)
        Dim dataSet As New DataSet
        adapter.Fill(dataSet, "Ulovky")

        ' The builder must exist before Update is called, because it supplies the INSERT command
        ' generated from the SELECT * column list.
        Dim commandBuilder As New OleDbCommandBuilder(adapter)
        ' NewRow takes the schema loaded by Fill, so every column assigned below must exist in
        ' Ulovky.
        Dim NovyRadek As DataRow = dataSet.Tables("Ulovky").NewRow
        ' The record is tied to the year and the member. Text values are converted to the column
        ' types on assignment, which TestDat has already checked are numeric.
        NovyRadek("Rok") = Letopocet
        NovyRadek("IDClena") = IDClenaUlovky

        NovyRadek("Kupon") = LabelKupon.Text
        NovyRadek("Revir") = RevirTextBox.Text
        NovyRadek("Podrevir") = PodrevirTextBox.Text
        NovyRadek("Dochazky") = DochazkyTextBox.Text

        NovyRadek("KaprKS") = KaprKsTextBox.Text
        NovyRadek("KaprKG") = KaprKgTextBox.Text
        NovyRadek("LinKS") = LinKsTextBox.Text
        NovyRadek("LinKG") = LinKgTextBox.Text
        NovyRadek("CejnKS") = CejnKsTextBox.Text
        NovyRadek("CejnKG") = CejnKgTextBox.Text
        NovyRadek("TloustKS") = TloustKsTextBox.Text
        NovyRadek("TloustKG") = TloustKgTextBox.Text
        NovyRadek("OkounKS") = OkounKsTextBox.Text
        NovyRadek("OkounKG") = OkounKgTextBox.Text
        NovyRadek("ParmaKS") = ParmaKsTextBox.Text
        NovyRadek("ParmaKG") = ParmaKgTextBox.Text
        NovyRadek("OstroretkaKS") = OstroretkaKsTextBox.Text
        NovyRadek("OstroretkaKG") = OstroretkaKgTextBox.Text
        NovyRadek("PodoustevKS") = PodoustevKsTextBox.Text
        NovyRadek("PodoustevKG") = PodoustevKgTextBox.Text
        NovyRadek("StikaKS") = StikaKsTextBox.Text
        NovyRadek("StikaKG") = StikaKgTextBox.Text
        NovyRadek("CandatKS") = CandatKsTextBox.Text
        NovyRadek("CandatKG") = CandatKgTextBox.Text
        NovyRadek("SumecKS") = SumecKsTextBox.Text
        NovyRadek("SumecKG") = SumecKgTextBox.Text
        NovyRadek("UhorKS") = UhorKsTextBox.Text
        NovyRadek("UhorKG") = UhorKgTextBox.Text
        NovyRadek("PObecnyKS") = PObecnyKsTextBox.Text
        NovyRadek("PObecnyKG") = PObecnyKgTextBox.Text
        NovyRadek("PDuhovyKS") = PDuhovyKsTextBox.Text
        NovyRadek("PDuhovyKG") = PDuhovyKgTextBox.Text
        NovyRadek("LipanKS") = LipanKsTextBox.Text
        NovyRadek("LipanKG") = LipanKgTextBox.Text
        NovyRadek("SivenKS") = SivenKsTextBox.Text
        NovyRadek("SivenKG") = SivenKgTextBox.Text
        NovyRadek("BolenKS") = BolenKsTextBox.Text
        NovyRadek("BolenKG") = BolenKgTextBox.Text
        NovyRadek("MarenaKS") = MarenaKsTextBox.Text
        NovyRadek("MarenaKG") = MarenaKgTextBox.Text
        NovyRadek("HlavatkaKS") = HlavatkaKsTextBox.Text
        NovyRadek("HlavatkaKG") = HlavatkaKgTextBox.Text
        NovyRadek("AmurKS") = AmurKsTextBox.Text
        NovyRadek("AmurKG") = AmurKgTextBox.Text
        NovyRadek("TolstolobikKS") = TolstolobikKsTextBox.Text
        NovyRadek("TolstolobikKG") = TolstolobikKgTextBox.Text
        NovyRadek("KarasKS") = KarasKsTextBox.Text
        NovyRadek("KarasKG") = KarasKgTextBox.Text
        NovyRadek("MnikKS") = MnikKsTextBox.Text
        NovyRadek("MnikKG") = MnikKgTextBox.Text

        NovyRadek("JesenKS") = JesenKsTextBox.Text
        NovyRadek("JesenKG") = JesenKgTextBox.Text
        NovyRadek("OstatniKS") = OstatniKsTextBox.Text
        NovyRadek("OstatniKG") = OstatniKgTextBox.Text
        ' Totals are copied from the labels, not recomputed from the boxes above.
        NovyRadek("CelkemKS") = CelkemKsLabel.Text
        NovyRadek("CelkemKG") = CelkemKgLabel.Text

        ' The row enters the table in Added state, so Update inserts only this row and does not
        ' rewrite the year's rows loaded by Fill.
        dataSet.Tables("Ulovky").Rows.Add(NovyRadek)
        Try
            adapter.Update(dataSet, "Ulovky")
            ' The calling menu handlers read CisloChyby after TestDat returns, so a failed insert
            ' keeps the form open.
            CisloChyby = 0
        Catch exc As Exception
            MsgBox("Nepodařilo se uložit záznam úlovků!" & vbCr & exc.ToString)
            CisloChyby = 1
        End Try

        'Zde zapsání platnosti povolenky 'Vraceno'
        Dim adapterPovol As New OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok = " & Letopocet & " AND Kupon = ?", dtbConn)
        ' The ? placeholder is positional in OLE DB, so the value is bound by order and the
        ' "@Kupon" name is not matched against the text.
        adapterPovol.SelectCommand.Parameters.AddWithValue("@Kupon", LabelKupon.Text)
        Dim datasetPovol As New DataSet
        adapterPovol.Fill(datasetPovol, "Povolenky")
        ' Generates the UPDATE command that the Vraceno change below needs.
        Dim commandBuilderPovol As New OleDbCommandBuilder(adapterPovol)

        ' Expects at least one Povolenky row for this year and coupon; only the first one returned
        ' is marked.
        datasetPovol.Tables("Povolenky").Rows(0).Item("Vraceno") = True
        Try
            adapterPovol.Update(datasetPovol, "Povolenky")
        Catch exc As Exception
            MsgBox("Nepodařilo se uložit záznam vrácení výkazu úlovků!" & vbCr & exc.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Because of On Error Resume Next, a failed conversion leaves cislo at its preset -1 and
    ''' execution continues. That is why each check first sets cislo to -1 and then tests the
    ''' result. The checks run in order: district, sub-district, attendance, then each fish pair.
    ''' The first failure shows a message, focuses the offending box and leaves CisloChyby at 1.
    ''' </summary>
    Private Sub TestDat()
        On Error Resume Next
        CisloChyby = 1
        Dim cislo As Long = -1

        'Test revíru
        cislo = RevirTextBox.Text
        ' Accepted districts are 400000 to 499999 plus the single value 251008. For example,
        ' 412345 passes, while 399999 and 500000 fail. Non-numeric text leaves cislo at -1, which
        ' also fails.
        If (cislo < 400000 Or cislo > 499999) And cislo <> 251008 Then
            MsgBox("Chyba v čísle revíru!")
            RevirTextBox.Focus()
            Exit Sub
        End If

        'Test revíru
        cislo = -1
        cislo = RevirTextBox.Text
        ' A value still at -1 means the conversion above did not take place.
        If cislo = -1 Then
            MsgBox("Chybné číslo revíru!")
            RevirTextBox.Focus()
            Exit Sub
        End If

        'Test podrevíru
        If Trim(PodrevirTextBox.Text) = "" Then
            ' An empty sub-district is stored as 0 rather than rejected.
            PodrevirTextBox.Text = 0
        End If
        cislo = -1
        cislo = PodrevirTextBox.Text
        If cislo = -1 Then
            MsgBox("Chybné číslo podrevíru!")
            PodrevirTextBox.Focus()
            Exit Sub
        End If

        'Test docházek
        cislo = -1
        ' Attendance must convert to an integer of at least 1. If conversion fails, cislo stays -1
        ' and the check fails.
        cislo = CInt(DochazkyTextBox.Text)
        If cislo < 1 Then
            MsgBox("Počet docházek musí být nejméně 1 (jedna)!")
            DochazkyTextBox.Focus()
            Exit Sub
        End If

        'Test Ks a Kg
        Dim VsechnyRyby As List(Of String)
        ' The species come from the NazvyRyb enum names with "docházky" removed. Each name is
        ' joined with KSTextBox or KGTextBox to locate its pair of boxes.
        VsechnyRyby = [Enum].GetNames(GetType(NazvyRyb)).ToList()
        VsechnyRyby.Remove("docházky")
        Dim IntegerTextBox As Control
        Dim DoubleTextBox As Control
        For Each RybaTok As String In VsechnyRyby
            ' The search passes True, so boxes nested inside containers such as group boxes are
            ' found too.
            IntegerTextBox = Controls.Find(RybaTok & "KSTextBox", True).SingleOrDefault()
            DoubleTextBox = Controls.Find(RybaTok & "KGTextBox", True).SingleOrDefault()
            ' Blank boxes become 0, so an untouched species counts as no catch instead of an
            ' error.
            If Trim(IntegerTextBox.Text) = "" Then
                IntegerTextBox.Text = 0
            End If
            If Trim(DoubleTextBox.Text) = "" Then
                DoubleTextBox.Text = 0
            End If
            cislo = -1
            Dim cislo2 As Single = -1
            cislo = CInt(IntegerTextBox.Text)
            cislo2 = DoubleTextBox.Text
            ' Counts and weights must not be negative, and a count and its weight must be both
            ' zero or both nonzero. Ks=3 with Kg=0 fails the last clause. Ks=0 with Kg=1.5 fails
            ' the fourth. Ks=2 with Kg=1.5 passes. A value that fails to convert stays -1 and is
            ' caught by the negative tests.
            If cislo < 0 Or cislo2 < 0 Or (cislo2 = -1 And cislo <> -1 And cislo <> 0) Or (cislo = 0 And cislo2 <> 0 And cislo2 <> -1) Or (cislo2 = 0 And cislo <> 0 And cislo <> -1) Then
                MsgBox("Chybné údaje u ryby " & RybaTok & "!")
                IntegerTextBox.Focus()
                Exit Sub
            End If
        Next
        CisloChyby = 0
        ' UlozData is reached only from here, after every check has passed.
        UlozData()
    End Sub

    ''' <summary>
    ''' Saves and moves on to HromadnyZaznamKontrolRS. The form closes only when CisloChyby is 0, so
    ''' after a validation or save failure the entered data stays on screen.
    ''' </summary>
    Private Sub UložitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UložitToolStripMenuItem.Click
        KlavesaUlovky = "2"
        TestDat()
        If CisloChyby = 0 Then
            Me.Close()
            HromadnyZaznamKontrolRS.Show()
        End If

    End Sub

    ''' <summary>
    ''' Me.Controls holds only the form's direct children, so text boxes nested in containers are
    ''' not cleared here. The sub-district is then reset to "0", which its TextChanged handler
    ''' accepts.
    ''' </summary>
    Private Sub Vycisti()
        Dim Okno As TextBox
        For Each Okno In Me.Controls.OfType(Of TextBox)()
            Okno.Clear()
        Next
        PodrevirTextBox.Text = "0"
    End Sub

    ''' <summary>
    ''' Saves and keeps the form open for another report. The coupon is stashed in Kuponek before
    ''' validation and written back, trimmed, whatever the outcome.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        KlavesaUlovky = "3"
        Kuponek = LabelKupon.Text
        TestDat()
        If CisloChyby = 0 Then
            Vycisti()
        End If
        LabelKupon.Text = Trim(Kuponek)
        RevirTextBox.Focus()
    End Sub

    ''' <summary>
    ''' PrenosRevir is copied before CisloChyby is checked, so it holds the district even when
    ''' validation failed.
    ''' </summary>
    Private Sub UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1.Click
        KlavesaUlovky = "4"
        TestDat()
        PrenosRevir = RevirTextBox.Text
        If CisloChyby = 0 Then
            Me.Close()
            HromadnyZaznamKontrolRS.Show()
        End If
    End Sub

    ''' <summary>
    ''' Shows the district name from CiselnikReviru, or a not-found text. It is called only after
    ''' RevirTextBox_TextChanged has found the number in the accepted range.
    ''' </summary>
    Private Sub NactiRevir()

        Dim dbConn As New OleDbConnection
        Dim dbProv As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dbSource As String = "Data Source = " & AdresaDatabaze
        dbConn.ConnectionString = dbProv & dbSource

        Dim adapter As New OleDbDataAdapter("SELECT Nazev FROM CiselnikReviru WHERE Cislo = " & CLng(RevirTextBox.Text), dbConn)
        Dim table As New DataTable
        adapter.Fill(table)
        If table.Rows.Count = 0 Then
            LabelRevir.Text = "Revír nenalezen"
        Else
            LabelRevir.Text = table.Rows(0).Item("Nazev")
        End If

    End Sub

    ''' <summary>
    ''' Runs on every keystroke. Text that does not convert leaves cislo at 0, which is outside the
    ''' range and turns the box red. An accepted number turns it white and triggers the name lookup.
    ''' TestKuponu runs in both cases.
    ''' </summary>
    Private Sub RevirTextBox_TextChanged(sender As Object, e As EventArgs) Handles RevirTextBox.TextChanged
        Dim cislo As Long = 0
        Try
            cislo = RevirTextBox.Text
        Catch ex As Exception
        End Try

        If (cislo < 400000 Or cislo > 499999) And cislo <> 251008 Then
            RevirTextBox.BackColor = Color.Red
            LabelRevir.Text = ""
        Else
            RevirTextBox.BackColor = Color.White
            NactiRevir()
        End If
        TestKuponu()
    End Sub

    Private Sub PodrevirTextBox_TextChanged(sender As Object, e As EventArgs) Handles PodrevirTextBox.TextChanged
        ' Starts at -1 so that empty or non-numeric text is painted red, while 0 and higher are
        ' white.
        Dim cislo As Long = -1
        Try
            cislo = CInt(PodrevirTextBox.Text)
        Catch ex As Exception
        End Try

        If cislo >= 0 Then
            PodrevirTextBox.BackColor = Color.White
        Else
            PodrevirTextBox.BackColor = Color.Red
        End If
        TestKuponu()
    End Sub

    Private Sub DochazkyTextBox_TextChanged(sender As Object, e As EventArgs) Handles DochazkyTextBox.TextChanged
        ' Starts at 0 so that empty or non-numeric text, 0 and negative values are all painted
        ' red.
        Dim cislo As Long = 0
        Try
            cislo = CInt(DochazkyTextBox.Text)
        Catch ex As Exception
        End Try

        If cislo > 0 Then
            DochazkyTextBox.BackColor = Color.White
        Else
            DochazkyTextBox.BackColor = Color.Red
        End If
        TestKuponu()
    End Sub

    ''' <summary>
    ''' Every species count and weight box routes its change to SouctyRyb.
    ''' </summary>
    Private Sub SouctyKsKg_TextChanged(sender As Object, e As EventArgs) Handles SumecKgTextBox.TextChanged,
        OstatniKgTextBox.TextChanged, OstatniKsTextBox.TextChanged, MnikKgTextBox.TextChanged, MnikKsTextBox.TextChanged,
        KarasKgTextBox.TextChanged, KarasKsTextBox.TextChanged, TolstolobikKgTextBox.TextChanged, TolstolobikKsTextBox.TextChanged,
        AmurKgTextBox.TextChanged, AmurKsTextBox.TextChanged, HlavatkaKgTextBox.TextChanged, HlavatkaKsTextBox.TextChanged,
        MarenaKgTextBox.TextChanged, MarenaKsTextBox.TextChanged, BolenKgTextBox.TextChanged, BolenKsTextBox.TextChanged,
        SivenKgTextBox.TextChanged, SivenKsTextBox.TextChanged, LipanKgTextBox.TextChanged, LipanKsTextBox.TextChanged,
        PDuhovyKgTextBox.TextChanged, PDuhovyKsTextBox.TextChanged, PObecnyKgTextBox.TextChanged, PObecnyKsTextBox.TextChanged,
        UhorKgTextBox.TextChanged, UhorKsTextBox.TextChanged, SumecKsTextBox.TextChanged, CandatKgTextBox.TextChanged, CandatKsTextBox.TextChanged,
        StikaKgTextBox.TextChanged, StikaKsTextBox.TextChanged, PodoustevKgTextBox.TextChanged, PodoustevKsTextBox.TextChanged,
        OstroretkaKgTextBox.TextChanged, OstroretkaKsTextBox.TextChanged, ParmaKgTextBox.TextChanged, ParmaKsTextBox.TextChanged, OkounKgTextBox.TextChanged,
        OkounKsTextBox.TextChanged, TloustKgTextBox.TextChanged, TloustKsTextBox.TextChanged, CejnKgTextBox.TextChanged, CejnKsTextBox.TextChanged,
        LinKgTextBox.TextChanged, LinKsTextBox.TextChanged, KaprKgTextBox.TextChanged, KaprKsTextBox.TextChanged,
        JesenKgTextBox.TextChanged, JesenKsTextBox.TextChanged
        SouctyRyb()
    End Sub

    ''' <summary>
    ''' While the total count label reads "Err", the three save menu items are hidden; any other
    ''' text shows them again.
    ''' </summary>
    Private Sub CelkemKsLabel_TextChanged(sender As Object, e As EventArgs) Handles CelkemKsLabel.TextChanged
        If Trim(CelkemKsLabel.Text) = "Err" Then
            UložitToolStripMenuItem.Visible = False
            ToolStripMenuItem1.Visible = False
            UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1.Visible = False
        Else
            UložitToolStripMenuItem.Visible = True
            ToolStripMenuItem1.Visible = True
            UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Warns if this year's permit for CisloKuponuPovolenky is already marked Vraceno. The warning
    ''' does not stop data entry.
    ''' </summary>
    Private Sub NoveUlovky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dbConn As New OleDbConnection
        Dim dbProv As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dbSource As String = "Data Source = " & AdresaDatabaze
        dbConn.ConnectionString = dbProv & dbSource
        Dim adapter As New OleDbDataAdapter("SELECT Vraceno FROM Povolenky WHERE Rok =  " & Letopocet & " AND Kupon = ?", dbConn)
        adapter.SelectCommand.Parameters.AddWithValue("@Kupon", If(CisloKuponuPovolenky, ""))
        Dim table As New DataTable
        adapter.Fill(table)
        ' Reads the first row returned for the coupon; a coupon with no Povolenky row for this
        ' year yields no row here.
        If table.Rows(0).Item("Vraceno") = True Then
            MsgBox("POZOR, tato povolenka (výkaz úlovků a docházek) je již označena jako vrácená!")
        End If
        RevirTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Clears the sub-district. Its TextChanged handler then paints the box red, because empty text
    ''' does not convert.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PodrevirTextBox.Clear()
        PodrevirTextBox.Focus()
    End Sub

    ''' <summary>
    ''' The loop repeats until the user decides. Yes to the first question goes on to mark the
    ''' permit. No then Yes leaves with nothing changed. No then No asks again.
    ''' </summary>
    Private Sub PrázdnýVýkazToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrázdnýVýkazToolStripMenuItem.Click
        Do
            If MsgBox("Označit tuto povolenku za vrácenou?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                If MsgBox("Opravdu nezaznamenat vrácení této povolenky (výkazu úlovků a docházek)?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Exit Sub
                End If
            Else
                Exit Do
            End If
        Loop

        Dim dbConn As New OleDbConnection
        Dim dbProv As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dbSource As String = "Data Source = " & AdresaDatabaze
        dbConn.ConnectionString = dbProv & dbSource
        ' The UPDATE text is placed in the adapter's SelectCommand, so Fill is what executes it.
        ' No rows come back, and the table only serves the call.
        Dim adapter As New OleDbDataAdapter("UPDATE Povolenky SET Vraceno = True WHERE Rok =  " & Letopocet & " AND Kupon = ?", dbConn)
        adapter.SelectCommand.Parameters.AddWithValue("@Kupon", LabelKupon.Text)
        Dim table As New DataTable
        adapter.Fill(table)
        ' After the permit is marked as returned, control goes back to coupon entry.
        Me.Close()
        KuponPovolenky.Show()
    End Sub

    ''' <summary>
    ''' Puts the cursor back in the district box every time the form regains focus.
    ''' </summary>
    Private Sub NoveUlovky_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        RevirTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as the first save command, but returns to KuponPovolenky instead of
    ''' HromadnyZaznamKontrolRS.
    ''' </summary>
    Private Sub UložitADalšíVýkazBezRS_Click(sender As Object, e As EventArgs) Handles UložitADalšíVýkazBezRS.Click
        KlavesaUlovky = "5"
        TestDat()
        If CisloChyby = 0 Then
            Me.Close()
            KuponPovolenky.Show()
        End If

    End Sub

    ''' <summary>
    ''' Copies the district from this year's Ulovky row with the highest ID. Setting the text fires
    ''' RevirTextBox_TextChanged, which colours the box and looks up the name.
    ''' </summary>
    Private Sub RevirLabel_Click(sender As Object, e As EventArgs) Handles RevirLabel.Click

        Dim dbConn As New OleDbConnection
        Dim dbProv As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dbSource As String = "Data Source = " & AdresaDatabaze
        dbConn.ConnectionString = dbProv & dbSource
        Dim adapter As New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & Letopocet & " ORDER BY ID DESC", dbConn)
        Dim table As New DataTable
        adapter.Fill(table)
        If table.Rows.Count > 0 Then
            ' When the year has no saved rows, the district box is left unchanged.
            RevirTextBox.Text = table.Rows(0).Item("Revir")
        End If
        PodrevirTextBox.Focus()
        adapter.Dispose()
        table.Dispose()
    End Sub

    ''' <summary>
    ''' Moves focus between input boxes by their numeric Tag. Enter, Right and Down go forward,
    ''' wrapping from 62 to 10. Left and Up go back, wrapping from 10 to 62. For example, Tag 25
    ''' with Right goes to 26, and Tag 62 with Down goes to 10.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles PodoustevKsTextBox.KeyDown, SumecKsTextBox.KeyDown, StikaKsTextBox.KeyDown, RevirTextBox.KeyDown,
        PodrevirTextBox.KeyDown, OstroretkaKsTextBox.KeyDown, OstatniKsTextBox.KeyDown, OstatniKgTextBox.KeyDown, OkounKsTextBox.KeyDown, OkounKgTextBox.KeyDown,
        MnikKsTextBox.KeyDown, MnikKgTextBox.KeyDown, MarenaKsTextBox.KeyDown, MarenaKgTextBox.KeyDown, LipanKsTextBox.KeyDown, LipanKgTextBox.KeyDown,
        LinKsTextBox.KeyDown, LinKgTextBox.KeyDown, KarasKsTextBox.KeyDown, KarasKgTextBox.KeyDown, KaprKsTextBox.KeyDown, KaprKgTextBox.KeyDown, JesenKsTextBox.KeyDown,
        JesenKgTextBox.KeyDown, HlavatkaKsTextBox.KeyDown, HlavatkaKgTextBox.KeyDown, DochazkyTextBox.KeyDown, CejnKsTextBox.KeyDown, CejnKgTextBox.KeyDown,
        CandatKsTextBox.KeyDown, CandatKgTextBox.KeyDown, BolenKsTextBox.KeyDown, BolenKgTextBox.KeyDown, AmurKsTextBox.KeyDown, AmurKgTextBox.KeyDown,
        TolstolobikKsTextBox.KeyDown, TolstolobikKgTextBox.KeyDown, TloustKsTextBox.KeyDown, TloustKgTextBox.KeyDown, SumecKgTextBox.KeyDown, StikaKgTextBox.KeyDown,
        SivenKsTextBox.KeyDown, SivenKgTextBox.KeyDown, PodoustevKgTextBox.KeyDown, PDuhovyKsTextBox.KeyDown, PDuhovyKgTextBox.KeyDown, PObecnyKsTextBox.KeyDown,
        ParmaKsTextBox.KeyDown, ParmaKgTextBox.KeyDown, PObecnyKgTextBox.KeyDown, OstroretkaKgTextBox.KeyDown, UhorKsTextBox.KeyDown, UhorKgTextBox.KeyDown
        Dim PrvekAmp As Integer

        PrvekAmp = CType(sender, Control).Tag
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If PrvekAmp = 62 Then
                PrvekAmp = 10
            Else
                PrvekAmp += 1
            End If
        End If

        ' Any other key leaves PrvekAmp unchanged, so focus is set again on the sender itself.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If PrvekAmp = 10 Then
                PrvekAmp = 62
            Else
                PrvekAmp -= 1
            End If
        End If
        ' Searches the form's direct controls together with GroupBox2's controls. SingleOrDefault
        ' requires that exactly one control carries the target Tag.
        Me.Controls.OfType(Of Control).ToList().Union(GroupBox2.Controls.OfType(Of Control).ToList()).SingleOrDefault(Function(XX) XX.Tag = PrvekAmp).Focus()
        ' Only the five navigation keys are marked handled, so the text box does not also act on
        ' them; other keys reach it normally.
        e.Handled = e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub


End Class
