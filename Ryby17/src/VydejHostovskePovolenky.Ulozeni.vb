' Validates and saves a guest fishing permit sale on this form, with up to two permit coupons and
' up to five payment rows, into the Povolenky and Platby tables of the Jet database at
' AdresaDatabaze for the year Letopocet. Button7_Click runs in a fixed order: it checks the issuer
' and the demo limit, then the holder data, then the licence and coupons, then the shared date and
' the receipt, then the payments. Any failed check shows a message and returns before anything is
' written. After that, each filled coupon becomes one Povolenky row and each used payment row
' becomes one Platby row. It then offers the printed receipt, optionally opens PotiskPovolenek
' with the coupon numbers, and closes the form.
Partial Public Class VydejHostovskePovolenky
    Inherits Form

    ''' <summary>
    ''' The checks and their messages run in the order the user will meet them, and every early Exit
    ''' Sub comes before the first database write. Once saving starts, only a failed permit save
    ''' stops the rest.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If ComboBox1.Text = "" Then
            MsgBox("Je třeba doplnit údaj Povolenku vydal - platby přijal!")
            Exit Sub
        End If
        ' This connection serves only the yearly permit count. Every later query and save uses
        ' _vstup4. Fill opens and closes a closed connection by itself, which is why neither
        ' connection is opened explicitly.
        Dim _vstup As New OleDb.OleDbConnection
        Dim str1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim str2 As String = "Data Source = " & AdresaDatabaze
        _vstup.ConnectionString = str1 + str2
        ' Counts every permit row of the year, whether member or guest, because the demo limit
        ' applies to the whole table.
        Dim Vstup3 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT ID FROM Povolenky WHERE Rok = " & Letopocet, _vstup)
        Dim povolenky As New DataTable
        Vstup3.Fill(povolenky)
        ' LicencePocetClenuMO equal to 10 is treated as demo mode. For example, with 10 permits
        ' already stored for Letopocet, the count is 10 >= 10 and no eleventh record is created.
        ' With any other licence value this check never blocks.
        If LicencePocetClenuMO = 10 And povolenky.Rows.Count >= 10 Then
            MsgBox("Lituji, ale aplikace běží v režimu demoverze," & vbCrLf & "při kterém můžete vydat nejvýše deset povolenek!" & vbCr & "Nemohu proto založit další záznam vydané povolenky!")
            Exit Sub
        End If
        Dim dt1 As Date
        Dim dt2 As Date
        Dim radek As Integer
        Dim ProverkaSpravnostiVstupu As Integer
        Dim Platba1 As Single
        Dim Platba2 As Single
        Dim _vstup4 As New OleDb.OleDbConnection
        Dim str11 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim str22 As String = "Data Source = " & AdresaDatabaze
        _vstup4.ConnectionString = str11 + str22
        ' The legitimation number is compared against the member list through a parameter, before
        ' the empty-number default below is applied. A blank field is therefore looked up as an
        ' empty string.
        Dim Vstup4 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT Legitimace, Jmeno, Prijmeni, DatumNarozeni FROM Cleni WHERE Legitimace = ?", _vstup4)
        Vstup4.SelectCommand.Parameters.AddWithValue("?", TextBox2.Text)
        Dim Legit As New DataTable
        Vstup4.Fill(Legit)
        ' A guest must not use a number that belongs to a member of the organisation. The first
        ' matching member is named in the message so the clerk can see the clash.
        If Legit.Rows.Count > 0 Then
            MsgBox("POZOR: Toto číslo legitimace má člen vaší MO " & Legit.Rows(0).Item("Jmeno").ToString & " " & Legit.Rows(0).Item("Prijmeni").ToString & ", dat.nar. " & CType(Legit.Rows(0).Item("DatumNarozeni"), Date) & vbCr & "S touto identifikací člena nelze hostovskou povolenku vydat (zapsat)!")
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Není uvedeno jméno držitele povolenky!")
            Exit Sub
        End If
        If Trim(TextBox4.Text) = "" Then
            MsgBox("Není uvedeno datum narození držitele povolenky!")
            Exit Sub
        End If
        If Trim(TextBox3.Text) = "" Then
            MsgBox("Není uvedeno trvalé bydliště držitele povolenky!")
            Exit Sub
        End If
        ' A guest without a legitimation number is saved with "0". That same value later fills
        ' IDClena in both tables.
        If Trim(TextBox2.Text) = "" Then
            TextBox2.Text = "0"
        End If
        Try
            ' CType to Long throws on letters or on values outside the Long range, and both cases
            ' fall into the digits-only message. For example, "12a" is rejected there, while "-3"
            ' parses and is rejected by the sign test.
            If CType(TextBox2.Text, Long) < 0 Then
                MsgBox("Číslo legitimace nemůže být záporné číslo!")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Číslo legitimace může obsahovat pouze číslice!")
            Exit Sub
        End Try
        If Trim(TextBox5.Text) = "" Then
            MsgBox("Není uvedena MO držitele povolenky!")
            Exit Sub
        End If
        If HostPlatba = "N" Then
            ' The licence number, issuing office and expiry date are required only when the first
            ' coupon is blank or the second is filled. All coupon checks and duplicate lookups are
            ' inside the HostPlatba = "N" branch, so any other HostPlatba value skips them and only
            ' the date format of Platí od and Platí do is checked.
            If Trim(TextBoxKupon1.Text) = "" Or Trim(TextBoxKupon2.Text) <> "" Then
                If Trim(TextBox6.Text) = "" Then
                    MsgBox("Není uvedeno číslo státního rybářského lístku!")
                    Exit Sub
                End If
                If Trim(TextBox8.Text) = "" Then
                    MsgBox("Není uveden úřad, který vydal státní rybářský lístek!")
                    Exit Sub
                End If
                If Trim(TextBox7.Text) = "" Then
                    MsgBox("Není uvedno datum konce platnosti státního rybářského lístku!")
                    Exit Sub
                End If
                Try
                    ' dt1 holds the licence expiry and dt2 the common issue date. They are used
                    ' only for the comparison below, and both variables are reused for other dates
                    ' later.
                    dt1 = CType(TextBox7.Text, Date)
                Catch ex As Exception
                    MsgBox("Údaj datum konce platnosti státního rybářského lístku není ve správném formátu!")
                    Exit Sub
                End Try
                Try
                    dt2 = CType(TextBoxDatum.Text, Date)
                Catch ex As Exception
                    MsgBox("Údaj datum výdeje povolenek a uskutečnění plateb není ve správném formádu!")
                    Exit Sub
                End Try
                ' Only an expiry strictly before the issue date is refused, so a licence that
                ' expires on the day of issue is still accepted.
                If dt1 < dt2 Then
                    MsgBox("Nelze vydat povolenku k lovu ryb na státní rybářský lístek s prošlou dobou platnosti!")
                    Exit Sub
                End If
            End If
            If Trim(TextBoxKupon1.Text) <> "" Or Trim(TextBoxKupon2.Text) <> "" Then
                ' kontola platnosti kuponených povolenek
                If ComboBox1.Text = "" Then
                    MsgBox("Není uveden údaj Povolenku vydal!")
                    Exit Sub
                Else
                    ' Keeps the chosen issuer in PametPovolenkuVydal, a variable outside this
                    ' method, whenever at least one coupon is entered.
                    PametPovolenkuVydal = ComboBox1.Text
                End If
            End If
            If Trim(TextBoxKupon1.Text) <> "" Then
                Try
                    ' A twelve-digit coupon must be at least 10^11. For example, "012345678901"
                    ' parses to 12345678901, which is below 10^11 and is rejected. The Catch gives
                    ' the same message for text that is not numeric.
                    If CType(TextBoxKupon1.Text, Long) < System.Math.Pow(10, 11) Then
                        MsgBox("Číslo kuponu povolenky na prním řádku musí být dvanáctimístné!")
                        Exit Sub
                    Else
                        ' Characters six and seven of the coupon, read as a two-digit number plus
                        ' 2000, must equal Letopocet. For example, digits "nn" there mean the year
                        ' 20nn. If those characters are not numeric, the conversion throws and
                        ' ends in the twelve-digit message.
                        If Letopocet <> (2000 + CType(Mid(TextBoxKupon1.Text, 6, 2), Integer)) Then
                            MsgBox("Rok platnosti kuponu povolenky na prvním řádku neodpovídá letopočtu zpracování!")
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Číslo kuponu povolenky na prním řádku musí být dvanáctimístné!")
                    Exit Sub
                End Try
                Try
                    dt1 = CType(TextBoxPlatiOd1.Text, Date)
                    ' The coupon's Platí od must fall in the processing year. The Catch handles
                    ' both unparsable text and the conversion error, and the Exit Sub inside the
                    ' Try leaves the method directly.
                    If dt1.Year <> Letopocet Then
                        MsgBox("Povolenka na prvním řádku vydávaná na rok " & Letopocet & " musí mít datu Platí od shodný letopočet!")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Chyba v datu údaji Platí od povolenky na prvním řádku!")
                    Exit Sub
                End Try
                Try
                    dt2 = CType(TextBoxPlatiDo1.Text, Date)
                    If dt2.Year <> Letopocet Then
                        MsgBox("Povolenka na prvním řádku vydávaná na rok " & Letopocet & " musí mít datu Platí do shodný letopočet!")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Chyba v datu údaji Platí do povolenky na prvním řádku!")
                    Exit Sub
                End Try
                ' Looks for the same coupon among the year's permits. Kupon is compared as a
                ' quoted string built from the parsed number. If a match exists, the legitimation
                ' number of its first row is reported and nothing is saved.
                Dim _vstup5 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT Kupon, Legitimace FROM Povolenky WHERE Rok = " & Letopocet & " AND Kupon = '" & CType(TextBoxKupon1.Text, Long) & "'", _vstup4)
                Dim povolenka1 As New DataTable
                _vstup5.Fill(povolenka1)
                If povolenka1.Rows.Count > 0 Then
                    MsgBox("POZOR! Povolenka s číslem kuponu " & TextBoxKupon1.Text & " již byla vydána držiteli s číslem legitimace " & povolenka1.Rows(0).Item("Legitimace") & "!")
                    Exit Sub
                End If
            End If
            If Trim(TextBoxKupon2.Text) <> "" Then
                Try
                    ' Same rules as for the first coupon, applied to the second row: twelve
                    ' digits, the year taken from characters six and seven, both validity dates in
                    ' Letopocet, and no earlier permit with that coupon in the year.
                    If (CType(TextBoxKupon2.Text, Long) < System.Math.Pow(10, 11)) Then
                        MsgBox("Číslo kuponu povolenky na druhém řádku musí být dvanáctimístné!")
                        Exit Sub
                    Else
                        If Letopocet <> (2000 + CType(Mid(TextBoxKupon2.Text, 6, 2), Integer)) Then
                            MsgBox("Rok platnosti kuponu povolenky na druhém řádku neodpovídá letopočtu zpracování!")
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Číslo kuponu povolenky na druhém řádku musí být dvanáctimístné!")
                    Exit Sub
                End Try
                Try
                    dt1 = CType(TextBoxPlatiOd2.Text, Date)
                    If dt1.Year <> Letopocet Then
                        MsgBox("Povolenka na druhém řádku vydávaná na rok " & Letopocet & " musí mít datu Platí od shodný letopočet!")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Chyba v datu údaji Platí od povolenky na druhém řádku!")
                    Exit Sub
                End Try
                Try
                    dt2 = CType(TextBoxPlatiDo2.Text, Date)
                    If dt2.Year <> Letopocet Then
                        MsgBox("Povolenka na druhém řádku vydávaná na rok " & Letopocet & " musí mít datu Platí do shodný letopočet!")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Chyba v datu údaji Platí do povolenky na druhémm řádku!")
                    Exit Sub
                End Try
                Dim _vstup5 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT Kupon, Legitimace FROM Povolenky WHERE Rok = " & Letopocet & " AND Kupon = '" & CType(TextBoxKupon2.Text, Long) & "'", _vstup4)
                Dim povolenka2 As New DataTable
                _vstup5.Fill(povolenka2)
                If povolenka2.Rows.Count > 0 Then
                    MsgBox("POZOR! Povolenka (na druhém řádku) s číslem kuponu " & TextBoxKupon2.Text & " již byla vydána držiteli s číslem legitimace " & povolenka2.Rows(0).Item("Legitimace") & "!")
                    Exit Sub
                End If
            End If
        Else
            ' When HostPlatba is not "N", the only check is that the validity dates of each filled
            ' coupon row parse. This matters because the save below converts them again without a
            ' Try.
            Try
                If Trim(TextBoxKupon1.Text) <> "" Then
                    dt1 = CType(TextBoxPlatiOd1.Text, Date)
                    dt2 = CType(TextBoxPlatiDo1.Text, Date)
                End If
            Catch ex As Exception
                MsgBox("Chyba v datu údaji Platí od nebo Platí do povolenky na prvním řádku!")
                Exit Sub
            End Try
            Try
                If Trim(TextBoxKupon2.Text) <> "" Then
                    dt1 = CType(TextBoxPlatiOd2.Text, Date)
                    dt2 = CType(TextBoxPlatiDo2.Text, Date)
                End If
            Catch ex As Exception
                MsgBox("Chyba v datu údaji Platí od nebo Platí do povolenky na druhém řádku!")
                Exit Sub
            End Try
        End If
        ' kontrola správnosti data doklad
        Try
            ' This date becomes DatumVydani of every permit and Datum of every payment. If its
            ' year differs from Letopocet, No aborts and Yes keeps it.
            dt1 = CType(TextBoxDatum.Text, Date)
            If Letopocet <> dt1.Year Then
                If MsgBox("Letopočet společného data výdeje povolenek a účtování plateb neodpovídá roku platnosti zpracování! Mám to tak ponechat?", vbYesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox("Chyba ve společném datu výdeje povolenek a účtování plateb!")
            Exit Sub
        End Try
        If Trim(TextBoxDoklad.Text) = "" Then
            ' Answering Yes returns the user to the form to enter the receipt number. No continues
            ' and saves an empty Doklad.
            If MsgBox("Není vyplněno číslo pokladního dokladu. Chcete ho doplnit?", vbYesNo) = MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        ' kontrola správnosti data u plateb
        For radek = 1 To 5
            If Me.Controls.Find("ComboBoxText" & radek.ToString, True).SingleOrDefault.Text <> "---" Then
                If Trim(Me.Controls.Find("TextBoxPrijem" & radek.ToString, True).SingleOrDefault.Text) = "" Then
                    Me.Controls.Find("TextBoxPrijem" & radek.ToString, True).SingleOrDefault.Text = "0"
                End If
                If Trim(Me.Controls.Find("TextBoxVydej" & radek.ToString, True).SingleOrDefault.Text) = "" Then
                    Me.Controls.Find("TextBoxVydej" & radek.ToString, True).SingleOrDefault.Text = "0"
                End If
                Try
                    Platba1 = CType(Me.Controls.Find("TextBoxPrijem" & radek.ToString, True).SingleOrDefault.Text, Single)
                    Platba2 = CType(Me.Controls.Find("TextBoxVydej" & radek.ToString, True).SingleOrDefault.Text, Single)
                Catch ex As Exception
                    MsgBox("V platbě na " & radek & ". řádku, v kolonce Příjem nebo Výdej, je uveden nečíselný znak " & "(do nevyužité kolonky vepište nulu)!")
                    Exit Sub
                End Try
                ProverkaSpravnostiVstupu = 1
                ' And binds tighter than Or, so a row passes only when exactly one amount is
                ' positive and the other is zero. For example, Příjem 150 with Výdej 0 passes. 150
                ' with 20, 0 with 0, or -5 with 0 all leave the flag at 1 and are rejected.
                If Platba1 > 0 And (Platba2 = 0) Or Platba1 = 0 And Platba2 > 0 Then
                    ProverkaSpravnostiVstupu = 0
                End If
                If ProverkaSpravnostiVstupu = 1 Then
                    MsgBox("Byla zjištěna chyba v platbě na " & radek & ". řádku!" & vbCr & "Číslo (hodnota platby) jedné z kolonek Příjem nebo Výdej musí být větší než nula a druhé rovno nule!")
                    Exit Sub
                End If
            End If
        Next
        Dim _vstup1 As OleDb.OleDbDataAdapter
        Dim DataSet1 As DataSet
        Dim novy_radek As DataRow
        ' uložení vydané povolenky na prvním řádku
        If Trim(TextBoxKupon1.Text) <> "" Then
            ' Loads the year's permits only to give the adapter a schema. OleDbCommandBuilder then
            ' derives the INSERT from this SELECT *, and since the only added row is the new one,
            ' Update sends a single insert.
            _vstup1 = New OleDb.OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok = " & Letopocet, _vstup4)
            DataSet1 = New DataSet
            _vstup1.Fill(DataSet1, "Povolenky")
            Dim prikazy As New OleDb.OleDbCommandBuilder(_vstup1)
            novy_radek = DataSet1.Tables("Povolenky").NewRow()
            ' The legitimation number is stored twice: as a Long in IDClena and as the raw text in
            ' Legitimace.
            novy_radek("IDClena") = CType(TextBox2.Text, Long)
            novy_radek("Rok") = Letopocet
            novy_radek("Drzitel") = TextBox1.Text
            novy_radek("Adresa") = TextBox3.Text
            novy_radek("Legitimace") = TextBox2.Text
            novy_radek("DatumNarozeni") = TextBox4.Text
            novy_radek("Kupon") = TextBoxKupon1.Text
            novy_radek("PlatnostOd") = CType(TextBoxPlatiOd1.Text, Date)
            novy_radek("PlatnostDo") = CType(TextBoxPlatiDo1.Text, Date)
            novy_radek("Vraceno") = False
            novy_radek("ListekVydal") = TextBox8.Text
            ' The licence fields are copied as text even when their checks were skipped, so they
            ' may be stored empty.
            novy_radek("ListekPlatnost") = TextBox7.Text
            novy_radek("ListekCislo") = TextBox6.Text
            novy_radek("PovolenkuVydal") = ComboBox1.Text
            novy_radek("ZMO") = TextBox5.Text
            novy_radek("DatumVydani") = CType(TextBoxDatum.Text, Date)
            novy_radek("Host") = True
            DataSet1.Tables("Povolenky").Rows.Add(novy_radek)
            Try
                ' Each row is saved by its own Update with no shared transaction. A failure here
                ' shows the error and stops before any following row is saved.
                _vstup1.Update(DataSet1, "Povolenky")
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit záznam výdeje povolenky z prvního řádku!" & vbCr & ex.ToString)
                Exit Sub
            End Try
        End If
        ' uložení vydané povolenky na druhém řádku
        If Trim(TextBoxKupon2.Text) <> "" Then
            ' A fresh adapter and DataSet are built for the second coupon, so it is inserted
            ' independently of the first. If the first save fails, the method has already returned
            ' and this row is never reached.
            _vstup1 = New OleDb.OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok = " & Letopocet, _vstup4)
            DataSet1 = New DataSet
            _vstup1.Fill(DataSet1, "Povolenky")
            Dim prikazy As New OleDb.OleDbCommandBuilder(_vstup1)
            novy_radek = DataSet1.Tables("Povolenky").NewRow()
            novy_radek("IDClena") = CType(TextBox2.Text, Long)
            novy_radek("Rok") = Letopocet
            novy_radek("Drzitel") = TextBox1.Text
            novy_radek("Adresa") = TextBox3.Text
            novy_radek("Legitimace") = TextBox2.Text
            novy_radek("DatumNarozeni") = TextBox4.Text
            novy_radek("Kupon") = TextBoxKupon2.Text
            novy_radek("PlatnostOd") = CType(TextBoxPlatiOd2.Text, Date)
            novy_radek("PlatnostDo") = CType(TextBoxPlatiDo2.Text, Date)
            novy_radek("Vraceno") = False
            novy_radek("ListekVydal") = TextBox8.Text
            novy_radek("ListekPlatnost") = TextBox7.Text
            novy_radek("ListekCislo") = TextBox6.Text
            novy_radek("PovolenkuVydal") = ComboBox1.Text
            novy_radek("ZMO") = TextBox5.Text
            novy_radek("DatumVydani") = CType(TextBoxDatum.Text, Date)
            novy_radek("Host") = True
            DataSet1.Tables("Povolenky").Rows.Add(novy_radek)
            Try
                _vstup1.Update(DataSet1, "Povolenky")
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit záznam výdeje povolenky ze druhého řádku!" & vbCr & ex.ToString)
                Exit Sub
            End Try
        End If
        For radek = 1 To 5
            If Trim(Me.Controls.Find("ComboBoxText" & radek, True).SingleOrDefault.Text) <> "---" Then
                ' Each used payment row gets its own adapter, DataSet and Update. The comparison
                ' here trims the combo text before testing for "---".
                Dim _vstup2 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM Platby Where Rok = " & Letopocet, _vstup4)
                Dim DataSet2 As DataSet = New DataSet
                _vstup2.Fill(DataSet2, "Platby")
                Dim prikazy1 As New OleDb.OleDbCommandBuilder(_vstup2)
                Dim platba As DataRow = DataSet2.Tables("Platby").NewRow()
                platba("IDClena") = CType(TextBox2.Text, Long)
                platba("Rok") = Letopocet
                platba("TextPopis") = Me.Controls.Find("ComboBoxText" & radek, True).SingleOrDefault.Text
                platba("CastkaPrijem") = CType(Me.Controls.Find("TextBoxPrijem" & radek, True).SingleOrDefault.Text, Single)
                platba("CastkaVydej") = CType(Me.Controls.Find("TextBoxVydej" & radek, True).SingleOrDefault.Text, Single)
                platba("Datum") = CType(TextBoxDatum.Text, Date)
                ' Mid keeps at most the first 49 characters of the legitimation number, a comma
                ' and space, and the holder name.
                platba("PlatilPrevzal") = Mid(TextBox2.Text & ", " & TextBox1.Text, 1, 49)
                ' Every CheckBoxN control found must be a CheckBox for this cast. Its tick decides
                ' Hotovost for that payment.
                If CType(Me.Controls.Find("CheckBox" & radek, True).SingleOrDefault, CheckBox).Checked Then
                    platba("Hotovost") = True
                Else
                    platba("Hotovost") = False
                End If
                platba("Doklad") = TextBoxDoklad.Text
                platba("Pokladni") = ComboBox1.Text
                DataSet2.Tables("Platby").Rows.Add(platba)
                Try
                    _vstup2.Update(DataSet2, "Platby")
                Catch ex As Exception
                    ' A failed payment insert shows the error and the loop goes on to the next
                    ' row, so "Hotovo!" still appears afterwards.
                    MsgBox("Nepodařilo se uložit záznam platby z " & radek & ". řádku!" & vbCr & ex.ToString)
                End Try
            End If
        Next
        MsgBox("Hotovo!")
        ' The receipt number is trimmed into HledanaPlatba, and CisloSestavy is set, before
        ' TiskoveSestavy opens. ShowDialog blocks, so this form closes only after the report
        ' window is closed.
        HledanaPlatba = Trim(TextBoxDoklad.Text)
        If MsgBox("Vytisknout platební doklad č. " & HledanaPlatba & "?", vbYesNo) = MsgBoxResult.Yes Then
            ' volat tiskovou sestavu doklad603
            CisloSestavy = 603
            TiskoveSestavy.ShowDialog()
        End If
        ' volat formulář PotiskPovolenek
        If CheckBoxPotisk.Checked Then
            ' PotiskPovolenek is shown non-modally first, then a print button and label are
            ' enabled only for each coupon that was filled in. The form stays open after this form
            ' closes.
            PotiskPovolenek.Show()
            If TextBoxKupon1.Text <> "" Then
                PotiskPovolenek.Button1.Visible = True
                PotiskPovolenek.LabelKupon1.Text = TextBoxKupon1.Text
            End If
            If TextBoxKupon2.Text <> "" Then
                PotiskPovolenek.Button2.Visible = True
                PotiskPovolenek.LabelKupon2.Text = TextBoxKupon2.Text
            End If
        End If
        Me.Close()
    End Sub
End Class
