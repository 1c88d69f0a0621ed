' Merges catch records from a separately chosen database into the program's own database. The
' form's load handler picks the source .mdb file and takes the season year from its file name. The
' button handler then does the whole import. It refuses to run if the target already holds owned
' catch rows for that year on coupons starting with 8. Otherwise it collapses the source rows into
' one total per coupon and fishing district, gives each total the member ID found for that coupon
' in the target's permit table, and inserts only the totals that found an owner.
Imports System.Data.OleDb
Public Class ImportBRIROZAUlovkyCelosvazoveVlastni

    ''' <summary>
    ''' Full path of the source database chosen in the load handler; it forms the Data Source of the
    ''' import connection.
    ''' </summary>
    Dim AdresaImportBRIROZA As String
    ''' <summary>
    ''' Year parsed from the source file name; it filters every query on both databases and is
    ''' written as Rok into each inserted row.
    ''' </summary>
    Dim RokImportuBRIROZA As Integer


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' Answering No here leaves both databases untouched.
        If MsgBox("Ppokud namáte celosvazované povolenky vašich členů zaevidované jako vydané, pak nebudou přiřazeny k držiteli z vaší MO, ale budou označeny jako hostovské. Při případném opětovném importu budou vytvořeny jako duplicitní!" & vbNewLine & "Celosvazové povolenky našich členů máme zaevidované a proto pokračovat!", vbYesNo) = vbNo Then
            Exit Sub
        End If


        ' Choosing the backup closes the form and always exits after the copy, the cancel or an
        ' error, so the import runs only when the backup is declined.
        If MsgBox("Před touto operací doporučujeme provést zálohu dat. Chcete ji provést?", vbYesNo) = vbYes Then

            Me.Close()

            Try
                SaveFileDialog1.FileName = "Data17.mdb"
                SaveFileDialog1.Title = "Žáloha databáze"
                SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Copies the target database file, as it stands, to the chosen location.
                    FileCopy(AdresaDatabaze, SaveFileDialog1.FileName)
                    MsgBox("Záloha databáze vytvořena na adrese " & vbCr & SaveFileDialog1.FileName)
                    Exit Sub
                Else
                    MsgBox("Akce zrušena!")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Nepodařilo se vytvořit zálohu databáze!" & vbCr & ex.ToString)
                Exit Sub
            End Try

        End If
        Dim J As Long
        Dim I As Long

        Dim OLEString_Import As String
        Dim StrSQL As String

        Dim ADRDataImport As String
        Dim ADRDataExport As String

        Dim DaImport As OleDbDataAdapter
        Dim DaExport As OleDbDataAdapter

        Dim dtImport As DataTable
        Dim dtExport As DataTable
        Dim dtExportPovolenky As DataTable
        Dim dsExport As DataSet

        ' The position in this array equals KodRyby in the source rows; each name with KS or KG
        ' appended is a column name in the grouping query and in the target Ulovky table. Index 0
        ' is never used because the aggregation skips code 0.
        Dim KategorieRyby() As String = {"Nic", "Kapr", "Lin", "Cejn", "Tloust", "Okoun", "Parma", "Ostroretka", "Podoustev", "Stika", "Candat", "Sumec", "Uhor", "PObecny", "PDuhovy", "Lipan", "Siven", "Bolen", "Marena", "Hlavatka", "Amur", "Tolstolobik", "Karas", "Mnik", "Jesen", "Ostatni"}

        Dim nrowExport As DataRow

        Dim ConImport As OleDbConnection
        Dim ConExport As OleDbConnection

        ' Hidden so the import cannot be started a second time during this run.
        Button1.Visible = False


        ConImport = New OleDbConnection
        ConExport = New OleDbConnection

        ' Both connections use the same Jet provider and differ only in the file path.
        OLEString_Import = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ADRDataImport = "Data Source = " & AdresaImportBRIROZA
        ADRDataExport = "Data Source = " & AdresaDatabaze

        ConImport.ConnectionString = OLEString_Import & ADRDataImport
        ConExport.ConnectionString = OLEString_Import & ADRDataExport

        ' InStr(...) = 1 means the coupon starts with 8. Any such row with a real member ID means
        ' this year was already imported, so the run stops to avoid doubling totals. This adapter
        ' and its table are reused later as the insert target.
        DaExport = New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & RokImportuBRIROZA & " AND InStr(Kupon,'8') = 1 AND IDClena <> 999999999", ConExport)
        dsExport = New DataSet
        DaExport.Fill(dsExport, "Ulovky")
        If dsExport.Tables(0).Rows.Count > 0 Then
            MsgBox("Byla zjištěna data úlovků a docházek z celosvazových povolenek členů vaší MO. Z tohoto důvodu již nelze načítat další data, neboť by došlo k vytvoření duplicitních údajů (více je uvedeno v příručce)! ")
            Me.Close()
            Exit Sub
        End If

        ' DISTINCT covers every selected column and the rest are constants, so this yields one row
        ' per coupon and district pair with zeroed counters. The KG seeds are 0.000001 rather than
        ' 0, so the columns come back as a floating type that can hold fractional weights. IDClena
        ' starts as 999999999, marking a coupon with no owner found.
        DaImport = New OleDbDataAdapter("SELECT DISTINCT(Kupon_Povolenky), Revir, 999999999 AS IDClena, 0 AS Dochazky, 0 AS KaprKS, 0.000001 AS KaprKG, 0 AS LinKS, 0.000001 AS LinKG, 0 AS CejnKS, 0.000001 AS CejnKG, 0 AS TloustKS, 0.000001 AS TloustKG, 0 AS OkounKS, 0.000001 AS OkounKG, 0 AS ParmaKS, 0.000001 AS ParmaKG, 0 AS OstroretkaKS, 0.000001 AS OstroretkaKG, 0 AS PodoustevKS, 0.000001 AS PodoustevKG, 0 AS StikaKS, 0.000001 AS StikaKG, 0 AS CandatKS, 0.000001 AS CandatKG, 0 AS SumecKS, 0.000001 AS SumecKG, 0 AS UhorKS, 0.000001 AS UhorKG, 0 AS PObecnyKS, 0.000001 AS PObecnyKG, 0 AS PDuhovyKS, 0.000001 AS PDuhovyKG, 0 AS LipanKS, 0.000001 AS LipanKG, 0 AS SivenKS, 0.000001 AS SivenKG, 0 AS BolenKS, 0.000001 AS BolenKG, 0 AS MarenaKS, 0.000001 AS MarenaKG, 0 AS HlavatkaKS, 0.000001 AS HlavatkaKG, 0 AS AmurKS, 0.000001 AS AmurKG, 0 AS TolstolobikKS, 0.000001 AS TolstolobikKG, 0 AS KarasKS, 0.000001 AS KarasKG, 0 AS MnikKS, 0.000001 AS MnikKG, 0 AS JesenKS, 0.000001 AS JesenKG, 0 AS OstatniKS, 0.000001 AS OstatniKG, 0 AS CelkemKS, 0.000001 AS CelkemKG FROM Ulovky WHERE Rok = " & RokImportuBRIROZA & " AND InStr(1,Kupon_Povolenky,'8')=1 AND MO_Porizeni = " & LicenceCisloMO, ConImport)
        dtImport = New DataTable
        DaImport.Fill(dtImport)

        Dim DaHosti As OleDbDataAdapter
        Dim dtHosti As DataTable
        ' Permits already registered in the target for this year; they are used only to look up
        ' the member who owns each coupon.
        DaHosti = New OleDbDataAdapter("SELECT IDClena, Kupon FROM Povolenky WHERE Rok = " & RokImportuBRIROZA & " AND InStr(Kupon,'8') = 1", ConExport)
        dtHosti = New DataTable
        DaHosti.Fill(dtHosti)

        ' Linear search per coupon: the first permit with an equal coupon wins and later
        ' duplicates are ignored. Coupons with no matching permit keep 999999999.
        For J = 0 To dtImport.Rows.Count - 1
            For I = 0 To dtHosti.Rows.Count - 1
                If dtImport.Rows(J)("Kupon_povolenky") = dtHosti.Rows(I)("Kupon") Then
                    dtImport.Rows(J)("IDClena") = dtHosti.Rows(I)("IDClena")
                    Exit For
                End If
            Next
        Next
        ' Marks the ID edits as accepted; dtImport is never written back through an adapter, so
        ' this only resets its row states.
        dtImport.AcceptChanges()


        ' Raw source rows for the same year, coupon prefix and MO; despite the name dtExport, they
        ' come from the source database.
        DaImport = New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & RokImportuBRIROZA & " AND InStr(1,Kupon_Povolenky,'8')=1 AND MO_Porizeni = " & LicenceCisloMO, ConImport)
        dtExport = New DataTable
        DaImport.Fill(dtExport)

        ' Every source row is scanned once per group, so the work grows with the number of groups
        ' times the number of rows.
        For J = 0 To dtImport.Rows.Count - 1
            ' Shows how many groups remain, counting down to 0 on the last one.
            LabelZbyva.Text = dtImport.Rows.Count - 1 - J
            LabelZbyva.Refresh()


            For I = 0 To dtExport.Rows.Count - 1

                ' A source row belongs to the group only when both coupon and district match.
                If dtImport.Rows(J)("Kupon_povolenky") = dtExport.Rows(I)("Kupon_povolenky") And dtImport.Rows(J)("Revir") = dtExport.Rows(I)("Revir") Then
                    dtImport.Rows(J)("Dochazky") = dtImport.Rows(J)("Dochazky") + dtExport.Rows(I)("Dochazky")
                    ' KodRyby indexes KategorieRyby to pick the column prefix. For example, code 2
                    ' gives Lin, so Ryba_KS and Ryba_KG are added to LinKS and LinKG and also to
                    ' the Celkem totals. Rows with code 0 add only their Dochazky.
                    If dtExport.Rows(I)("KodRyby") > 0 Then
                        dtImport.Rows(J)(KategorieRyby(dtExport.Rows(I)("KodRyby")) & "KS") = dtImport.Rows(J)(KategorieRyby(dtExport.Rows(I)("KodRyby")) & "KS") + dtExport.Rows(I)("Ryba_KS")
                        dtImport.Rows(J)(KategorieRyby(dtExport.Rows(I)("KodRyby")) & "KG") = dtImport.Rows(J)(KategorieRyby(dtExport.Rows(I)("KodRyby")) & "KG") + dtExport.Rows(I)("Ryba_KG")
                        dtImport.Rows(J)("CelkemKS") = dtImport.Rows(J)("CelkemKS") + dtExport.Rows(I)("Ryba_KS")
                        dtImport.Rows(J)("CelkemKG") = dtImport.Rows(J)("CelkemKG") + dtExport.Rows(I)("Ryba_KG")

                    End If

                End If
            Next
        Next


        LabelZbyva.Text = "ukládám..."
        LabelZbyva.Refresh()


        Dim Builder1 As OleDbCommandBuilder
        ' Generates the INSERT command for DaExport from its SELECT * FROM Ulovky; the Update
        ' below needs it.
        Builder1 = New OleDbCommandBuilder(DaExport)

        For J = 0 To dtImport.Rows.Count - 1

            ' Created from the target schema so all column names match; a row that is not added
            ' below is simply discarded.
            nrowExport = dsExport.Tables("Ulovky").NewRow()

            nrowExport("IDClena") = dtImport.Rows(J)("IDClena")
            nrowExport("Rok") = RokImportuBRIROZA
            nrowExport("Kupon") = dtImport.Rows(J)("Kupon_Povolenky")
            nrowExport("Revir") = dtImport.Rows(J)("Revir")
            ' The source data carries no sub-district, so every inserted row gets 0.
            nrowExport("Podrevir") = 0
            nrowExport("Dochazky") = dtImport.Rows(J)("Dochazky")
            nrowExport("KaprKS") = dtImport.Rows(J)("KaprKS")
            ' Weights are rounded to two decimals, which also removes the 0.000001 seed. For
            ' example, 0.000001 + 1.25 is stored as 1.25.
            nrowExport("KaprKG") = Format(dtImport.Rows(J)("KaprKG"), "0.00")
            nrowExport("LinKS") = dtImport.Rows(J)("LinKS")
            nrowExport("LinKG") = Format(dtImport.Rows(J)("LinKG"), "0.00")
            nrowExport("CejnKS") = dtImport.Rows(J)("CejnKS")
            nrowExport("CejnKG") = Format(dtImport.Rows(J)("CejnKG"), "0.00")
            nrowExport("TloustKS") = dtImport.Rows(J)("TloustKS")
            nrowExport("TloustKG") = Format(dtImport.Rows(J)("TloustKG"), "0.00")
            nrowExport("OkounKS") = dtImport.Rows(J)("OkounKS")
            nrowExport("OkounKG") = Format(dtImport.Rows(J)("OkounKG"), "0.00")
            nrowExport("ParmaKS") = dtImport.Rows(J)("ParmaKS")
            nrowExport("ParmaKG") = Format(dtImport.Rows(J)("ParmaKG"), "0.00")
            nrowExport("OstroretkaKS") = dtImport.Rows(J)("OstroretkaKS")
            nrowExport("OstroretkaKG") = Format(dtImport.Rows(J)("OstroretkaKG"), "0.00")
            nrowExport("PodoustevKS") = dtImport.Rows(J)("PodoustevKS")
            nrowExport("PodoustevKG") = Format(dtImport.Rows(J)("PodoustevKG"), "0.00")
            nrowExport("StikaKS") = dtImport.Rows(J)("StikaKS")
            nrowExport("StikaKG") = Format(dtImport.Rows(J)("StikaKG"), "0.00")
            nrowExport("CandatKS") = dtImport.Rows(J)("CandatKS")
            nrowExport("CandatKG") = Format(dtImport.Rows(J)("CandatKG"), "0.00")
            nrowExport("SumecKS") = dtImport.Rows(J)("SumecKS")
            nrowExport("SumecKG") = Format(dtImport.Rows(J)("SumecKG"), "0.00")
            nrowExport("UhorKS") = dtImport.Rows(J)("UhorKS")
            nrowExport("UhorKG") = Format(dtImport.Rows(J)("UhorKG"), "0.00")
            nrowExport("PObecnyKS") = dtImport.Rows(J)("PObecnyKS")
            nrowExport("PObecnyKG") = Format(dtImport.Rows(J)("PObecnyKG"), "0.00")
            nrowExport("PDuhovyKS") = dtImport.Rows(J)("PDuhovyKS")
            nrowExport("PDuhovyKG") = Format(dtImport.Rows(J)("PDuhovyKG"), "0.00")
            nrowExport("LipanKS") = dtImport.Rows(J)("LipanKS")
            nrowExport("LipanKG") = Format(dtImport.Rows(J)("LipanKG"), "0.00")
            nrowExport("SivenKS") = dtImport.Rows(J)("SivenKS")
            nrowExport("SivenKG") = Format(dtImport.Rows(J)("SivenKG"), "0.00")
            nrowExport("BolenKS") = dtImport.Rows(J)("BolenKS")
            nrowExport("BolenKG") = Format(dtImport.Rows(J)("BolenKG"), "0.00")
            nrowExport("MarenaKS") = dtImport.Rows(J)("MarenaKS")
            nrowExport("MarenaKG") = Format(dtImport.Rows(J)("MarenaKG"), "0.00")
            nrowExport("HlavatkaKS") = dtImport.Rows(J)("HlavatkaKS")
            nrowExport("HlavatkaKG") = Format(dtImport.Rows(J)("HlavatkaKG"), "0.00")
            nrowExport("AmurKS") = dtImport.Rows(J)("AmurKS")
            nrowExport("AmurKG") = Format(dtImport.Rows(J)("AmurKG"), "0.00")
            nrowExport("TolstolobikKS") = dtImport.Rows(J)("TolstolobikKS")
            nrowExport("TolstolobikKG") = Format(dtImport.Rows(J)("TolstolobikKG"), "0.00")
            nrowExport("KarasKS") = dtImport.Rows(J)("KarasKS")
            nrowExport("KarasKG") = Format(dtImport.Rows(J)("KarasKG"), "0.00")
            nrowExport("MnikKS") = dtImport.Rows(J)("MnikKS")
            nrowExport("MnikKG") = Format(dtImport.Rows(J)("MnikKG"), "0.00")
            nrowExport("JesenKS") = dtImport.Rows(J)("JesenKS")
            nrowExport("JesenKG") = Format(dtImport.Rows(J)("JesenKG"), "0.00")
            nrowExport("OstatniKS") = dtImport.Rows(J)("OstatniKS")
            nrowExport("OstatniKG") = Format(dtImport.Rows(J)("OstatniKG"), "0.00")
            nrowExport("CelkemKS") = dtImport.Rows(J)("CelkemKS")
            nrowExport("CelkemKG") = Format(dtImport.Rows(J)("CelkemKG"), "0.00")

            ' Groups whose coupon matched no permit are left out, so their catches are not
            ' imported at all.
            If dtImport.Rows(J)("IDClena") <> "999999999" Then
                dsExport.Tables("Ulovky").Rows.Add(nrowExport)
            End If

        Next

        Try
            ' The table was empty after the duplicate check, so Update issues inserts only for the
            ' rows added above.
            DaExport.Update(dsExport, "Ulovky")
            LabelZbyva.Text = "uloženo"
            LabelZbyva.Refresh()
        Catch ex As Exception
            ' On failure, the full exception text is shown and the form closes.
            MsgBox("Nepodařilo se uložit načtené záznamy úlovků z celosvazových povolenek vydaných vlastní MO..." & vbNewLine & ex.ToString)
            Me.Close()
            Exit Sub
        End Try


        MsgBox("Hotovo")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs when the form opens: it picks the source file and derives the year. The button is made
    ''' visible only when both succeed.
    ''' </summary>
    Private Sub ImportBRIROZAUlovkyCelosvazoveVlastni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Připojení dat úlovků z ÚS Ostrava"
            OpenFileDialog1.Filter = "(*.mdb)|*.mdb"

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                AdresaImportBRIROZA = OpenFileDialog1.FileName

                ' Takes the four characters just before ".mdb", so a path ending in 1234.mdb gives
                ' 1234. A name without digits there fails the Integer conversion and lands in the
                ' Catch.
                RokImportuBRIROZA = Mid(AdresaImportBRIROZA, Len(AdresaImportBRIROZA) - 7, 4)

                Button1.Text = "Načíst data úlovků z/do roku " & RokImportuBRIROZA
                Button1.Visible = True
            Else
                ' Cancelling the dialog closes the form, so the import cannot be started.
                Me.Close()
                MsgBox("Připojení dat ÚS Ostrava a jejich načtení bylo zrušeno!")
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure in choosing the file or parsing the year closes the form and shows the
            ' exception text.
            Me.Close()
            MsgBox("Nepodařilo se připojit soubor dat z ÚS Ostrava!" & vbCr & ex.ToString)
        End Try

    End Sub

End Class
