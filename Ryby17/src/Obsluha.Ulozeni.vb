' Records what happens at one desk visit for a member: issued fishing permit coupons, paid
' work-brigade hours for the previous and current year, up to six cash-book payments, and the
' membership fee mark. All checks run first, and each one stops the handler with a message box
' before anything is written. The rows are then inserted into Povolenky, Brigady and Platby, and
' Cleni is updated, each through an OleDbDataAdapter with an OleDbCommandBuilder. A failed save in
' one step reports the exception and the handler carries on with the next step. The handler reads
' shared values set elsewhere (Letopocet, AdresaDatabaze, the Prenos fields from the member card,
' HledanyClenID, PoziceKarty), offers printing, and then returns to the member cards.
Imports System.Data.OleDb

Partial Public Class Obsluha
    Inherits System.Windows.Forms.Form

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim DatovyAdapter As OleDbDataAdapter
        Dim DatovaTabulka As DataTable
        'Test na překročení počtu povolenek pro 10-ti denní demoverzi
        Dim Pripojeni As New OleDbConnection
        Dim RetezecPripojeni1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim RetezecPripojeni2 As String = "Data Source = " & AdresaDatabaze 'nastavení databáze v prostředí Windows 7 a další
        Pripojeni.ConnectionString = RetezecPripojeni1 & RetezecPripojeni2

        ' Counts every permit already stored for the processing year, whoever holds it. The result
        ' is used only for the demo limit below.
        DatovyAdapter = New OleDbDataAdapter("SELECT ID FROM Povolenky WHERE Rok =  " & Letopocet, Pripojeni)
        DatovaTabulka = New DataTable
        DatovyAdapter.Fill(DatovaTabulka)
        ' With a licence of 10 members or fewer and 10 permits already stored this year, the
        ' eleventh is refused. A licence of 11 or more skips the count test.
        If LicencePocetClenuMO <= 10 And DatovaTabulka.Rows.Count >= 10 Then
            MsgBox("Lituji, ale aplikace běží v režimu demoverze," & vbNewLine & "při kterém můžete vydat nejvýše deset povolenek!" & vbCr & "Nemohu proto založit další záznam vydané povolenky!")
            Exit Sub
        End If

        If ComboBox1.Text = "" Then
            MsgBox("Pro uložení záznamů je třeba zvolit (doplnit) údaj Povolenku vydal a platby přijal!")
            Exit Sub
        End If

        Dim Povoleni As Integer
        Dim PocetPlateb As Single
        Dim PocetOsob As Integer
        Dim Zaplaceno As Single
        Dim Zkontrolovano As Single
        Dim ChybneZadaniTextBox1 As Single
        Dim ChybneZadaniTextBox2 As Single
        Dim DatumVydani As Date
        Dim DatumPlatnosti As Date
        Dim DatumPrevzeti As Date
        Dim DatumUskuteceni As Date
        Dim i As Short
        Dim SpojeniDB As New OleDbConnection
        Dim RetezecPripojeniDB1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim RetezecPripojeniDB2 As String = "Data Source = " & AdresaDatabaze 'nastavení databáze v prostředí Windows 7 a další
        SpojeniDB.ConnectionString = RetezecPripojeniDB1 & RetezecPripojeniDB2
        ' Povoleni becomes 1 when any coupon box has text. At the end it decides whether coupon
        ' printing is offered.
        Povoleni = 0
        If Trim(TextBoxKupon1.Text) <> "" Or Trim(TextBoxKupon2.Text) <> "" Or Trim(TextBoxKupon3.Text) <> "" Or Trim(TextBoxKupon4.Text) <> "" Then
            Povoleni = 1
            If ComboBox1.Text = "" Then
                MsgBox("Není uveden údaj Povolenku vydal!")
                Exit Sub
            Else
                ' Keeps the chosen issuer in the shared PametPovolenkuVydal.
                PametPovolenkuVydal = ComboBox1.Text
            End If
        End If

        ' The state fishing licence data from the member card is required only when a permit is
        ' being issued. Payments alone do not need it.
        If Trim(TextBoxKupon1.Text) <> "" Or Trim(TextBoxKupon2.Text) <> "" Or Trim(TextBoxKupon3.Text) <> "" Or Trim(TextBoxKupon4.Text) <> "" Then 'blok kontrolních dotazů
            If Trim(PrenosListekCislo) = "" Then
                MsgBox("Na kartě člena není uvedno číslo státního rybářského lístku!")
                Exit Sub
            Else
            End If
            If Trim(PrenosListekVydal) = "" Then
                MsgBox("Na kartě člena není uveden úřad, který vydal státní rybářský lístek!")
                Exit Sub
            Else
            End If
            If Trim(PrenosListekPlatnost) = "" Then
                MsgBox("Na kartě člena není uvedno datum konce platnosti státního rybářského lístku!")
                Exit Sub
            Else
            End If

            Try
                ' The implicit String-to-Date conversion throws on text it cannot parse under the
                ' current culture. The Catch turns that into a message.
                DatumPlatnosti = PrenosListekPlatnost
            Catch ex As Exception
                MsgBox("Údaj datum konce platnosti státního rybářského lístku na kartě člena není ve správném formátu!")
                Exit Sub
            End Try

            Try
                DatumUskuteceni = TextBoxDatum.Text
            Catch ex As Exception
                MsgBox("Údaj datum výdeje povolenek a uskutečnění plateb není ve správném formátu!")
                Exit Sub
            End Try

            ' The comparison is strict, so a licence that ends on the issue day still passes. One
            ' that ended the day before is refused.
            If DatumPlatnosti < DatumUskuteceni Then
                MsgBox("Nelze vydat povolenku k lovu ryb na státní rybářský lístek s prošlou dobou platnosti!")
                Exit Sub
            End If

        End If

        For i = 1 To 4 'blok kontrolních dotazů
            ' Controls.Find searches nested containers by name. SingleOrDefault gives the one box
            ' named TextBoxKupon1 to TextBoxKupon4.
            Dim TextBoxKuponi As TextBox = CType(Me.Controls.Find("TextBoxKupon" & i.ToString, True).SingleOrDefault, TextBox)
            If Trim(TextBoxKuponi.Text) <> "" Then
                Dim DatovyAdapterKontrola As OleDbDataAdapter
                Dim DatovaTabulkaKontrola As DataTable
                Dim Kontrola As String
                Try
                    ' The bounds accept exactly twelve digits with no leading zero. Text that CLng
                    ' cannot convert throws and ends in the same twelve-digit message from the
                    ' Catch.
                    If CLng(TextBoxKuponi.Text) < 100000000000 Or CLng(TextBoxKuponi.Text) > 999999999999 Then
                        MsgBox("Číslo kuponu povolenky na " & i & ". řádku musí být dvanáctimístné!")
                        Exit Sub
                    Else
                    End If
                    ' Characters 6 and 7 (Mid is 1-based) give the two-digit year. If they read
                    ' 25, Letopocet must be 2025.
                    If Letopocet <> (2000 + CInt(Mid(TextBoxKuponi.Text, 6, 2))) Then
                        MsgBox("Rok platnosti kuponu povolenky na " & i & ". řádku neodpovídá letopočtu zpracování!")
                        Exit Sub
                    Else
                    End If
                Catch ex As Exception
                    MsgBox("Číslo kuponu povolenky na " & i & ". řádku musí být dvanáctimístné!")
                    Exit Sub
                End Try
                Try
                    ' Both Platí od and Platí do must parse and fall in the processing year. A
                    ' parse error and a wrong year give different messages.
                    DatumVydani = CType(Me.Controls.Find("TextBoxPlatiOd" & i.ToString, True).SingleOrDefault, TextBox).Text
                    If DatumVydani.Year <> Letopocet Then
                        MsgBox("Povolenka na " & i & ". řádku vydávaná na rok " & Letopocet & " musí mít datu Platí od shodný letopočet!")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Chyba v datu údaji Platí od povolenky na " & i & ". řádku!")
                    Exit Sub
                End Try
                Try
                    ' Reuses DatumPlatnosti and overwrites the licence expiry. That value is no
                    ' longer needed once the expiry comparison above is done.
                    DatumPlatnosti = CType(Me.Controls.Find("TextBoxPlatiDo" & i.ToString, True).SingleOrDefault, TextBox).Text
                    If DatumPlatnosti.Year <> Letopocet Then
                        MsgBox("Povolenka na " & i & ". řádku vydávaná na rok " & Letopocet & " musí mít datu Platí do shodný letopočet!")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Chyba v datu údaji Platí do povolenky na " & i & ". řádku!")
                    Exit Sub
                End Try
                ' The coupon is compared as the text of its CLng value, so surrounding spaces are
                ' dropped. On a match the message names the Legitimace of the first stored row.
                DatovyAdapterKontrola = New OleDbDataAdapter("SELECT Kupon, Legitimace FROM Povolenky WHERE Rok =  " & Letopocet & " AND Kupon = '" & CLng(TextBoxKuponi.Text) & "'", SpojeniDB)
                DatovaTabulkaKontrola = New DataTable
                DatovyAdapterKontrola.Fill(DatovaTabulkaKontrola)
                If DatovaTabulkaKontrola.Rows.Count > 0 Then
                    MsgBox("POZOR! Povolenka s číslem kuponu " & TextBoxKuponi.Text & " již byla vydána držiteli s číslem legitimace " & DatovaTabulkaKontrola.Rows(0).Item("Legitimace") & "!")
                    Exit Sub
                End If
            End If
        Next

        Try
            ' A wrong year on the shared issue date only asks for confirmation. On the coupon
            ' dates it was a hard stop.
            DatumUskuteceni = Me.TextBoxDatum.Text
            If Letopocet <> DatumUskuteceni.Year Then
                If MsgBox("Letopočet společného data výdeje povolenek a účtování plateb neodpovídá roku platnosti zpracování! Mám to tak ponechat?", vbYesNo) = vbNo Then Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Chyba ve společném datu výdeje povolenek a účtování plateb!")
            Exit Sub
        End Try

        ' An unticked fee box only asks. A ticked one also needs the year to have columns in
        ' Cleni.
        If CheckBoxPrispevky.Checked = False Then
            If MsgBox("Nebyla zatržena platba členských příspěvků! Mám to tak ponechat?", vbYesNo) = vbNo Then Exit Sub
        ElseIf Letopocet < 2019 Or Letopocet > 2025 Then
            MsgBox("Platbu členských příspěvků lze zaznamenat jen pro roky 2019 až 2025!")
            Exit Sub
        End If

        Try
            ' Hours for the previous year go into TextBoxBrigady1. An empty box fails the Single
            ' conversion and lands in the Catch, so at least 0 must be typed. Negative hours are
            ' refused, and more than 30 asks for confirmation.
            ChybneZadaniTextBox1 = TextBoxBrigady1.Text
            If ChybneZadaniTextBox1 < 0 Then
                MsgBox("Nelze platit záporný počet brigádních hodin (za rok " & (Letopocet - 1) & ")!")
                Exit Sub
            ElseIf ChybneZadaniTextBox1 > 30 Then
                If MsgBox("Je uveden nezvykle vysoký počet placených brigádních hodin za rok " & (Letopocet - 1) & "! Mám to tak ponechat?", vbYesNo) = vbNo Then Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nečíselný údaj v placení brigád za rok " & (Letopocet - 1) & "! Musí být uvedena alespoň nula.")
            Exit Sub
        End Try
        Try
            ' The same rules for the current year's hours in TextBoxBrigady2.
            ChybneZadaniTextBox2 = TextBoxBrigady2.Text
            If ChybneZadaniTextBox2 < 0 Then
                MsgBox("Nelze platit záporný počet brigádních hodin (za rok " & Letopocet & ")!")
                Exit Sub
            ElseIf ChybneZadaniTextBox2 > 30 Then
                If MsgBox("Je uveden nezvykle vysoký počet placených brigádních hodin za rok " & Letopocet & "! Mám to tak ponechat?", vbYesNo) = vbNo Then Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Nečíselný údaj v placení brigád za rok " & Letopocet & "! Musí být uvedena alespoň nula.")
            Exit Sub
        End Try

        ' PocetOsob counts the payment rows whose description is not "---". It later decides
        ' whether a receipt number is required and whether printing is offered.
        PocetOsob = 0
        For i = 1 To 6
            Dim ComboBoxVyberPopisy As ComboBox = CType(Me.Controls.Find("ComboBoxText" & i.ToString, True).SingleOrDefault, ComboBox)
            If ComboBoxVyberPopisy.Text <> "---" Then
                Dim TextBoxPrijmy As TextBox = CType(Me.Controls.Find("TextBoxPrijem" & i.ToString, True).SingleOrDefault, TextBox)
                Dim TextBoxVydaje As TextBox = CType(Me.Controls.Find("TextBoxVydej" & i.ToString, True).SingleOrDefault, TextBox)
                PocetOsob = PocetOsob + 1
                ' A blank amount is written back into the box as "0". The save loop's CSng then
                ' reads a number from it as well.
                If Trim(TextBoxPrijmy.Text) = "" Then TextBoxPrijmy.Text = "0"
                If Trim(TextBoxVydaje.Text) = "" Then TextBoxVydaje.Text = "0"
                Try
                    Zaplaceno = TextBoxPrijmy.Text
                    Zkontrolovano = TextBoxVydaje.Text
                Catch ex As Exception
                    MsgBox("V platbě na " & i & ". řádku, v kolonce Příjem nebo Výdej, je uveden nečíselný znak (do nevyužité kolonky vepište nulu)!")
                    Exit Sub
                End Try
                ' PocetPlateb serves as an error flag here. It starts at 1 and is cleared only
                ' when the row passes the rule below.
                PocetPlateb = 1
                ' A row passes when one amount is zero and the other is above zero. So 200/0 and
                ' 0/150 pass, and 0/0, 100/50 or -5/0 are rejected.
                If (Zaplaceno > 0 And Zkontrolovano = 0) Or (Zaplaceno = 0 And Zkontrolovano > 0) Then PocetPlateb = 0
                If PocetPlateb = 1 Then
                    MsgBox("Byla zjištěna chyba v platbě na " & i & ". řádku!" & vbCr & "Číslo (hodnota platby) jedné z kolonek Příjem nebo Výdej musí být větší než nula a druhé rovno nule!")
                    Exit Sub
                End If
            End If
        Next
        ' HledanaPlatba is a shared field holding the receipt number. The number is required only
        ' when at least one payment row is in use, and it appears again in the print prompt.
        HledanaPlatba = TextBoxDoklad.Text
        If Trim(HledanaPlatba) = "" And PocetOsob > 0 Then
            MsgBox("Není uvedeno číslo pokladního dokladu! Je třeba ho doplnit!")
            Exit Sub
        End If


        ' Each filled coupon row refills the year's permits, adds one new row and calls Update.
        ' The command builder made from the SELECT supplies the INSERT, so it must exist before
        ' Update. A failed row shows a message, rows already saved stay saved, and the loop goes
        ' on.
        For i = 1 To 4 ' Uložení povolenek
            If Trim(CType(Me.Controls.Find("TextBoxKupon" & i.ToString, True).SingleOrDefault, TextBox).Text) <> "" Then
                Dim AdapterSqlPovolenky As New OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok =  " & Letopocet, SpojeniDB)
                Dim DataSetPovolenky As New DataSet
                Dim RadkyPovolenek As DataRow
                AdapterSqlPovolenky.Fill(DataSetPovolenky, "Povolenky")
                Dim PrikazovyPovolenky As New OleDbCommandBuilder(AdapterSqlPovolenky)
                RadkyPovolenek = DataSetPovolenky.Tables("Povolenky").NewRow
                ' IDClena and Legitimace are both taken from the membership-card label.
                RadkyPovolenek.Item("IDClena") = LabelLegitimace.Text
                RadkyPovolenek.Item("Rok") = Letopocet
                RadkyPovolenek.Item("Drzitel") = LabelClen.Text
                RadkyPovolenek.Item("Adresa") = LabelAdresa.Text
                RadkyPovolenek.Item("Legitimace") = LabelLegitimace.Text
                ' The birth date, issuing office, validity and number of the state licence come
                ' from the Prenos fields filled from the member card. They were checked only for
                ' being non-empty and for the expiry date.
                RadkyPovolenek.Item("DatumNarozeni") = PrenosDatumNarozeni
                RadkyPovolenek.Item("Kupon") = CType(Me.Controls.Find("TextBoxKupon" & i.ToString, True).SingleOrDefault, TextBox).Text
                RadkyPovolenek.Item("PlatnostOd") = CDate(CType(Me.Controls.Find("TextBoxPlatiOd" & i.ToString, True).SingleOrDefault, TextBox).Text)
                RadkyPovolenek.Item("PlatnostDo") = CDate(CType(Me.Controls.Find("TextBoxPlatiDo" & i.ToString, True).SingleOrDefault, TextBox).Text)
                RadkyPovolenek.Item("Vraceno") = False
                RadkyPovolenek.Item("ListekVydal") = PrenosListekVydal
                RadkyPovolenek.Item("ListekPlatnost") = PrenosListekPlatnost
                RadkyPovolenek.Item("ListekCislo") = PrenosListekCislo
                RadkyPovolenek.Item("PovolenkuVydal") = ComboBox1.Text
                ' ZMO is the tail of LicenceUzivatel. It starts at character 8 when the text
                ' begins with "--", otherwise at character 15.
                If Mid(LicenceUzivatel, 1, 2) = "--" Then
                    RadkyPovolenek.Item("ZMO") = Mid(LicenceUzivatel, 8)
                Else
                    RadkyPovolenek.Item("ZMO") = Mid(LicenceUzivatel, 15)
                End If
                ' TextBoxDatum already passed its conversion, so CDate gives the same date checked
                ' earlier.
                RadkyPovolenek.Item("DatumVydani") = CDate(TextBoxDatum.Text)
                RadkyPovolenek.Item("Host") = False
                DataSetPovolenky.Tables("Povolenky").Rows.Add(RadkyPovolenek)
                Try
                    AdapterSqlPovolenky.Update(DataSetPovolenky, "Povolenky")
                Catch ex As Exception

                    MsgBox("Nepodařilo se uložit záznam výdeje povolenky z " & i & ". řádku!" & vbCr & ex.ToString)

                End Try
            End If
        Next

        ' Zero hours write nothing. The text was proven numeric by the checks above, so CSng
        ' cannot fail here.
        If CSng(Me.TextBoxBrigady1.Text) > 0 Then ' Uložení placení brigád za Letopocet - 1
            Dim AdapterSqlBrigady1 As New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet - 1, SpojeniDB)
            Dim DataSetBrigady1 As New DataSet
            Dim RadkyBrigady1 As DataRow
            AdapterSqlBrigady1.Fill(DataSetBrigady1, "Brigady")
            Dim PrikazovyBrigady1 As New OleDbCommandBuilder(AdapterSqlBrigady1)
            RadkyBrigady1 = DataSetBrigady1.Tables("Brigady").NewRow
            RadkyBrigady1.Item("IDClena") = LabelLegitimace.Text
            ' The hours paid for last year count to last year, the year this block reads.
            RadkyBrigady1.Item("Rok") = Letopocet - 1
            RadkyBrigady1.Item("Hodiny") = CSng(TextBoxBrigady1.Text)
            RadkyBrigady1.Item("Datum") = CDate(TextBoxDatum.Text)
            ' A paid entry marks its form as "platba" and fills the place, work and checker
            ' columns with "---".
            RadkyBrigady1.Item("FormaPlneni") = "platba"
            RadkyBrigady1.Item("Misto") = "---"
            RadkyBrigady1.Item("Prace") = "---"
            RadkyBrigady1.Item("Kontroloval") = "---"
            DataSetBrigady1.Tables("Brigady").Rows.Add(RadkyBrigady1)
            Try
                AdapterSqlBrigady1.Update(DataSetBrigady1, "Brigady")
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit záznam placených brigád za rok " & (Letopocet - 1) & "!" & vbCr & ex.ToString)
            End Try
        End If

        ' Current-year hours go into a separate Brigady row with Rok = Letopocet.
        If CSng(TextBoxBrigady2.Text) > 0 Then ' Uložení placení brigád za Letopocet
            Dim AdapterSqlBrigady2 As New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet, SpojeniDB)
            Dim DataSetBrigady2 As New DataSet
            Dim RadkyBrigady2 As DataRow
            AdapterSqlBrigady2.Fill(DataSetBrigady2, "Brigady")
            Dim PrikazovyBrigady2 As New OleDbCommandBuilder(AdapterSqlBrigady2)
            RadkyBrigady2 = DataSetBrigady2.Tables("Brigady").NewRow
            RadkyBrigady2.Item("IDClena") = LabelLegitimace.Text
            RadkyBrigady2.Item("Rok") = Letopocet
            RadkyBrigady2.Item("Hodiny") = CSng(TextBoxBrigady2.Text)
            RadkyBrigady2.Item("Datum") = CDate(TextBoxDatum.Text)
            RadkyBrigady2.Item("FormaPlneni") = "platba"
            RadkyBrigady2.Item("Misto") = "---"
            RadkyBrigady2.Item("Prace") = "---"
            RadkyBrigady2.Item("Kontroloval") = "---"
            DataSetBrigady2.Tables("Brigady").Rows.Add(RadkyBrigady2)
            Try
                AdapterSqlBrigady2.Update(DataSetBrigady2, "Brigady")
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit záznam placených brigád za rok " & Letopocet & "!" & vbCr & ex.ToString)
            End Try
        End If

        For i = 1 To 6 ' Uložení plateb
            ' This uses the same "---" test as the checks, with Trim added. Each used row becomes
            ' one Platby row dated with the shared issue date.
            If Trim(CType(Me.Controls.Find("ComboBoxText" & i.ToString, True).SingleOrDefault, ComboBox).Text) <> "---" Then
                Dim AdapterSqlPlatby As New OleDbDataAdapter("SELECT * FROM Platby WHERE Rok = " & Letopocet, SpojeniDB)
                Dim DataSetPlatby As New DataSet
                Dim RadkyPlateb As DataRow
                AdapterSqlPlatby.Fill(DataSetPlatby, "Platby")
                Dim PrikazovyPlatby As New OleDbCommandBuilder(AdapterSqlPlatby)
                RadkyPlateb = DataSetPlatby.Tables("Platby").NewRow
                RadkyPlateb.Item("IDClena") = LabelLegitimace.Text
                RadkyPlateb.Item("Rok") = Letopocet
                RadkyPlateb.Item("TextPopis") = CType(Me.Controls.Find("ComboBoxText" & i.ToString, True).SingleOrDefault, ComboBox).Text
                RadkyPlateb.Item("CastkaPrijem") = CSng(CType(Me.Controls.Find("TextBoxPrijem" & i.ToString, True).SingleOrDefault, TextBox).Text)
                RadkyPlateb.Item("CastkaVydej") = CSng(CType(Me.Controls.Find("TextBoxVydej" & i.ToString, True).SingleOrDefault, TextBox).Text)
                RadkyPlateb.Item("Datum") = CDate(TextBoxDatum.Text)
                ' The payer text is "legitimace, name", cut to its first 49 characters. With a
                ' 3-character number and a 60-character name, it keeps "123, " plus the first 44
                ' characters of the name.
                RadkyPlateb.Item("PlatilPrevzal") = Mid(LabelLegitimace.Text & ", " & LabelClen.Text, 1, 49)
                ' CheckBox1 to CheckBox6 mark whether the payment on the same row was made in
                ' cash.
                If CType(Me.Controls.Find("CheckBox" & i.ToString, True).SingleOrDefault, CheckBox).Checked = True Then ' hotovost
                    RadkyPlateb.Item("Hotovost") = True
                Else
                    RadkyPlateb.Item("Hotovost") = False
                End If

                RadkyPlateb.Item("Doklad") = TextBoxDoklad.Text
                ' The cashier stored with each payment is the same person chosen as permit issuer
                ' in ComboBox1.
                RadkyPlateb.Item("Pokladni") = ComboBox1.Text

                DataSetPlatby.Tables("Platby").Rows.Add(RadkyPlateb)
                Try
                    AdapterSqlPlatby.Update(DataSetPlatby, "Platby")
                Catch ex As Exception
                    MsgBox("Nepodařilo se uložit záznam platby z " & i & ". řádku!" & vbCr & ex.ToString)
                End Try
            End If
        Next

        If CheckBoxPrispevky.Checked = True Then ' Uložení členských příspěvků v tabulce Cleni
            ' The column list covers only 2019 to 2025; other years were refused before saving.
            Dim AdapterSqlCleni As New OleDbDataAdapter("SELECT ID, Znamka2019, Znamka2020, Znamka2021, Znamka2022, Znamka2023, Znamka2024, Znamka2025, CasZnamka2019, CasZnamka2020, CasZnamka2021, CasZnamka2022, CasZnamka2023, CasZnamka2024, CasZnamka2025 FROM Cleni WHERE Legitimace = " & HledanyClenID, SpojeniDB)
            Dim DataSetZnamky As New DataSet
            AdapterSqlCleni.Fill(DataSetZnamky, "Cleni")
            Dim PrikazovyCleni As New OleDbCommandBuilder(AdapterSqlCleni)
            ' The column names are built from the year: with Letopocet 2023 they are Znamka2023
            ' and CasZnamka2023. The time stamp is the moment of saving, not the issue date.
            DataSetZnamky.Tables("Cleni").Rows(0).Item("Znamka" & Letopocet.ToString) = True
            DataSetZnamky.Tables("Cleni").Rows(0).Item("CasZnamka" & Letopocet.ToString) = Date.Now
            Try
                AdapterSqlCleni.Update(DataSetZnamky, "Cleni")
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit záznam členských příspěvků!" & vbCr & ex.ToString)
            End Try
        End If
        ' Shown after every save step has run, including steps that reported a failure.
        MsgBox("Hotovo!")

        ' The receipt is offered only when payment rows were saved. CisloSestavy is set to 603
        ' before the shared report form opens modally.
        If PocetOsob > 0 Then    ' Vytištění dokladu o zaplacení
            If MsgBox("Vytisknout platební doklad č. " & HledanaPlatba & "?", vbYesNo) = vbYes Then
                CisloSestavy = 603
                TiskoveSestavy.ShowDialog()
                TiskoveSestavy.Close()
            End If
        End If

        If Povoleni > 0 And CheckBoxPotiskPovolenek.Checked = True Then
            ' PotiskPovolenek prints the coupons it is given (two at most): the first two filled rows.
            Dim MistoPotisku As Integer = 0
            ' With rows 1 and 3 filled, slots 1 and 2 get those coupons. Slots without a coupon
            ' keep the state PotiskPovolenek had before.
            For i = 1 To 4
                Dim KuponPotisku As String = Trim(CType(Me.Controls.Find("TextBoxKupon" & i.ToString, True).SingleOrDefault, TextBox).Text)
                If KuponPotisku <> "" And MistoPotisku < 2 Then
                    MistoPotisku += 1
                    ' Find(...)(0) takes the first control with that name on PotiskPovolenek. The
                    ' button for a slot is made visible only when a coupon is placed in it.
                    PotiskPovolenek.Controls.Find("Button" & MistoPotisku, True)(0).Visible = True
                    PotiskPovolenek.Controls.Find("LabelKupon" & MistoPotisku, True)(0).Text = KuponPotisku
                End If
            Next
            PotiskPovolenek.ShowDialog()
        End If

        Me.Close()
        Me.Close()
        ' After the form closes, control returns to ZpracovaniDat and KartyClenu. DoEvents lets
        ' pending window messages run between showing the two forms.
        ZpracovaniDat.Show()
        System.Windows.Forms.Application.DoEvents()
        KartyClenu.Show()
        ' Moves the member binding back to the card stored in PoziceKarty, so the user lands on
        ' the member just handled.
        KartyClenu.CleniBindingSource.Position = PoziceKarty

    End Sub

End Class
