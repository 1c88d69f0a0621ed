' Sums the catch typed into paired per-species piece and weight text boxes into two total labels.
' It also checks the district, subdistrict and attendance fields to decide whether the save menu
' items are shown. SouctyRyb and TestKuponu each read the form's controls directly and write only
' to labels or to menu visibility, so they share no state and can run in any order. A menu handler
' closes the form.
Partial Public Class NoveUlovky
    Inherits System.Windows.Forms.Form

    Private Sub ZavřítToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZavřítToolStripMenuItem.Click
        Close()
    End Sub
    ''' <summary>
    ''' Empty boxes are skipped. Any other text that CInt or CSng cannot convert, including a lone
    ''' space, throws, and the catch then replaces both totals with "Err ", so one bad box hides
    ''' both sums. CInt rounds a decimal count, so "2.5" adds 2 by banker's rounding. CSng reads
    ''' weights with the current culture's decimal separator.
    ''' </summary>
    Private Sub SouctyRyb()
        ' Each box goes through CInt, so a single count is limited to the Int32 range, while the
        ' running total is a Long.
        Dim iKusySum As Long = 0
        Dim fKiloSum As Single = 0
        Try
            If KaprKsTextBox.Text <> "" Then iKusySum += CInt(KaprKsTextBox.Text)
            If KaprKgTextBox.Text <> "" Then fKiloSum += CSng(KaprKgTextBox.Text)
            If LinKsTextBox.Text <> "" Then iKusySum += CInt(LinKsTextBox.Text)
            If LinKgTextBox.Text <> "" Then fKiloSum += CSng(LinKgTextBox.Text)
            If CejnKsTextBox.Text <> "" Then iKusySum += CInt(CejnKsTextBox.Text)
            If CejnKgTextBox.Text <> "" Then fKiloSum += CSng(CejnKgTextBox.Text)
            If TloustKsTextBox.Text <> "" Then iKusySum += CInt(TloustKsTextBox.Text)
            If TloustKgTextBox.Text <> "" Then fKiloSum += CSng(TloustKgTextBox.Text)
            If OkounKsTextBox.Text <> "" Then iKusySum += CInt(OkounKsTextBox.Text)
            If OkounKgTextBox.Text <> "" Then fKiloSum += CSng(OkounKgTextBox.Text)
            If ParmaKsTextBox.Text <> "" Then iKusySum += CInt(ParmaKsTextBox.Text)
            If ParmaKgTextBox.Text <> "" Then fKiloSum += CSng(ParmaKgTextBox.Text)
            If OstroretkaKsTextBox.Text <> "" Then iKusySum += CInt(OstroretkaKsTextBox.Text)
            If OstroretkaKgTextBox.Text <> "" Then fKiloSum += CSng(OstroretkaKgTextBox.Text)
            If PodoustevKsTextBox.Text <> "" Then iKusySum += CInt(PodoustevKsTextBox.Text)
            If PodoustevKgTextBox.Text <> "" Then fKiloSum += CSng(PodoustevKgTextBox.Text)
            If StikaKsTextBox.Text <> "" Then iKusySum += CInt(StikaKsTextBox.Text)
            If StikaKgTextBox.Text <> "" Then fKiloSum += CSng(StikaKgTextBox.Text)
            If CandatKsTextBox.Text <> "" Then iKusySum += CInt(CandatKsTextBox.Text)
            If CandatKgTextBox.Text <> "" Then fKiloSum += CSng(CandatKgTextBox.Text)
            If SumecKsTextBox.Text <> "" Then iKusySum += CInt(SumecKsTextBox.Text)
            If SumecKgTextBox.Text <> "" Then fKiloSum += CSng(SumecKgTextBox.Text)
            If UhorKsTextBox.Text <> "" Then iKusySum += CInt(UhorKsTextBox.Text)
            If UhorKgTextBox.Text <> "" Then fKiloSum += CSng(UhorKgTextBox.Text)
            If PObecnyKsTextBox.Text <> "" Then iKusySum += CInt(PObecnyKsTextBox.Text)
            If PObecnyKgTextBox.Text <> "" Then fKiloSum += CSng(PObecnyKgTextBox.Text)
            If PDuhovyKsTextBox.Text <> "" Then iKusySum += CInt(PDuhovyKsTextBox.Text)
            If PDuhovyKgTextBox.Text <> "" Then fKiloSum += CSng(PDuhovyKgTextBox.Text)
            If LipanKsTextBox.Text <> "" Then iKusySum += CInt(LipanKsTextBox.Text)
            If LipanKgTextBox.Text <> "" Then fKiloSum += CSng(LipanKgTextBox.Text)
            If SivenKsTextBox.Text <> "" Then iKusySum += CInt(SivenKsTextBox.Text)
            If SivenKgTextBox.Text <> "" Then fKiloSum += CSng(SivenKgTextBox.Text)
            If BolenKsTextBox.Text <> "" Then iKusySum += CInt(BolenKsTextBox.Text)
            If BolenKgTextBox.Text <> "" Then fKiloSum += CSng(BolenKgTextBox.Text)
            If MarenaKsTextBox.Text <> "" Then iKusySum += CInt(MarenaKsTextBox.Text)
            If MarenaKgTextBox.Text <> "" Then fKiloSum += CSng(MarenaKgTextBox.Text)
            If HlavatkaKsTextBox.Text <> "" Then iKusySum += CInt(HlavatkaKsTextBox.Text)
            If HlavatkaKgTextBox.Text <> "" Then fKiloSum += CSng(HlavatkaKgTextBox.Text)
            If AmurKsTextBox.Text <> "" Then iKusySum += CInt(AmurKsTextBox.Text)
            If AmurKgTextBox.Text <> "" Then fKiloSum += CSng(AmurKgTextBox.Text)
            If TolstolobikKsTextBox.Text <> "" Then iKusySum += CInt(TolstolobikKsTextBox.Text)
            If TolstolobikKgTextBox.Text <> "" Then fKiloSum += CSng(TolstolobikKgTextBox.Text)
            If KarasKsTextBox.Text <> "" Then iKusySum += CInt(KarasKsTextBox.Text)
            If KarasKgTextBox.Text <> "" Then fKiloSum += CSng(KarasKgTextBox.Text)
            If MnikKsTextBox.Text <> "" Then iKusySum += CInt(MnikKsTextBox.Text)
            If MnikKgTextBox.Text <> "" Then fKiloSum += CSng(MnikKgTextBox.Text)
            If JesenKsTextBox.Text <> "" Then iKusySum += CInt(JesenKsTextBox.Text)
            If JesenKgTextBox.Text <> "" Then fKiloSum += CSng(JesenKgTextBox.Text)
            If OstatniKsTextBox.Text <> "" Then iKusySum += CInt(OstatniKsTextBox.Text)
            If OstatniKgTextBox.Text <> "" Then fKiloSum += CSng(OstatniKgTextBox.Text)

            CelkemKsLabel.Text = iKusySum & " "
            ' The weight total is rounded to two decimals: weights 1.2 and 2.256 sum to about
            ' 3.456 and show as "3.46 ", and counts 3 and 4 show as "7 ". The trailing space is
            ' kept on both labels and on the error text.
            CelkemKgLabel.Text = Format(fKiloSum, "0.00") & " "

        Catch ex As Exception
            CelkemKsLabel.Text = "Err "
            CelkemKgLabel.Text = "Err "
        End Try
    End Sub
    ''' <summary>
    ''' Counts validation errors across the district, subdistrict and attendance fields, and shows
    ''' the four save menu items only when the count stays at zero.
    ''' </summary>
    Private Sub TestKuponu()
        Dim lRevir As Long = 0
        ' Starts at 0 by the VB default. lRevir is reused as the scratch value for each of the
        ' three fields, so each block sets it before parsing.
        Dim lChyby As Long
        Try
            lRevir = CLng(RevirTextBox.Text)
        Catch ex As Exception
            lChyby += 1
        End Try
        ' A failed parse leaves lRevir at 0, which also fails this range and adds a second error.
        ' Only lChyby > 0 matters, so the double count does no harm. The district must be a
        ' six-digit number from 400000 to 499999, or 251008.
        If (lRevir < 400000 Or lRevir > 499999) And lRevir <> 251008 Then
            lChyby += 1
        End If
        lRevir = -1
        Try
            ' The subdistrict may be zero or more. Negative values, empty text or non-numeric text
            ' each add an error, so "0" passes and "-3" fails.
            lRevir = CInt(PodrevirTextBox.Text)
            If lRevir < 0 Then
                lChyby += 1
            End If
        Catch ex As Exception
            lChyby += 1
        End Try
        lRevir = 0
        Try
            ' Attendance must be at least 1: "0", "-1", empty text or non-numeric text each add an
            ' error, while "5" passes.
            lRevir = CInt(DochazkyTextBox.Text)
            If lRevir <= 0 Then
                lChyby += 1
            End If
        Catch ex As Exception
            lChyby += 1
        End Try
        If lChyby > 0 Then
            ' A single error in any of the three fields hides all four items, so the user cannot
            ' save until every field passes.
            UložitToolStripMenuItem.Visible = False
            ToolStripMenuItem1.Visible = False
            UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1.Visible = False
            UložitADalšíVýkazBezRS.Visible = False
        Else
            UložitToolStripMenuItem.Visible = True
            ToolStripMenuItem1.Visible = True
            UložitAZáznamZDalšíhoVýkazuToolStripMenuItem1.Visible = True
            UložitADalšíVýkazBezRS.Visible = True
        End If
    End Sub
End Class
