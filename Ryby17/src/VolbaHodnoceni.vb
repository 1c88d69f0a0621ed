''' <summary>
''' Dialog for choosing the report on awards or on disciplinary measures, either for all time or for
''' one year. Load puts the year from Letopocet into the year box. Button1 builds the query text,
''' heading and report number in the shared variables SQLTiskHodnoceni, NadpisSestavy and
''' CisloSestavy, then closes this dialog and shows TiskoveSestavy. Because the variables are set
''' before TiskoveSestavy is shown, they are already filled when it opens. Button2 only closes the
''' dialog.
''' </summary>
Public Class VolbaHodnoceni

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub VolbaHodnoceni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.Text = Letopocet
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rok As Integer
        ' The year is parsed only when a year filter is chosen. Text such as "abc" stops here
        ' before any shared variable changes. Without a filter, rok stays 0 and is not used.
        If RadioButtonB2.Checked = True AndAlso Not Integer.TryParse(ComboBox1.Text, rok) Then
            MessageBox.Show("Zadejte rok jako číslo.")
            Exit Sub
        End If
        ' Vyznamenani
        If RadioButtonA1.Checked = True Then
            ' SWITCH picks one of four name forms from the titles that are non-empty. With only
            ' TitulPred "Ing." the result is "Ing. " + Jmeno + " " + Prijmeni. LEFT JOIN keeps
            ' awards with no matching member, and their Clen and DatumNarozeni come back null.
            SQLTiskHodnoceni = "SELECT Vyznamenani.IDClena AS Legitimace, Vyznamenani.Datum, Vyznamenani.Duvod, Vyznamenani.Vyznamenani, " &
                               "TRIM(SWITCH((Cleni.TitulZa IS NULL OR Cleni.TitulZa = '') AND (Cleni.TitulPred IS NULL OR Cleni.TitulPred = ''), Cleni.Jmeno + ' ' + Cleni.Prijmeni, " &
                               "(Cleni.TitulZa IS NOT NULL AND Cleni.TitulZa <> '') AND (Cleni.TitulPred IS NULL OR Cleni.TitulPred = ''), " &
                               "Cleni.Jmeno + ' ' + Cleni.Prijmeni + ', ' + Cleni.TitulZa, (Cleni.TitulZa IS NULL OR Cleni.TitulZa = '') AND (Cleni.TitulPred IS NOT NULL AND Cleni.TitulPred <> ''), " &
                               "Cleni.TitulPred + ' ' + Cleni.Jmeno + ' ' + Cleni.Prijmeni, (Cleni.TitulZa IS NOT NULL AND Cleni.TitulZa <> '') AND (Cleni.TitulPred IS NOT NULL AND" &
                               " Cleni.TitulPred <> ''), Cleni.TitulPred + ' ' + Cleni.Jmeno + ' ' + Cleni.Prijmeni + ', ' + Cleni.TitulZa)) AS Clen, Cleni.DatumNarozeni " &
                               "FROM Vyznamenani LEFT JOIN Cleni ON Vyznamenani.IDClena = Cleni.Legitimace"
            NadpisSestavy = "Přehled udělených vyznamenání"
            If RadioButtonB2.Checked = True Then
                ' The WHERE clause is added before ORDER BY, as SQL requires. Because rok is an
                ' Integer, only digits reach the query, so 2019 gives " WHERE
                ' YEAR(Vyznamenani.Datum) = 2019".
                SQLTiskHodnoceni = SQLTiskHodnoceni & " WHERE YEAR(Vyznamenani.Datum) = " & rok.ToString()
                NadpisSestavy = NadpisSestavy & " v roce " & ComboBox1.Text
            End If
            SQLTiskHodnoceni = SQLTiskHodnoceni & " ORDER BY Vyznamenani.Datum"
            ' The report number tells the two listings apart: 1001 for awards and 1010 for
            ' disciplinary measures.
            CisloSestavy = 1001
            Me.Close()
            TiskoveSestavy.Show()

        End If
        ' Karna
        If RadioButtonA2.Checked = True Then
            ' Members' names are built the same way as for awards. This query also adds the Organ,
            ' Odklad and PlatiDo columns.
            SQLTiskHodnoceni = "SELECT KarnaOpatreni.IDClena AS Legitimace, KarnaOpatreni.Datum, KarnaOpatreni.Duvod, KarnaOpatreni.Opatreni, KarnaOpatreni.Organ, KarnaOpatreni.Odklad, KarnaOpatreni.PlatiDo, " &
                                "TRIM(SWITCH((Cleni.TitulZa IS NULL OR Cleni.TitulZa = '') AND (Cleni.TitulPred IS NULL OR Cleni.TitulPred = ''), Cleni.Jmeno + ' ' + Cleni.Prijmeni, " &
                                "(Cleni.TitulZa IS NOT NULL AND Cleni.TitulZa <> '') AND (Cleni.TitulPred IS NULL OR Cleni.TitulPred = ''), Cleni.Jmeno + ' ' + Cleni.Prijmeni + ', ' + Cleni.TitulZa," &
                                " (Cleni.TitulZa IS NULL OR Cleni.TitulZa = '') AND (Cleni.TitulPred IS NOT NULL AND Cleni.TitulPred <> ''), Cleni.TitulPred + ' ' + Cleni.Jmeno + ' ' + Cleni.Prijmeni," &
                                " (Cleni.TitulZa IS NOT NULL AND Cleni.TitulZa <> '') AND (Cleni.TitulPred IS NOT NULL AND Cleni.TitulPred <> ''), Cleni.TitulPred + ' ' + Cleni.Jmeno + ' ' + Cleni.Prijmeni + ', ' " &
                                 "+ Cleni.TitulZa)) AS Clen, Cleni.DatumNarozeni FROM KarnaOpatreni LEFT JOIN Cleni ON KarnaOpatreni.IDClena = Cleni.Legitimace"
            NadpisSestavy = "Přehled uložených kárných opatření"
            If RadioButtonB2.Checked = True Then
                SQLTiskHodnoceni = SQLTiskHodnoceni & " WHERE YEAR(KarnaOpatreni.Datum) = " & rok.ToString()
                NadpisSestavy = NadpisSestavy & " v roce " & ComboBox1.Text
            End If
            SQLTiskHodnoceni = SQLTiskHodnoceni & " ORDER BY KarnaOpatreni.Datum"
            CisloSestavy = 1010
            Me.Close()
            TiskoveSestavy.Show()

        End If
    End Sub
End Class
