' Imports fishing-catch records from a chosen Access .mdb file into the main database as one
' summary row per MO_Porizeni for a single revír and year. The Load handler asks for the source
' file and takes the year from its name. The button handler then checks the revír number and
' refuses to run if summary rows already exist. It reads the source catches twice: once as one
' zeroed row per MO, and once as every detail row. It adds the details into the per-MO rows by
' fish code and writes those rows through a command-built data adapter on the target database.
Imports System.Data.OleDb
Public Class ImportBRIROZAUlovkyReviryCiziPovolenky

    ''' <summary>
    ''' Full path of the source .mdb picked in the Load handler. The click handler reads it to build
    ''' the source connection string.
    ''' </summary>
    Dim AdresaImportBRIROZA As String
    ''' <summary>
    ''' Year taken from the source file name in the Load handler. It filters every query and is
    ''' written into each inserted row's Rok.
    ''' </summary>
    Dim RokImportuBRIROZA As Integer

    ''' <summary>
    ''' The handler returns inside the backup block on every branch (saved, cancelled or failed), so
    ''' the import below runs only when the user answers No to the backup prompt.
    ''' </summary>
    Private Sub Puvodni_Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("Před touto operací doporučujeme provést zálohu dat. Chcete ji provést?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                SaveFileDialog1.FileName = "Data17.mdb"
                SaveFileDialog1.Title = "Žáloha databáze"
                SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' Copies the target database file named by AdresaDatabaze to the chosen path.
                    FileCopy(AdresaDatabaze, SaveFileDialog1.FileName)
                    MsgBox("Záloha databáze vytvořena na adrese " + vbCr + SaveFileDialog1.FileName)
                    Exit Sub
                Else
                    MsgBox("Akce zrušena!")
                    Exit Sub
                End If
            Catch nnn As Exception
                MsgBox("Nepodařilo se vytvořit zálohu databáze!" + vbCr + nnn.ToString)
                Exit Sub
            End Try
        Else
        End If
        Dim CisloRevíru As Long
        Try
            ' Assigning text to a Long throws on non-numeric input, and the Catch below treats
            ' that like an out-of-range number.
            CisloRevíru = TextBox1.Text
            ' Only six-digit numbers from 400000 to 499999 are accepted as a revír.
            If CisloRevíru < 400000 Or CisloRevíru > 499999 Then
                MsgBox("Chyba v čísle revíru!")
                Exit Sub
            End If
        Catch
            MsgBox("Chyba v čísle revíru!")
            Exit Sub
        End Try
        ' Hidden so the import cannot start a second time; the form closes when the handler ends.
        Button2.Visible = False
        ' AccessConnection reads the chosen source file and AccessConnection2 reads and writes the
        ' target database. Both use the Jet 4.0 provider, which handles .mdb files.
        Dim AccessConnection As New Data.OleDb.OleDbConnection
        Dim AccessConnection2 As New Data.OleDb.OleDbConnection
        Dim jetOLEDBProvider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim dataSource As String = "Data Source = " & AdresaImportBRIROZA
        Dim dataSource2 As String = "Data Source = " & AdresaDatabaze
        AccessConnection.ConnectionString = jetOLEDBProvider & dataSource
        AccessConnection2.ConnectionString = jetOLEDBProvider & dataSource2

        '----- otevřena tabulka Ulovky
        Dim ReadUlovkyTab As New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & RokImportuBRIROZA & " AND Revir = " & CisloRevíru & " AND IDClena = 999999999", AccessConnection2)
        Dim ReadUlovkyDset As New DataSet()
        ReadUlovkyTab.Fill(ReadUlovkyDset, "Ulovky") 'načteni tabulky Ulovky do datasetu
        ' Rows with IDClena 999999999 for this year and revír mean an earlier import already ran,
        ' so the form closes without writing anything.
        If ReadUlovkyDset.Tables(0).Rows.Count > 0 Then
            MsgBox("Pro zadaný revír byla zjištěna přítomnost dat (pro číslo legitimace fiktivního člena 999999999). Z tohoto důvodu již nelze načítat další data, neboť by zřejmě došlo k vytvoření duplicitních údajů (více je uvedeno v příručce)! ")
            Me.Close()
            Exit Sub
        End If
        ' One row per MO_Porizeni other than LicenceCisloMO. Revir is filtered to a single value,
        ' so DISTINCT yields one row per MO. Kupon_Povolenky joins '00000', the year minus 2000
        ' (computed in VB, so 2015 gives '15' and 2005 gives '5'), '0' and the MO number formatted
        ' as '0000'. Each KG seed is 0.000001 rather than 0, so the column is read as a fractional
        ' type and added weights keep their decimals.
        Dim DataAdapterMO As New OleDbDataAdapter("SELECT DISTINCT(MO_Porizeni), ('00000'+'" & RokImportuBRIROZA - 2000 & "'+'0'+FORMAT(STR(MO_Porizeni),'0000')) AS Kupon_Povolenky, Revir, 999999999 AS IDClena, 0 AS Dochazky, 0 AS KaprKS, 0.000001 AS KaprKG, 0 AS LinKS, 0.000001 AS LinKG, 0 AS CejnKS, 0.000001 AS CejnKG, 0 AS TloustKS, 0.000001 AS TloustKG, 0 AS OkounKS, 0.000001 AS OkounKG, 0 AS ParmaKS, 0.000001 AS ParmaKG, 0 AS OstroretkaKS, 0.000001 AS OstroretkaKG, 0 AS PodoustevKS, 0.000001 AS PodoustevKG, 0 AS StikaKS, 0.000001 AS StikaKG, 0 AS CandatKS, 0.000001 AS CandatKG, 0 AS SumecKS, 0.000001 AS SumecKG, 0 AS UhorKS, 0.000001 AS UhorKG, 0 AS PObecnyKS, 0.000001 AS PObecnyKG, 0 AS PDuhovyKS, 0.000001 AS PDuhovyKG, 0 AS LipanKS, 0.000001 AS LipanKG, 0 AS SivenKS, 0.000001 AS SivenKG, 0 AS BolenKS, 0.000001 AS BolenKG, 0 AS MarenaKS, 0.000001 AS MarenaKG, 0 AS HlavatkaKS, 0.000001 AS HlavatkaKG, 0 AS AmurKS, 0.000001 AS AmurKG, 0 AS TolstolobikKS, 0.000001 AS TolstolobikKG, 0 AS KarasKS, 0.000001 AS KarasKG, 0 AS MnikKS, 0.000001 AS MnikKG, 0 AS JesenKS, 0.000001 AS JesenKG, 0 AS OstatniKS, 0.000001 AS OstatniKG, 0 AS CelkemKS, 0.000001 AS CelkemKG  FROM Ulovky WHERE Rok = " & RokImportuBRIROZA & " AND MO_Porizeni <> " & LicenceCisloMO & " AND Revir = " & CisloRevíru, AccessConnection) 'načteni úlovků bez duplicit MO
        Dim DataTabMO As New DataTable
        DataAdapterMO.Fill(DataTabMO)

        ' Uses the same filter as the query above, so every detail row has a matching MO row in
        ' DataTabMO.
        Dim DataAdapterVsechno As New OleDbDataAdapter("SELECT * FROM Ulovky WHERE Rok = " & RokImportuBRIROZA & " AND MO_Porizeni <> " & LicenceCisloMO & " AND Revir = " & CisloRevíru, AccessConnection) 'načteni úlovků všech
        Dim DataTabPovolenky As New DataTable
        DataAdapterVsechno.Fill(DataTabPovolenky)

        ' Maps KodRyby to a column prefix. Index 0 is a placeholder, so code 1 maps to Kapr and
        ' code 25 to Ostatni. A code above 25 would fall outside the array and throw.
        Dim ZnamkySloupceKS() As String = {"Nic", "Kapr", "Lin", "Cejn", "Tloust", "Okoun", "Parma", "Ostroretka", "Podoustev", "Stika", "Candat", "Sumec", "Uhor", "PObecny", "PDuhovy", "Lipan", "Siven", "Bolen", "Marena", "Hlavatka", "Amur", "Tolstolobik", "Karas", "Mnik", "Jesen", "Ostatni"}
        Dim PorovnaniPovolenek As Long
        Dim PorovnaniProvedeno As Integer
        ' Nested scan: for each MO row, every detail row is checked, so the work grows with the
        ' number of MOs times the number of detail rows.
        For PorovnaniPovolenek = 0 To DataTabMO.Rows.Count - 1 'Pro každou MO se zkoumá každá položka hodnoty úlovků
            ' The loop runs on the UI thread, so Refresh is needed to repaint the current MO and
            ' the count of MOs still remaining.
            LabelZbyva.Text = DataTabMO.Rows(PorovnaniPovolenek).Item("MO_Porizeni")
            LabelZbyva.Refresh()
            LabelZbyvavMO.Text = DataTabMO.Rows.Count - PorovnaniPovolenek
            LabelZbyvavMO.Refresh()
            For PorovnaniProvedeno = 0 To DataTabPovolenky.Rows.Count - 1
                If DataTabMO.Rows(PorovnaniPovolenek).Item("MO_Porizeni") = DataTabPovolenky.Rows(PorovnaniProvedeno).Item("MO_Porizeni") Then 'pokud má tabulka úlovků položku, která odpovídá hlavní tabulce MO
                    ' Visits are summed for every matching row, including rows with no fish code.
                    DataTabMO.Rows(PorovnaniPovolenek).Item("Dochazky") = DataTabMO.Rows(PorovnaniPovolenek).Item("Dochazky") + DataTabPovolenky.Rows(PorovnaniProvedeno).Item("Dochazky") 'docházky se jen sčítají
                    ' Rows with KodRyby 0 add only visits. Example: a row with KodRyby 3, Ryba_KS
                    ' 2 and Ryba_KG 1.4 adds 2 to CejnKS and CelkemKS and 1.4 to CejnKG and
                    ' CelkemKG.
                    If DataTabPovolenky.Rows(PorovnaniProvedeno).Item("KodRyby") > 0 Then 'Suma k nule nepřipočítává...
                        DataTabMO.Rows(PorovnaniPovolenek).Item(ZnamkySloupceKS(DataTabPovolenky.Rows(PorovnaniProvedeno).Item("KodRyby")) & "KS") = DataTabMO.Rows(PorovnaniPovolenek).Item(ZnamkySloupceKS(DataTabPovolenky.Rows(PorovnaniProvedeno).Item("KodRyby")) & "KS") + DataTabPovolenky.Rows(PorovnaniProvedeno).Item("Ryba_KS")
                        DataTabMO.Rows(PorovnaniPovolenek).Item(ZnamkySloupceKS(DataTabPovolenky.Rows(PorovnaniProvedeno).Item("KodRyby")) & "KG") = DataTabMO.Rows(PorovnaniPovolenek).Item(ZnamkySloupceKS(DataTabPovolenky.Rows(PorovnaniProvedeno).Item("KodRyby")) & "KG") + DataTabPovolenky.Rows(PorovnaniProvedeno).Item("Ryba_KG")
                        DataTabMO.Rows(PorovnaniPovolenek).Item("CelkemKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("CelkemKS") + DataTabPovolenky.Rows(PorovnaniProvedeno).Item("Ryba_KS")
                        DataTabMO.Rows(PorovnaniPovolenek).Item("CelkemKG") = DataTabMO.Rows(PorovnaniPovolenek).Item("CelkemKG") + DataTabPovolenky.Rows(PorovnaniProvedeno).Item("Ryba_KG")
                    End If
                End If
            Next
        Next
        LabelZbyva.Text = ""
        LabelZbyva.Refresh()
        LabelZbyvavMO.Text = "ukládám..."
        LabelZbyvavMO.Refresh()
        ' Generates the INSERT command for ReadUlovkyTab. It must exist before Update is called,
        ' or the adapter has no command for the added rows.
        Dim UpravaTabEvidenceUlovky = New Data.OleDb.OleDbCommandBuilder(ReadUlovkyTab) 'Navázání úpravy tabulky Ulovky
        For PorovnaniPovolenek = 0 To DataTabMO.Rows.Count - 1 'Postupně se přidávají naměřené hodnoty do datasetu
            ' NewRow takes the columns of the Ulovky table loaded from the target database, so
            ' only the fields set below plus that table's column defaults are sent.
            Dim RowUpravaTabPovolenky As DataRow = ReadUlovkyDset.Tables("Ulovky").NewRow
            RowUpravaTabPovolenky.Item("IDClena") = DataTabMO.Rows(PorovnaniPovolenek).Item("IDClena")
            RowUpravaTabPovolenky.Item("Rok") = RokImportuBRIROZA
            ' Only the MO rows carry a coupon code. Podrevir is fixed to 0 two lines down.
            RowUpravaTabPovolenky.Item("Kupon") = DataTabMO.Rows(PorovnaniPovolenek).Item("Kupon_Povolenky")
            RowUpravaTabPovolenky.Item("Revir") = DataTabMO.Rows(PorovnaniPovolenek).Item("Revir")
            RowUpravaTabPovolenky.Item("Podrevir") = 0
            RowUpravaTabPovolenky.Item("Dochazky") = DataTabMO.Rows(PorovnaniPovolenek).Item("Dochazky")
            RowUpravaTabPovolenky.Item("KaprKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("KaprKS")
            ' Formatting to two decimals hides the 0.000001 seed. Example: 0.000001 + 1.25 + 0.5 =
            ' 1.750001, which is stored as 1.75. KS columns are copied unchanged.
            RowUpravaTabPovolenky.Item("KaprKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("KaprKG"), "0.00")
            RowUpravaTabPovolenky.Item("LinKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("LinKS")
            RowUpravaTabPovolenky.Item("LinKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("LinKG"), "0.00")
            RowUpravaTabPovolenky.Item("CejnKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("CejnKS")
            RowUpravaTabPovolenky.Item("CejnKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("CejnKG"), "0.00")
            RowUpravaTabPovolenky.Item("TloustKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("TloustKS")
            RowUpravaTabPovolenky.Item("TloustKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("TloustKG"), "0.00")
            RowUpravaTabPovolenky.Item("OkounKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("OkounKS")
            RowUpravaTabPovolenky.Item("OkounKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("OkounKG"), "0.00")
            RowUpravaTabPovolenky.Item("ParmaKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("ParmaKS")
            RowUpravaTabPovolenky.Item("ParmaKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("ParmaKG"), "0.00")
            RowUpravaTabPovolenky.Item("OstroretkaKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("OstroretkaKS")
            RowUpravaTabPovolenky.Item("OstroretkaKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("OstroretkaKG"), "0.00")
            RowUpravaTabPovolenky.Item("PodoustevKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("PodoustevKS")
            RowUpravaTabPovolenky.Item("PodoustevKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("PodoustevKG"), "0.00")
            RowUpravaTabPovolenky.Item("StikaKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("StikaKS")
            RowUpravaTabPovolenky.Item("StikaKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("StikaKG"), "0.00")
            RowUpravaTabPovolenky.Item("CandatKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("CandatKS")
            RowUpravaTabPovolenky.Item("CandatKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("CandatKG"), "0.00")
            RowUpravaTabPovolenky.Item("SumecKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("SumecKS")
            RowUpravaTabPovolenky.Item("SumecKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("SumecKG"), "0.00")
            RowUpravaTabPovolenky.Item("UhorKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("UhorKS")
            RowUpravaTabPovolenky.Item("UhorKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("UhorKG"), "0.00")
            RowUpravaTabPovolenky.Item("PObecnyKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("PObecnyKS")
            RowUpravaTabPovolenky.Item("PObecnyKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("PObecnyKG"), "0.00")
            RowUpravaTabPovolenky.Item("PDuhovyKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("PDuhovyKS")
            RowUpravaTabPovolenky.Item("PDuhovyKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("PDuhovyKG"), "0.00")
            RowUpravaTabPovolenky.Item("LipanKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("LipanKS")
            RowUpravaTabPovolenky.Item("LipanKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("LipanKG"), "0.00")
            RowUpravaTabPovolenky.Item("SivenKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("SivenKS")
            RowUpravaTabPovolenky.Item("SivenKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("SivenKG"), "0.00")
            RowUpravaTabPovolenky.Item("BolenKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("BolenKS")
            RowUpravaTabPovolenky.Item("BolenKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("BolenKG"), "0.00")
            RowUpravaTabPovolenky.Item("MarenaKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("MarenaKS")
            RowUpravaTabPovolenky.Item("MarenaKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("MarenaKG"), "0.00")
            RowUpravaTabPovolenky.Item("HlavatkaKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("HlavatkaKS")
            RowUpravaTabPovolenky.Item("HlavatkaKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("HlavatkaKG"), "0.00")
            RowUpravaTabPovolenky.Item("AmurKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("AmurKS")
            RowUpravaTabPovolenky.Item("AmurKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("AmurKG"), "0.00")
            RowUpravaTabPovolenky.Item("TolstolobikKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("TolstolobikKS")
            RowUpravaTabPovolenky.Item("TolstolobikKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("TolstolobikKG"), "0.00")
            RowUpravaTabPovolenky.Item("KarasKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("KarasKS")
            RowUpravaTabPovolenky.Item("KarasKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("KarasKG"), "0.00")
            RowUpravaTabPovolenky.Item("MnikKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("MnikKS")
            RowUpravaTabPovolenky.Item("MnikKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("MnikKG"), "0.00")
            RowUpravaTabPovolenky.Item("JesenKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("JesenKS")
            RowUpravaTabPovolenky.Item("JesenKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("JesenKG"), "0.00")
            RowUpravaTabPovolenky.Item("OstatniKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("OstatniKS")
            RowUpravaTabPovolenky.Item("OstatniKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("OstatniKG"), "0.00")
            RowUpravaTabPovolenky.Item("CelkemKS") = DataTabMO.Rows(PorovnaniPovolenek).Item("CelkemKS")
            RowUpravaTabPovolenky.Item("CelkemKG") = Format(DataTabMO.Rows(PorovnaniPovolenek).Item("CelkemKG"), "0.00")
            ' Rows are only staged in the DataSet here. Nothing reaches the file until Update
            ' below.
            ReadUlovkyDset.Tables("Ulovky").Rows.Add(RowUpravaTabPovolenky)
        Next
        Try
            ' Update sends each added row as an INSERT through AccessConnection2. The adapter
            ' opens and closes that connection itself, as Fill did.
            ReadUlovkyTab.Update(ReadUlovkyDset, "Ulovky") 'nahrani datasetu do souboru
            LabelZbyvavMO.Text = "uloženo"
            LabelZbyvavMO.Refresh()
        Catch nnn As Exception
            ' If the insert fails, the message shows the exception and the form closes.
            MsgBox("Nepodařilo se uložit načtené záznamy úlovků z povolenek vydaných jinou MO..." + vbCrLf + nnn.ToString)
            Me.Close()
            Exit Sub
        End Try
        MsgBox("Hotovo")
        Me.Close()
    End Sub

    ''' <summary>
    ''' The import button, revír label and text box start hidden and are shown only after a source
    ''' file is chosen. If the dialog is cancelled, the form closes.
    ''' </summary>
    Private Sub ImportBRIROZA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Připojení dat úlovků z ÚS Ostrava"
            OpenFileDialog1.Filter = "(*.mdb)|*.mdb"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                AdresaImportBRIROZA = OpenFileDialog1.FileName
                ' Takes the four characters just before the last four of the path. For a name
                ' ending in "NNNN.mdb" that is NNNN. A non-numeric result fails the Integer
                ' conversion and lands in the Catch, which closes the form.
                RokImportuBRIROZA = Mid(AdresaImportBRIROZA, Len(AdresaImportBRIROZA) - 7, 4)
                ' The year is shown on the button so the user can check it before importing.
                Button2.Text = "Načíst data úlovků z/do roku " & RokImportuBRIROZA
                Button2.Visible = True
                Label3.Visible = True
                TextBox1.Visible = True
            Else
                Me.Close()
                MsgBox("Připojení dat ÚS Ostrava a jejich načtení bylo zrušeno!")
            End If
        Catch nnn As Exception
            Me.Close()
            MsgBox("Nepodařilo se připojit soubor dat z ÚS Ostrava!" & vbCr & nnn.ToString)
        End Try
    End Sub

End Class
