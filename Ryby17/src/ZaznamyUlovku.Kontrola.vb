' Checks the catch records in the dataset's "Ulovky" table and lets the user close the form. The
' check moves the form's binding source to the first row that fails and names the error in a
' message. While the revir number is being typed, the record navigator is only enabled for an
' accepted number. At six characters, the revir's name is also looked up in the CiselnikReviru
' table of the database at AdresaDatabaze and shown in LabelRevir.
Partial Public Class ZaznamyUlovku
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves through UpdateDatabase first, then scans rows in order. kontrola holds a single error
    ''' code: 1 for attendance, the fish enum value plus one for a fish, 27 for revir and 28 for
    ''' podrevir. Later checks in the same row overwrite earlier ones. For example, Dochazky 0 with
    ''' Revir 300000 ends as 27.
    ''' </summary>
    Private Sub TestDatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestDatToolStripMenuItem.Click
        'aktualizace úlovků v databázi
        UpdateDatabase()
        'test dat
        Dim tblUlovky As Long
        Dim radek As Long
        Dim kontrola As Long = 0
        Dim pocetKapitolDoTestu As Long
        'počet dat které máme testovat
        tblUlovky = UlovkyDataSet.Tables("Ulovky").Rows.Count
        'test dat pro docházky a ryby
        pocetKapitolDoTestu = tblUlovky - 1
        ' With no rows the bound is -1, so the body never runs, kontrola stays 0 and the "no
        ' error" message is shown.
        For radek = 0 To pocetKapitolDoTestu
            'kontrola části docházky
            If UlovkyDataSet.Tables("Ulovky").Rows(radek).Item("Dochazky") <= 0 Then
                kontrola = 1
            End If
            'kontrola části ryb
            Dim nazev As String
            ' Each enum name except "docházky" must match a pair of columns named with the
            ' suffixes "Ks" and "Kg".
            For Each nazev In [Enum].GetNames(GetType(NazvyRyb))
                'kontrolujeme pokud množství není vyplněné jako kilogramy nebo jako kusy - změna *1.1
                If nazev <> "docházky" Then
                    ' VB binds And tighter than Or, so a fish fails only when exactly one of Ks
                    ' and Kg is positive. Ks 3 with Kg 0 fails, while Ks 0 with Kg 0, or both
                    ' positive, passes.
                    If UlovkyDataSet.Tables("Ulovky").Rows(radek).Item(nazev & "Ks") <= 0 And UlovkyDataSet.Tables("Ulovky").Rows(radek).Item(nazev & "Kg") > 0 Or UlovkyDataSet.Tables("Ulovky").Rows(radek).Item(nazev & "Kg") <= 0 And UlovkyDataSet.Tables("Ulovky").Rows(radek).Item(nazev & "Ks") > 0 Then
                        ' Messages 2 to 26 below match these codes only while the enum members
                        ' keep their current order and values.
                        kontrola = CType([Enum].Parse(GetType(NazvyRyb), nazev), NazvyRyb) + 1
                    End If
                End If
            Next
            'kontrola čísla revíru - změna *1.1
            If (UlovkyDataSet.Tables("Ulovky").Rows(radek).Item("Revir") < 400000 Or UlovkyDataSet.Tables("Ulovky").Rows(radek).Item("Revir") > 499999) And UlovkyDataSet.Tables("Ulovky").Rows(radek).Item("Revir") <> 251008 Then
                ' Reached when Revir lies outside 400000 to 499999 inclusive and is not 251008.
                ' RevirTextBox_TextChanged repeats this rule, so the two must be changed together.
                kontrola = 27
            End If
            'kontrola čísla podrevíru
            If UlovkyDataSet.Tables("Ulovky").Rows(radek).Item("Podrevir") < 0 Then
                kontrola = 28
            End If
            'předání kontroly pro ukončení cyklu test chybovosti
            If kontrola > 0 Then
                ' This stops at the first faulty row, so radek still holds that row's index for
                ' the jump below.
                Exit For
            End If
        Next
        'vyhodnocení chyby
        If kontrola > 0 Then
            ' Setting Position shows the failing record in the form's bound controls, ready for
            ' correction.
            UlovkyBindingSource.Position = radek
            Dim vypis As String = ""
            'najde chyby
            Select Case kontrola
                Case 1
                    vypis = "počet docházek"
                Case 2
                    vypis = "KS nebo KG u kapra"
                Case 3
                    vypis = "KS nebo KG u lína"
                Case 4
                    vypis = "KS nebo KG u cejna "
                Case 5
                    vypis = "KS nebo KG u tloustě"
                Case 6
                    vypis = "KS nebo KG u okouna"
                Case 7
                    vypis = "KS nebo KG u parmy"
                Case 8
                    vypis = "KS nebo KG u ostroretky"
                Case 9
                    vypis = "KS nebo KG u podoustve"
                Case 10
                    vypis = "KS nebo KG u štiky"
                Case 11
                    vypis = "KS nebo KG u candáta"
                Case 12
                    vypis = "KS nebo KG u sumce"
                Case 13
                    vypis = "KS nebo KG u úhoře"
                Case 14
                    vypis = "KS nebo KG u pstruha obecného"
                Case 15
                    vypis = "KS nebo KG u pstruha duhového"
                Case 16
                    vypis = "KS nebo KG u lipana"
                Case 17
                    vypis = "KS nebo KG u sivena"
                Case 18
                    vypis = "KS nebo KG u bolena"
                Case 19
                    vypis = "KS nebo KG u marény"
                Case 20
                    vypis = "KS nebo KG u hlavatky"
                Case 21
                    vypis = "KS nebo KG u amura"
                Case 22
                    vypis = "KS nebo KG u tolstolobika"
                Case 23
                    vypis = "KS nebo KG u karase"
                Case 24
                    vypis = "KS nebo KG u mníka"
                Case 25
                    vypis = "KS nebo KG u jelce jesena"
                Case 26
                    vypis = "KS nebo KG u ostatní ryby"
                Case 27
                    vypis = "chybné číslo revíru"
                Case 28
                    vypis = "číslo podrevíru - musí být větší nebo rovno nula"
            End Select
            ' The message names only the one error found, even if later rows also fail.
            vypis = "Nalezena chyba - " + vypis + "!"
            MsgBox(vypis & " Prosím, opravte ji!")
        Else
            ' After each correction the user runs the test again, and this message appears once no
            ' row fails.
            MsgBox("Hotovo. Žádná (další) chyba nenalezena!")
        End If
    End Sub

    Private Sub ZavřítToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZavřítToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub RevirTextBox_TextChanged(sender As Object, e As EventArgs) Handles RevirTextBox.TextChanged
        'prevence
        'nastaveno aby navigace v úlovcích nebyla dostupná když pokud je hodnota revíru jiná než je definovaná
        Dim CisloRevir As Long
        Try
            ' Implicit conversion from text throws on empty or non-numeric input. That input
            ' becomes 0, which fails the check below.
            CisloRevir = (RevirTextBox.Text)
        Catch ex As Exception
            CisloRevir = 0
        End Try
        ' Same accepted set as in the data test. Disabling the navigator keeps the user on this
        ' record until the number is acceptable.
        If (CisloRevir < 400000 Or CisloRevir > 499999) And CisloRevir <> 251008 Then
            UlovkyBindingNavigator.Enabled = False
        Else
            UlovkyBindingNavigator.Enabled = True
        End If
        'prevence k labelu revíru
        Try
            ' The name is looked up only at exactly six characters. Otherwise LabelRevir keeps its
            ' previous text.
            If Len(RevirTextBox.Text) = 6 Then
                Dim conn As New OleDb.OleDbConnection
                ' Použijeme databázi nastavenou v možnostech programu
                Dim pnz As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
                Dim src As String = "Data Source = " & AdresaDatabaze
                conn.ConnectionString = pnz + src
                ' Non-numeric six-character text makes CLng throw, which ends in the "not found"
                ' label.
                Dim cmnd As New OleDb.OleDbDataAdapter("SELECT Nazev" & " FROM CiselnikReviru" & " WHERE Cislo = " & CStr(CLng(RevirTextBox.Text)), conn)
                Dim ds As New DataTable
                ' Fill opens and closes the connection itself when it is not already open.
                cmnd.Fill(ds)
                If ds.Rows.Count = 0 Then
                    LabelRevir.Text = "Revír nenalezen"
                Else
                    ' If several rows share the number, the first one's name is shown.
                    LabelRevir.Text = ds.Rows(0)("Nazev")
                End If
            End If
        Catch ex As Exception
            ' Any failure here, whether in conversion, connection or query, shows the same text as
            ' a missing revir.
            LabelRevir.Text = "Revír nenalezen"
        End Try

    End Sub

End Class
