''' <summary>
''' A filter dialog for the catch summary report: from the controls it builds an SQL query and a
''' matching report heading, then opens the report window. The base SELECT is chosen first by report
''' type, and it ends in a WHERE clause that matches the permit year and the catch year to the year
''' picked in the form. Every filter after that only appends an " AND ..." condition to that string,
''' plus a phrase to the heading. Only the filters on the currently selected tab are applied. The
''' results go to the shared variables SQLTiskSumare, NadpisSestavy, RokTisku and CisloSestavy
''' before TiskoveSestavy is shown.
''' </summary>
Public Class FiltrTiskSumare

    'Storno
    '=========================================================================
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closes the form without touching CisloSestavy or the query, so nothing new is passed on.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the query in a fixed order: base query, then permit origin, month, union permits, and
    ''' finally the tab-specific filters. Each step assumes the string already ends inside a WHERE
    ''' clause. An early Exit Sub leaves the form open, but SQLTiskSumare and NadpisSestavy already
    ''' hold the conditions appended so far.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click 'Pokračovat
        'DECLARACE
        Dim Kod As Long
        ' Stays 0, the Long default, if the period text matches none of the month names below.
        Dim Mesic As Long

        'NADPIS
        '=========================================================================
        NadpisSestavy = "Sestaveno z dat: "
        ' The year is taken as the raw combo text and pasted unquoted into SQL, into arithmetic
        ' (RokTisku - 2000) and into a column name further down.
        RokTisku = ComboBoxDataZaRok.Text
        'ZÁKLADNÍ SQL PŘÍKAZ
        '=========================================================================
        If RadioButton1.Checked = True Or RadioButton2.Checked = True Then
            'SQL PRO SUMÁŘ SEŘAZENÝ PODLE REVÍRŮ
            '=========================================================================
            SQLTiskSumare = "SELECT Ulovky.ID, Ulovky.IDClena, Ulovky.Kupon, Ulovky.Revir, Ulovky.Podrevir, Dochazky, " &
              "KaprKS, KaprKG, LinKS, LinKG, CejnKS, CejnKG, TloustKS, TloustKG, OkounKS, OkounKG, ParmaKS, ParmaKG, " &
              "OstroretkaKS, OstroretkaKG, PodoustevKS, PodoustevKG, StikaKS, StikaKG, CandatKS, CandatKG, SumecKS, SumecKG, " &
              "UhorKS, UhorKG, PObecnyKS, PObecnyKG, PDuhovyKS, PDuhovyKG, LipanKS, LipanKG, SivenKS, SivenKG, " &
              "BolenKS, BolenKG, MarenaKS, MarenaKG, HlavatkaKS, HlavatkaKG, AmurKS, AmurKG, TolstolobikKS, TolstolobikKG, " &
              "KarasKS, KarasKG, MnikKS, MnikKG, JesenKS, JesenKG, OstatniKS, OstatniKG, " &
              "CiselnikReviru.Nazev AS NazevReviru FROM (((Ulovky LEFT JOIN Povolenky ON Ulovky.Kupon = Povolenky.Kupon) " &
              "LEFT JOIN CiselnikReviru ON Ulovky.Revir = CiselnikReviru.Cislo) LEFT JOIN Cleni ON Ulovky.IDClena = Cleni.Legitimace) " &
          "WHERE Povolenky.Rok = " & RokTisku & " AND Ulovky.Rok = " & RokTisku
        End If
        'SQL PRO SUMÁŘ CELKOVÝ
        '=========================================================================
        If RadioButton3.Checked = True Then
            ' Sums every catch column into a single row with no GROUP BY. Revir is a constant
            ' 000000 so the row has a revir field, and no revir name join is needed.
            SQLTiskSumare = "SELECT 000000 AS Revir, SUM(Dochazky) AS Dochazky, SUM(KaprKS) AS KaprKS, SUM(KaprKG)AS KaprKG, " &
              "SUM(LinKS) AS LinKS, SUM(LinKG) AS LinKG, SUM(CejnKS) AS CejnKS, SUM(CejnKG) AS CejnKG, SUM(TloustKS) AS TloustKS, " &
              "SUM(TloustKG) AS TloustKG, SUM(OkounKS) AS OkounKS, SUM(OkounKG) AS OkounKG, SUM(ParmaKS) AS ParmaKS, SUM(ParmaKG) AS ParmaKG, " &
              "SUM(OstroretkaKS) AS OstroretkaKS, SUM(OstroretkaKG) AS OstroretkaKG, SUM(PodoustevKS) AS PodoustevKS, SUM(PodoustevKG) AS PodoustevKG, " &
              "SUM(StikaKS) AS StikaKS, SUM(StikaKG) AS StikaKG, SUM(CandatKS) AS CandatKS, SUM(CandatKG) AS CandatKG, SUM(UhorKS) AS UhorKS, " &
              "SUM(UhorKG) AS UhorKG, SUM(SumecKS) AS SumecKS, SUM(SumecKG) AS SumecKG, SUM(PObecnyKS) AS PObecnyKS, SUM(PObecnyKG) AS PObecnyKG, " &
              "SUM(PDuhovyKS) AS PDuhovyKS, SUM(PDuhovyKG) AS PDuhovyKG, SUM(LipanKS) AS LipanKS, SUM(LipanKG) AS LipanKG, SUM(SivenKS) AS SivenKS, " &
              "SUM(SivenKG) AS SivenKG, SUM(BolenKS) AS BolenKS, SUM(BolenKG) AS BolenKG, SUM(MarenaKS) AS MarenaKS, SUM(MarenaKG) AS MarenaKG, " &
              "SUM(HlavatkaKS) AS HlavatkaKS, SUM(HlavatkaKG) AS HlavatkaKG, SUM(AmurKS) AS AmurKS, SUM(AmurKG) AS AmurKG, " &
              "SUM(TolstolobikKS) AS TolstolobikKS, SUM(TolstolobikKG) AS TolstolobikKG, SUM(KarasKS) AS KarasKS, SUM(KarasKG) AS KarasKG, " &
              "SUM(MnikKS) AS MnikKS, SUM(MnikKG) AS MnikKG, SUM(JesenKS) AS JesenKS, SUM(JesenKG) AS JesenKG, " &
              "SUM(OstatniKS) AS OstatniKS, SUM(OstatniKG) AS OstatniKG " &
              "FROM ((Ulovky LEFT JOIN Povolenky ON Ulovky.Kupon = Povolenky.Kupon) LEFT JOIN Cleni ON Ulovky.IDClena = Cleni.Legitimace) " &
          "WHERE Povolenky.Rok = " & RokTisku & " AND Ulovky.Rok = " & RokTisku
        End If

        'POVOLENKY VYDANÉ JINOU MO
        '=========================================================================
        If RadioButtonPovolenky1.Checked = True Then
            ' InStr(1, ...) = 1 means the coupon starts with the pattern. For a year of 2024 the
            ' pattern is "0000024", so this keeps coupons that do not start with it and members
            ' whose ID is below 999999999.
            SQLTiskSumare = SQLTiskSumare & " AND Ulovky.IDClena < 999999999 AND InStr(1, Ulovky.Kupon, '00000" & RokTisku - 2000 & "') <> 1"
            NadpisSestavy = NadpisSestavy & "povolenky vydané vlatní MO, "
        End If
        If RadioButtonPovolenky2.Checked = True Then
            ' The opposite case: only coupons that start with "00000" followed by the year minus
            ' 2000.
            SQLTiskSumare = SQLTiskSumare & " AND InStr(1, Ulovky.Kupon, '00000" & RokTisku - 2000 & "') = 1"
            NadpisSestavy = NadpisSestavy & "povolenky vydané cizí MO, "
        End If


        'SQLOBDOBÍ
        '=========================================================================
        If ComboBoxObdobi.Text = "celý rok" Then
            'nic
        Else
            ' Maps the Czech month name to its number 1–12 and adds the month to the heading. For
            ' example "březen" gives 3 and appends "AND MONTH(Povolenky.DatumVydani) = 3".
            Select Case ComboBoxObdobi.Text
                Case "leden"
                    Mesic = 1
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v lednu, "
                Case "únor"
                    Mesic = 2
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v únoru, "
                Case "březen"
                    Mesic = 3
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v březnu, "
                Case "duben"
                    Mesic = 4
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v dubnu, "
                Case "květen"
                    Mesic = 5
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v květnu, "
                Case "červen"
                    Mesic = 6
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v červnu, "
                Case "červenec"
                    Mesic = 7
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v červenci, "
                Case "srpen"
                    Mesic = 8
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v srpnu, "
                Case "září"
                    Mesic = 9
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v září, "
                Case "říjen"
                    Mesic = 10
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v říjnu, "
                Case "listopad"
                    Mesic = 11
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v listopadu, "
                Case "prosinec"
                    Mesic = 12
                    NadpisSestavy = NadpisSestavy & "za povolenky vydané v prosinci, "
            End Select
            ' The month filters on the permit's issue date, not on the catch. Any unmatched text
            ' would compare the month against 0.
            SQLTiskSumare = SQLTiskSumare & " AND MONTH(Povolenky.DatumVydani) = " & Mesic
        End If

        'FILTROVAT CELOSVAZOVÉ POVOLENKY
        '=========================================================================

        If RadioButtonCelosvazove2.Checked = True Then
            SQLTiskSumare = SQLTiskSumare & " AND (InStr(1, Ulovky.Kupon, '8')<>1)"
            NadpisSestavy = NadpisSestavy & " nesvazové povolenky, "
        End If

        If RadioButtonCelosvazove3.Checked = True Then
            SQLTiskSumare = SQLTiskSumare & " AND (InStr(1, Ulovky.Kupon, '8')=1)"
            NadpisSestavy = NadpisSestavy & " svazové povolenky, "
        End If

        '....................................................................................................
        ' ZÁLOŽKA ZÁKLADNÍ FILTR
        '....................................................................................................
        '1.ZÁKLAD
        '=========================================================================
        If TabControl1.SelectedIndex = 0 Then
            ' Basic tab: each group of radio buttons adds at most one condition. The first button
            ' of each group (A1, B1, C1, D1) has no branch, so it means no filter.
            If RadioButtonA2.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Povolenky.Host = False"
                NadpisSestavy = NadpisSestavy & " členi vlastní MO, "
            End If
            If RadioButtonA3.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Povolenky.Host = True"
                NadpisSestavy = NadpisSestavy & " hosté, "
            End If

            '2.ZÁKLAD
            '=========================================================================
            If RadioButtonB2.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(3, Ulovky.Kupon, '1')=3 OR InStr(3, Ulovky.Kupon, '2')=3 OR InStr(3, Ulovky.Kupon, '6')=3)"
                NadpisSestavy = NadpisSestavy & " MP revíry, "
            End If
            If RadioButtonB3.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(3, Ulovky.Kupon, '3')=3 OR InStr(3, Ulovky.Kupon, '4')=3 OR InStr(3, Ulovky.Kupon, '7')=3)"
                NadpisSestavy = NadpisSestavy & " P revíry, "
            End If
            '3.ZÁKLAD
            '=========================================================================
            If RadioButtonC2.Checked = True Then
                ' The fourth coupon character is tested here: "1" selects adults, "2" youth/ZTP
                ' and "3" children.
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(4, Ulovky.Kupon, '1')=4)"
                NadpisSestavy = NadpisSestavy & " dospělí, "
            End If
            If RadioButtonC3.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(4, Ulovky.Kupon, '2')=4)"
                NadpisSestavy = NadpisSestavy & " mládež/ZTP, "
            End If
            If RadioButtonC4.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(4, Ulovky.Kupon, '3')=4)"
                NadpisSestavy = NadpisSestavy & " děti, "
            End If
            '4.ZÁKLAD
            '=========================================================================
            If RadioButtonD2.Checked = True Then
                ' The fifth coupon character equal to "1" selects year-round permits.
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(5, Ulovky.Kupon, '1')=5)"
                NadpisSestavy = NadpisSestavy & " celoroční povolenky, "
            End If
            If RadioButtonD3.Checked = True Then
                ' Short-term means a fifth character other than "1".
                SQLTiskSumare = SQLTiskSumare & " AND (InStr(5, Ulovky.Kupon, '1')<>5)"
                NadpisSestavy = NadpisSestavy & " krátkodobé povolenky, "
            End If
        End If


        '....................................................................................................
        'DETAILNÍ FILTR
        '....................................................................................................
        If TabControl1.SelectedIndex = 1 Then
            ' The detailed filter cannot be combined with data from another MO, so the procedure
            ' exits before a report number is set.
            If RadioButtonPovolenky2.Checked = True Then
                MsgBox("Detailní filtr povolenek nelze kombinovat s výběrem dat pořízených jinou MO!")
                Exit Sub
            End If


            'FILTR
            '=========================================================================
            If CheckBox1.Checked = True Then
                Try
                    ' Requires at least five characters. The text is then converted to Long, so a
                    ' non-numeric value, or one too long for a Long, throws and lands in the
                    ' Catch.
                    If Len(TextBox1.Text) < 5 Then
                        MsgBox("Je třeba zadat první pětičíslí kupónů!")
                        Exit Sub
                    End If
                    Kod = TextBox1.Text
                    ' The coupon prefix filter uses the original text with any apostrophes
                    ' doubled, and it matches coupons that start with that text.
                    SQLTiskSumare = SQLTiskSumare & " AND (InStr(1, Ulovky.Kupon,'" & Replace(TextBox1.Text, "'", "''") & "') = 1)"
                    NadpisSestavy = NadpisSestavy & "druh známky (kuponu) povolenky: " & Kod & ", "
                Catch ex As Exception
                    MsgBox("V pětičíslí kupononů povolenek je zadán nečíselný znak!")
                    Exit Sub
                End Try
            End If

            If CheckBox2.Checked = True Then
                Try
                    ' Assigning the text to the Long throws on non-numeric input, which gives the
                    ' same message as an out-of-range value.
                    Kod = TextBox2.Text
                    ' Accepts numbers from 400000 to 499999, or exactly 251008. For example,
                    ' 412345 and 251008 pass, and 300000 is rejected.
                    If (Kod < 400000 Or Kod > 499999) And Kod <> 251008 Then
                        MsgBox("Chyba v čísle revíru!")
                        Exit Sub
                    End If
                    SQLTiskSumare = SQLTiskSumare & " AND Revir = " & Kod

                    NadpisSestavy = NadpisSestavy & "pouze z revíru: " & Kod & ", "
                Catch ex As Exception
                    MsgBox("Chyba v čísle revíru!")
                    Exit Sub
                End Try
            End If

        End If

        '....................................................................................................
        'DRŽITELSKÝ FILTR
        '....................................................................................................
        If TabControl1.SelectedIndex = 2 Then
            ' Same restriction as on the detailed tab: holder filters are refused together with
            ' permits from another MO.
            If RadioButtonPovolenky2.Checked = True Then
                MsgBox("Držitelský filtr povolenek nelze kombinovat s výběrem dat pořízených jinou MO!")
                Exit Sub
            End If

            '1.ZÁKLAD
            '     =========================================================================
            If RadioButtonDrzitelA2.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Povolenky.Host = False"
                NadpisSestavy = NadpisSestavy & " členi vlastní MO, "
            End If
            If RadioButtonDrzitelA3.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Povolenky.Host = True"
                NadpisSestavy = NadpisSestavy & " hosté, "
            End If

            '2.ZÁKLAD
            '=========================================================================
            If RadioButtonDrzitelB2.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND InStr(2, Ulovky.Revir, '1')=2"
                NadpisSestavy = NadpisSestavy & " MP revíry, "
            End If
            If RadioButtonDrzitelB3.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND InStr(2, Ulovky.Revir, '3')=2"
                NadpisSestavy = NadpisSestavy & " P revíry, "
            End If

            '3.ZÁKLAD
            '=========================================================================
            If RadioButtonDrzitelC2.Checked = True Then
                ' The column name is built from the year, so 2024 reads Cleni.VekovaSkupina2024;
                ' the Cleni join in the base query makes it reachable.
                SQLTiskSumare = SQLTiskSumare & " AND Cleni.VekovaSkupina" & RokTisku & " = 'Děti'"
                NadpisSestavy = NadpisSestavy & " děti, "
            End If
            If RadioButtonDrzitelC3.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Cleni.VekovaSkupina" & RokTisku & " = 'Dorost'"
                NadpisSestavy = NadpisSestavy & " dorost (mládež), "
            End If
            If RadioButtonDrzitelC4.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Cleni.VekovaSkupina" & RokTisku & " = 'Dospělí'"
                NadpisSestavy = NadpisSestavy & " dospělí, "
            End If
            If RadioButtonDrzitelC5.Checked = True Then
                SQLTiskSumare = SQLTiskSumare & " AND Cleni.VekovaSkupina" & RokTisku & " = 'Důchodci'"
                NadpisSestavy = NadpisSestavy & " důchodci, "
            End If

        End If

        '....................................................................................................
        'SESTAVA
        '................................................................................................
        If RadioButton1.Checked = True Then CisloSestavy = 501
        If RadioButton2.Checked = True Then CisloSestavy = 502
        If RadioButton3.Checked = True Then CisloSestavy = 501

        ' The form closes before the report opens. The values built above are left in the shared
        ' variables for the report.
        Me.Close()
        TiskoveSestavy.Show()

    End Sub

    'ZÁKLADNÍ FILTR A VEDLEJŠÍ
    '#########################################################################################################################

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click
        ' Clicking the detailed tab page puts the cursor in the coupon prefix box.
        TextBox1.Focus()
    End Sub

    'Držitelský filtr
    '#########################################################################################################################
    Private Sub RadioButtonDrzitelA3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonDrzitelA3.CheckedChanged, RadioButtonDrzitelC2.CheckedChanged, RadioButtonDrzitelC3.CheckedChanged, RadioButtonDrzitelC4.CheckedChanged, RadioButtonDrzitelC5.CheckedChanged
        ' Runs on changes to A3 and to C2–C5. While "hosté" (A3) is selected, the age group is
        ' forced back to C1, which adds no condition. So picking C2–C5 for guests is undone at
        ' once.
        If RadioButtonDrzitelA3.Checked = True Then RadioButtonDrzitelC1.Checked = True
    End Sub

    ''' <summary>
    ''' Resets the period to the whole year and the data year to Letopocet each time the form loads,
    ''' so earlier choices are not kept.
    ''' </summary>
    Private Sub FiltrTiskSumare_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Nastavení výchoziho stavu
        '-------------------------------------------------------------------------
        ComboBoxObdobi.Text = "celý rok"
        ' Defaults the data year to Letopocet. The list is sorted, running from 2014 to 2025; a
        ' Letopocet that is not in it is added.
        ComboBoxDataZaRok.Text = Letopocet 'odpovídá químu roku
        DoplnLetopocet(ComboBoxDataZaRok)
    End Sub
End Class
