' Collects permit filter choices on a form, turns them into a Jet SQL query over the Povolenky
' table, and opens a report form for that query. Load fills the year, issuer and member-group
' lists from the database and locks the controls that the report number in CisloSestavy does not
' allow. RadioButton1, RadioButton2 and RadioButton3 pick one of three filter modes, and their
' handlers enable only that mode's group boxes. Button1_Click rebuilds SQLPovolenky and RokTisku
' from the controls, adds the returned, issuer, date and sort clauses, then shows the form chosen
' by CisloSestavy and closes itself.
Imports System.Data.OleDb

Public Class FiltrPovolenek

    ''' <summary>
    ''' Fires both when RadioButton1 becomes checked and when it is unchecked. The Checked test
    ''' makes it act only on the first case and leaves the uncheck case to the handler of the newly
    ''' chosen mode.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            GroupBoxZaklad1.Enabled = True
            GroupBoxZaklad2.Enabled = True
            GroupBoxZaklad3.Enabled = True
            GroupBoxZaklad4.Enabled = True
            GroupBoxRozsirene.Enabled = False
            GroupBoxDrzitel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Closes without touching SQLPovolenky or RokTisku, so whatever values they held before stay
    ''' as they were.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the year, issuer, group, age-group and permit-kind boxes that Button1_Click later
    ''' reads. It also locks the options that the current CisloSestavy does not allow.
    ''' </summary>
    Private Sub FiltrPovolenek_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Filtr vydaných povolenek za rok " & Letopocet

        ' With DropDownList style, setting Text only selects a matching item. If Letopocet is not
        ' among the listed years, it is added to the list.
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)
        ' For report 0 the year box is locked, so the query is always built for the year selected
        ' just above.
        If CisloSestavy = 0 Then
            ComboBoxDataZaRok.Enabled = False
        End If

        ' Report 402 lists permits not yet returned. The option that adds Vraceno = False is
        ' therefore forced on and its group box locked, so Button1_Click always appends that
        ' condition.
        If CisloSestavy = 402 Then
            RadioButtonVracene3.Checked = True
            GroupBoxVracene.Enabled = False
        End If

        ' Příprava comboboxů pro získání dat z CiselnikPovolenkuVydal
        Dim Spoj As New OleDbConnection
        ' The Jet 4.0 OLE DB provider opens the database file whose path is in AdresaDatabaze.
        ' Both adapters below share this one connection object.
        Const pripojeni1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Pripojeni2 As String = "Data Source = " & AdresaDatabaze
        Spoj.ConnectionString = pripojeni1 & Pripojeni2
        Dim i As Long

        ' Nejdříve se naplní combobox1 vydávající povolenky
        Dim SQLserver As String
        SQLserver = "SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal"
        Dim PovolenkuVydal As OleDbDataAdapter
        PovolenkuVydal = New OleDbDataAdapter(SQLserver, Spoj)
        Dim PovolenkyVydalSet As DataTable
        PovolenkyVydalSet = New DataTable
        ' Fill opens the connection itself when it is closed and closes it again afterwards, so no
        ' explicit Open or Close is needed here or for the second adapter.
        PovolenkuVydal.Fill(PovolenkyVydalSet)
        'Vyprázdníme Combobox
        ComboBox1.Items.Clear()

        ' do ComboBox1 zapíšeme jednotlivé organizace vydávající povolenky
        For i = 0 To PovolenkyVydalSet.Rows.Count - 1 Step 1
            ' Each issuer name becomes a list item in table order. When CheckBoxVydane is checked,
            ' Button1_Click compares PovolenkuVydal with the selected text.
            ComboBox1.Items.Add(PovolenkyVydalSet.Rows(i)("PovolenkuVydal"))
        Next

        ' Naplnění comboboxu pro věk.skupiny
        ComboBoxVekovaSkupina.Text = "Dospělí"

        ' Naplnění comboboxu pro skupinu
        SQLserver = "SELECT SkupinaClenu FROM CiselnikSkupinyClenu"
        Dim SkupinyClenu As OleDbDataAdapter
        SkupinyClenu = New OleDbDataAdapter(SQLserver, Spoj)
        Dim SkupinyClenuSet As DataTable
        SkupinyClenuSet = New DataTable
        SkupinyClenu.Fill(SkupinyClenuSet)
        'Vyprázdnění Combobox
        ComboBoxSkupina.Items.Clear()

        ' do ComboBoxSkupina zapíšeme jednotlivé skupiny členů
        For i = 0 To SkupinyClenuSet.Rows.Count - 1 Step 1
            ComboBoxSkupina.Items.Add(SkupinyClenuSet.Rows(i)("SkupinaClenu"))
        Next
        ' Základní nastavení comboboxu na první skupinu
        If SkupinyClenuSet.Rows.Count > 0 Then
            ' With an empty code table no group is preselected and ComboBoxSkupina stays blank.
            ComboBoxSkupina.Text = SkupinyClenuSet.Rows(0)("SkupinaClenu")
        End If

        ' Naplnění comboboxu Povolenky
        ComboBoxPovolenky.Text = "všechny"

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Inverts every check box placed directly in GroupBoxRozsirene whose name contains
        ' CheckBoxA, such as CheckBoxA0 to CheckBoxA9, which filter coupon character 1. With A1
        ' and A3 checked, one click clears those two and checks the rest. Controls is not searched
        ' recursively, so a box moved into a nested container would no longer be toggled, and
        ' renaming a box changes whether it is toggled.
        For Each d As CheckBox In GroupBoxRozsirene.Controls.OfType(Of CheckBox)().Where(Function(XX) XX.Name.Contains("CheckBoxA"))
            d.Checked = Not d.Checked
        Next

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Same toggle for the B boxes, which filter coupon character 2.
        For Each d As CheckBox In GroupBoxRozsirene.Controls.OfType(Of CheckBox)().Where(Function(XX) XX.Name.Contains("CheckBoxB"))
            d.Checked = Not d.Checked
        Next
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Same toggle for the C boxes, which filter coupon character 3.
        For Each d As CheckBox In GroupBoxRozsirene.Controls.OfType(Of CheckBox)().Where(Function(XX) XX.Name.Contains("CheckBoxC"))
            d.Checked = Not d.Checked
        Next
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Same toggle for the D boxes, which filter coupon character 4.
        For Each d As CheckBox In GroupBoxRozsirene.Controls.OfType(Of CheckBox)().Where(Function(XX) XX.Name.Contains("CheckBoxD"))
            d.Checked = Not d.Checked
        Next
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Same toggle for the E boxes, which filter coupon character 5.
        For Each d As CheckBox In GroupBoxRozsirene.Controls.OfType(Of CheckBox)().Where(Function(XX) XX.Name.Contains("CheckBoxE"))
            d.Checked = Not d.Checked
        Next
    End Sub

    ''' <summary>
    ''' Builds the whole query into the shared SQLPovolenky in this order: SELECT with the mode
    ''' filter, then returned, issuer, date range and ORDER BY. Every WHERE condition must therefore
    ''' be appended before the sorting block. CInt raises an exception if the year box text is not
    ''' numeric, and the year is put into the SQL unquoted as a number.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Předání hodnot do Module1

        RokTisku = CInt(ComboBoxDataZaRok.Text)

        ' SQL výchozí příkaz nad tabulkou Povolenky
        If RadioButton1.Checked = True Or RadioButton2.Checked = True Then
            ' Modes 1 and 2 start from this plain query over Povolenky, while mode 3 replaces it
            ' with a join. SWITCH returns the value paired with the first true test, so
            ' SumarVracen shows Ano for returned permits and NE for kept ones.
            SQLPovolenky = "SELECT *, SWITCH(Vraceno = True, 'Ano', Vraceno = False, 'NE') AS SumarVracen FROM Povolenky WHERE Rok = " & RokTisku
        End If

        ' Vytvoření SQL příkazu základního filtru povolenek (ČRS, MRS, hostovské)
        If RadioButton1.Checked = True Then
            If RadioButtonA2.Checked = True Then
                SQLPovolenky = SQLPovolenky & " AND Host = False"
            End If
            If RadioButtonA3.Checked = True Then
                SQLPovolenky = SQLPovolenky & " AND Host = True"
            End If
            If RadioButtonB2.Checked = True Then
                ' InStr(3,Kupon,'1') searches from character 3 onward and equals 3 only when
                ' character 3 itself is '1'. For Kupon 12345, InStr(3,Kupon,'3') gives 3 and
                ' InStr(3,Kupon,'4') gives 4, so only the third character is tested. Here that
                ' character must be 1, 2 or 6.
                SQLPovolenky = SQLPovolenky & " AND (InStr(3,Kupon,'1')=3 OR InStr(3,Kupon,'2')=3 OR InStr(3,Kupon,'6')=3)"
            End If
            If RadioButtonB3.Checked = True Then
                ' Here the third character must be 3, 4 or 7, so B2 and B3 select disjoint sets of
                ' coupons.
                SQLPovolenky = SQLPovolenky & " AND (InStr(3,Kupon,'3')=3 OR InStr(3,Kupon,'4')=3 OR InStr(3,Kupon,'7')=3)"
            End If
            If RadioButtonC2.Checked = True Then
                ' The C options test the fourth character for 1, 2 or 3 with the same InStr
                ' technique.
                SQLPovolenky = SQLPovolenky & " AND (InStr(4,Kupon,'1')=4)"
            End If
            If RadioButtonC3.Checked = True Then
                SQLPovolenky = SQLPovolenky & " AND (InStr(4,Kupon,'2')=4)"
            End If
            If RadioButtonC4.Checked = True Then
                SQLPovolenky = SQLPovolenky & " AND (InStr(4,Kupon,'3')=4)"
            End If
            If RadioButtonD2.Checked = True Then
                ' D2 requires a fifth character of 1, while D3 accepts 2 to 8. A fifth character
                ' of 0 or 9 matches neither option.
                SQLPovolenky = SQLPovolenky & " AND (InStr(5,Kupon,'1')=5)"
            End If
            If RadioButtonD3.Checked = True Then
                SQLPovolenky = SQLPovolenky & " AND ((InStr(5,Kupon,'2')=5) OR (InStr(5,Kupon,'3')=5) OR (InStr(5,Kupon,'4')=5) OR (InStr(5,Kupon,'5')=5) OR (InStr(5,Kupon,'6')=5) OR (InStr(5,Kupon,'7')=5) OR (InStr(5,Kupon,'8')=5))"
            End If
        End If

        ' Vytvoření SQL příkazu detailního filtru povolenek (podle kódu povolenek)
        If RadioButton2.Checked = True Then

            ' Postupně se provádí filtr pro jednotlivé kategorie v GroupBoxRozsirene a to:
            ' A: Příslušnost k územnímu sdružení
            ' B: Územní platnost
            ' C: Typ povolenky
            ' D: Věková kategorie
            ' E: Časová platnost povolenky

            If CheckBoxA0.Checked = True Or CheckBoxA1.Checked = True Or CheckBoxA2.Checked = True _
              Or CheckBoxA3.Checked = True Or CheckBoxA4.Checked = True Or CheckBoxA5.Checked = True _
              Or CheckBoxA6.Checked = True Or CheckBoxA7.Checked = True Or CheckBoxA8.Checked = True _
              Or CheckBoxA9.Checked = True Then
                ' Příslušnost k ÚS
                SQLPovolenky = SQLPovolenky & " AND ("

                ' Each checked box adds one equality on coupon character 1 followed by ' OR '. A1
                ' and A4 give AND (Mid(Povolenky.Kupon,1,1) = '1' OR Mid(Povolenky.Kupon,1,1) =
                ' '4' OR before the trim below. Within a letter the choices are joined by OR, and
                ' different letters are joined by AND.
                If CheckBoxA0.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '0' OR "
                End If

                If CheckBoxA1.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '1' OR "
                End If

                If CheckBoxA2.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '2' OR "
                End If

                If CheckBoxA3.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '3' OR "
                End If

                If CheckBoxA4.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '4' OR "
                End If

                If CheckBoxA5.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '5' OR "
                End If

                If CheckBoxA6.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '6' OR "
                End If

                If CheckBoxA7.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '7' OR "
                End If

                If CheckBoxA8.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '8' OR "
                End If

                If CheckBoxA9.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,1,1) = '9' OR "
                End If

                ' Odstranění posledního " OR " SQL příkazu a jeho nahrazení za ")"
                If Mid(SQLPovolenky, Len(SQLPovolenky) - 2, 2) = "OR" Then
                    ' The text always ends in ' OR ' here, because this block is entered only when
                    ' at least one box is checked. With length L the last four characters are
                    ' space, O, R, space: Mid from L-2 for 2 characters reads OR, and Mid(…,1,L-4)
                    ' drops those four. The ')' then closes the group.
                    SQLPovolenky = Mid(SQLPovolenky, 1, Len(SQLPovolenky) - 4)
                End If

                SQLPovolenky = SQLPovolenky & ")"

            End If

            ' Same pattern as the A group, testing coupon character 2.
            If CheckBoxB0.Checked Or CheckBoxB1.Checked Or CheckBoxB2.Checked Or CheckBoxB3.Checked _
               Or CheckBoxB4.Checked Or CheckBoxB5.Checked Or CheckBoxB6.Checked Or CheckBoxB7.Checked _
               Or CheckBoxB8.Checked Or CheckBoxB9.Checked = True Then
                ' Územní platnost
                SQLPovolenky = SQLPovolenky & " AND ("

                If CheckBoxB0.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '0' OR "
                End If

                If CheckBoxB1.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '1' OR "
                End If

                If CheckBoxB2.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '2' OR "
                End If

                If CheckBoxB3.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '3' OR "
                End If

                If CheckBoxB4.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '4' OR "
                End If

                If CheckBoxB5.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '5' OR "
                End If

                If CheckBoxB6.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '6' OR "
                End If

                If CheckBoxB7.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '7' OR "
                End If
                If CheckBoxB8.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '8' OR "
                End If
                If CheckBoxB9.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,2,1) = '9' OR "
                End If

                ' Odstranění posledního " OR " SQL příkazu a jeho nahrazení za ")"
                If Mid(SQLPovolenky, Len(SQLPovolenky) - 2, 2) = "OR" Then
                    SQLPovolenky = Mid(SQLPovolenky, 1, Len(SQLPovolenky) - 4)
                End If

                SQLPovolenky = SQLPovolenky & ")"

            End If

            ' Same pattern, testing coupon character 3.
            If CheckBoxC0.Checked Or CheckBoxC1.Checked Or CheckBoxC2.Checked Or CheckBoxC3.Checked _
                Or CheckBoxC4.Checked Or CheckBoxC5.Checked Or CheckBoxC6.Checked Or CheckBoxC7.Checked _
               Or CheckBoxC8.Checked Or CheckBoxC9.Checked = True Then
                ' Typ povolenky
                SQLPovolenky = SQLPovolenky & " AND ("

                If CheckBoxC0.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '0' OR "
                End If

                If CheckBoxC1.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '1' OR "
                End If
                If CheckBoxC2.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '2' OR "
                End If
                If CheckBoxC3.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '3' OR "
                End If
                If CheckBoxC4.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '4' OR "
                End If
                If CheckBoxC5.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '5' OR "
                End If
                If CheckBoxC6.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '6' OR "
                End If
                If CheckBoxC7.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '7' OR "
                End If
                If CheckBoxC8.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '8' OR "
                End If
                If CheckBoxC9.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,3,1) = '9' OR "
                End If

                ' Odstranění posledního " OR " SQL příkazu a jeho nahrazení za ")"
                If Mid(SQLPovolenky, Len(SQLPovolenky) - 2, 2) = "OR" Then
                    SQLPovolenky = Mid(SQLPovolenky, 1, Len(SQLPovolenky) - 4)
                End If

                SQLPovolenky = SQLPovolenky & ")"

            End If

            ' Same pattern, testing coupon character 4.
            If CheckBoxD0.Checked Or CheckBoxD1.Checked Or CheckBoxD2.Checked Or CheckBoxD3.Checked _
               Or CheckBoxD4.Checked Or CheckBoxD5.Checked Or CheckBoxD6.Checked Or CheckBoxD7.Checked _
               Or CheckBoxD8.Checked Or CheckBoxD9.Checked = True Then
                ' Věk.kategorie
                SQLPovolenky = SQLPovolenky & " AND ("

                If CheckBoxD0.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '0' OR "
                End If
                If CheckBoxD1.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '1' OR "
                End If
                If CheckBoxD2.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '2' OR "
                End If
                If CheckBoxD3.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '3' OR "
                End If
                If CheckBoxD4.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '4' OR "
                End If
                If CheckBoxD5.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '5' OR "
                End If
                If CheckBoxD6.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '6' OR "
                End If
                If CheckBoxD7.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '7' OR "
                End If
                If CheckBoxD8.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '8' OR "
                End If
                If CheckBoxD9.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,4,1) = '9' OR "
                End If

                ' Odstranění posledního " OR " SQL příkazu a jeho nahrazení za ")"
                If Mid(SQLPovolenky, Len(SQLPovolenky) - 2, 2) = "OR" Then
                    SQLPovolenky = Mid(SQLPovolenky, 1, Len(SQLPovolenky) - 4)
                End If

                SQLPovolenky = SQLPovolenky & ")"

            End If

            ' Same pattern, testing coupon character 5.
            If CheckBoxE0.Checked Or CheckBoxE1.Checked Or CheckBoxE2.Checked Or CheckBoxE3.Checked _
               Or CheckBoxE4.Checked Or CheckBoxE5.Checked Or CheckBoxE6.Checked Or CheckBoxE7.Checked _
               Or CheckBoxE8.Checked Or CheckBoxE9.Checked = True Then
                ' Časová platnost povolenky
                SQLPovolenky = SQLPovolenky & " AND ("

                If CheckBoxE0.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '0' OR "
                End If

                If CheckBoxE1.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '1' OR "
                End If

                If CheckBoxE2.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '2' OR "
                End If

                If CheckBoxE3.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '3' OR "
                End If

                If CheckBoxE4.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '4' OR "
                End If

                If CheckBoxE5.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '5' OR "
                End If

                If CheckBoxE6.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '6' OR "
                End If

                If CheckBoxE7.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '7' OR "
                End If
                If CheckBoxE8.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '8' OR "
                End If
                If CheckBoxE9.Checked Then
                    SQLPovolenky = SQLPovolenky & "Mid(Povolenky.Kupon,5,1) = '9' OR "
                End If

                ' Odstranění posledního " OR " SQL příkazu a jeho nahrazení za ")"
                If Mid(SQLPovolenky, Len(SQLPovolenky) - 2, 2) = "OR" Then
                    SQLPovolenky = Mid(SQLPovolenky, 1, Len(SQLPovolenky) - 4)
                End If

                SQLPovolenky = SQLPovolenky & ")"

            End If
        End If

        ' Vytvoření SQL příkazu filtrování podle Držitelů povolenky
        If RadioButton3.Checked = True Then
            ' V tomto případě se jedná o detailní SQL příkaz s propojením tabulky Cleni
            SQLPovolenky = "SELECT Povolenky.*, SWITCH(Vraceno = True, 'Ano', Vraceno = False, 'NE') AS SumarVracen FROM Povolenky LEFT JOIN Cleni ON Povolenky.IDClena = Cleni.Legitimace WHERE Povolenky.Rok = " & RokTisku
            ' This branch uses RokTisku both for the Rok test and for the
            ' year-suffixed column names, so RokTisku 2017 gives Cleni.Skupina2017. The Cleni
            ' columns are tested in WHERE, so permits with no matching Cleni row drop out. One of
            ' the two holder options is always checked, so this applies on every run of this
            ' branch.
            If RadioButtonDrzitel1.Checked = True Then
                ' Doubling each apostrophe keeps the selected text a single Jet string literal, so
                ' a group named ab'c is written as 'ab''c'.
                SQLPovolenky = SQLPovolenky & " AND Cleni.Skupina" & RokTisku & " = '" & Replace(ComboBoxSkupina.Text, "'", "''") & "'"
            End If
            If RadioButtonDrzitel2.Checked = True Then
                SQLPovolenky = SQLPovolenky & " AND Cleni.VekovaSkupina" & RokTisku & " = '" & Replace(ComboBoxVekovaSkupina.Text, "'", "''") & "'"
            End If

            ' Only the texts ČRS and MRS add a condition. Any other text, such as the default
            ' všechny set in Load, keeps permits of both kinds.
            Select Case ComboBoxPovolenky.Text
                Case "ČRS"
                    ' InStr(1,Kupon,'6') equals 1 exactly when the coupon starts with 6. ČRS
                    ' therefore keeps coupons not starting with 6, and MRS keeps those that do.
                    SQLPovolenky = SQLPovolenky & " AND InStr(1,Povolenky.Kupon, '6') <> 1"
                Case "MRS"
                    SQLPovolenky = SQLPovolenky & " AND InStr(1,Povolenky.Kupon, '6') = 1"
            End Select

        End If


        ' Pak se filtr přizpůsobí volbě uživatele v GroupBoxVráceno
        If RadioButtonVracene2.Checked = True Then
            ' The returned filter applies in every mode. If neither of these two options is
            ' checked, nothing is added.
            SQLPovolenky = SQLPovolenky & " AND Vraceno = True"
        End If
        If RadioButtonVracene3.Checked = True Then
            SQLPovolenky = SQLPovolenky & " AND Vraceno = False"
        End If

        ' Pak se filtr přizpůsobí volbě uživatele v GroupBoxVydaneOrganizace
        If CheckBoxVydane.Checked = True Then
            ' Compares with the issuer text shown in ComboBox1, with apostrophes escaped the same
            ' way as the group names.
            SQLPovolenky = SQLPovolenky & " AND PovolenkuVydal = '" & Replace(ComboBox1.Text, "'", "''") & "'"
        End If

        ' Pak se filtr přizpůsobí volbě uživatele v GroupBoxObdobi
        If CheckBoxObdobi.Checked = True Then
            ' Kontrola, zda-li jsou zadána správná data (Vydáno OD a DO)
            Dim datumOd As Date
            Dim datumDo As Date
            ' CDate parses with the current culture's date format, and any text it cannot read
            ' shows the message and leaves the form open. SQLPovolenky has already been rewritten
            ' by then, so no report opens until the next click builds it again from its SELECT.
            Try
                datumOd = CDate(TextBox1.Text)
                datumDo = CDate(TextBox2.Text)
            Catch ex As Exception
                MsgBox("Chybně uvedené datum výdeje povolenky od/do!")
                Exit Sub
            End Try
            ' Jet date literals between # signs are read month first, so the parts are written as
            ' M/D/YYYY whatever the local format: 5 March 2017 becomes #3/5/2017#. Both ends of
            ' the range are inclusive.
            SQLPovolenky = SQLPovolenky & " AND DatumVydani >= #" & datumOd.Month & "/" & datumOd.Day & "/" & datumOd.Year & "# AND DatumVydani <= #" & datumDo.Month & "/" & datumDo.Day & "/" & datumDo.Year & "#"
        End If

        ' Pak se filtr přizpůsobí volbě uživatele v GroupBoxRazeni
        If RadioButtonRadit1.Checked = True Then
            ' ORDER BY must be the final clause, so this block stays after every WHERE condition.
            SQLPovolenky = SQLPovolenky & " ORDER BY Povolenky.Kupon"
        End If
        If RadioButtonRadit2.Checked = True Then
            ' Kupon breaks ties among permits issued on the same date or, below, to the same
            ' member.
            SQLPovolenky = SQLPovolenky & " ORDER BY Povolenky.DatumVydani, Kupon"
        End If
        If RadioButtonRadit3.Checked = True Then
            SQLPovolenky = SQLPovolenky & " ORDER BY Povolenky.IDClena, Kupon"
        End If

        ' Začátek přepínače sestav
        Select Case CisloSestavy

                ' Nejprve tisk sestav z nabídky tisk nových povolenek
            Case 0
                ' Seznam vydaných povolenek
                PovolenkyVydane.Show()

                ' Tisk sestav z nabídky Návrat povolenek po kontrole
            Case 401
                ' Zobrazit Form pro zadání textu na sestavu
                ZadejPopisSestavy.ShowDialog()

                ' Vypsat sestavu povolenek dle zvoleného filtru
                TiskoveSestavy.Show()

            ' SQLPovolenky and RokTisku are already set before any report form is shown. For 402,
            ' PopisSestavy is cleared instead of asked for. For 401, the modal ZadejPopisSestavy
            ' collects the description first, so it is in place before TiskoveSestavy opens.
            Case 402
                ' Vypsat seznam nevrácených povolenek
                PopisSestavy = ""
                TiskoveSestavy.Show()

        End Select
        ' Reached for every CisloSestavy, including values no Case matches; for those the form
        ' closes without showing a report.
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler does not test Checked, so it also runs when RadioButton2 is being unchecked,
    ''' and the final layout rests on the handler of the newly checked mode button. In this mode
    ''' only the detailed coupon group stays enabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        GroupBoxZaklad1.Enabled = False
        GroupBoxZaklad2.Enabled = False
        GroupBoxZaklad3.Enabled = False
        GroupBoxZaklad4.Enabled = False
        GroupBoxRozsirene.Enabled = True
        GroupBoxDrzitel.Enabled = False
    End Sub

    ''' <summary>
    ''' Like RadioButton2's handler, this runs on uncheck as well, because Checked is not tested.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        ' Při volbě RadioButton3 se zpřístupní pouze výběr dle držitelů povolenek
        GroupBoxZaklad1.Enabled = False
        GroupBoxZaklad2.Enabled = False
        GroupBoxZaklad3.Enabled = False
        GroupBoxZaklad4.Enabled = False
        GroupBoxRozsirene.Enabled = False
        GroupBoxDrzitel.Enabled = True
    End Sub

End Class
