' Exports one year of data for the licensed local organisation from the source Jet database at
' AdresaDatabaze into a new .mdb file, copied from the VzorSumareCRS.mdb template that sits beside
' the source. Button1 runs the whole export in a fixed order. It picks and checks the target name,
' copies the template, writes IdentifikaceMO, then prehled from Povolenky, then sumar from Ulovky
' and KontrolyRS, and finally reads totals back into InfoExport. The order matters because the
' catch step looks up id_prehled in the prehled rows already written to the export file. All steps
' share the globals LicenceCisloMO, Letopocet, LicenceUzivatel and AdresaDatabaze.
Imports System.Data.OleDb

Public Class ExportCRSPraha

    ''' <summary>
    ''' Closes the form without exporting anything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the full export in one pass; each stage reports progress through its own label before
    ''' the next stage starts.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim p As Long
        Dim StazenaDatabaze As String = ""

        'vyberu slozku, kam se maji exportovat data / nebo nechci nahodu nezformatovat cely disk C
        Try
            ' Suggests the name the check below demands, e.g. MO 4123 and year 2017 give
            ' "4123-2017.mdb".
            SaveFileDialog1.FileName = LicenceCisloMO & "-" & Letopocet & ".mdb"
            SaveFileDialog1.Title = "Zvolte adresu (složku) exportu dat"
            SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                StazenaDatabaze = SaveFileDialog1.FileName
            Else
                MsgBox("Volba nebyla provedenařipojena - nelze pokračovat!")
                Exit Sub
            End If
        Catch ex As Exception
            ' StazenaDatabaze stays empty after this message, so the name check below throws and
            ' ends the handler.
            MsgBox("Nepodařilo se otevřít databázi!" & vbCr & ex.ToString)
        End Try

        'overim, ze exportovany soubor bude se spravnym nazvem (Cislo MO - Letopocet)
        Try
            ' Counts back from the end of the full path, so it assumes a four-digit MO number. For
            ' "C:\x\4123-2017.mdb" (length 18), Mid(s, 6, 4) gives "4123" and Mid(s, 11, 4) gives
            ' "2017". A shorter or non-numeric part makes CInt or Mid throw, which lands in the
            ' Catch.
            If Not CInt(Mid(StazenaDatabaze, Len(StazenaDatabaze) - 12, 4)) = LicenceCisloMO Or Not CInt(Mid(StazenaDatabaze, Len(StazenaDatabaze) - 7, 4)) = Letopocet Then
                MsgBox("Název souboru s exportem dat musí být složen z čísla vaší MO, pomlčky a letopočtu, za který je proveden export dat!")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Název souboru s exportem dat musí být složen z čísla vaší MO, pomlčky a letopočtu, za který je proveden export dat!")
            Exit Sub
        End Try

        'kdyz tam je, tak ho vymaz
        Try
            ' Any failure to delete is ignored on purpose, and the export goes on.
            Kill(StazenaDatabaze & LicenceCisloMO & "-" & Letopocet & ".mdb")
        Catch ex As Exception

        End Try


        'vytvorim databazi pro centralni statistiku
        Try
            ' Drops the last 10 characters of the source path, which is the length of
            ' "Data17.mdb", to get its folder. So "C:\R\Data17.mdb" yields
            ' "C:\R\VzorSumareCRS.mdb", copied over the chosen target.
            FileCopy(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "VzorSumareCRS.mdb", StazenaDatabaze)
        Catch ex As Exception
            MsgBox("Soubor VzorSumareCRS.mdb nebyl ve složce zdrojového souboru (Data17.mdb) nalezen. Nelze pokračovat!" & vbNewLine & "Ve složce, ve které je soubor, ze kterého provádíte export dat (Data17.mdb), musí být i soubor VzorSumareCRS.mdb." & vbNewLine & "Tento soubor by měl být, po řádné instalaci aplikace, v původní složce aplikace!")
            Exit Sub
        End Try

        'pripojeni databaze - budu uz pracovat s databazi, do ktere se budou exportovat vsechna data
        Dim connection1 As New OleDbConnection()
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim DataSource As String = "Data Source = " & StazenaDatabaze
        connection1.ConnectionString = Provider & DataSource

        'vymazani obsahu tabulky IdentifikaceMO
        Dim adp As New OleDbDataAdapter("DELETE * From IdentifikaceMO", connection1)
        Dim ds As New DataSet
        adp.Fill(ds, "IdentifikaceMO")
        connection1.Close()

        Dim adp1 As New OleDbDataAdapter("SELECT * FROM IdentifikaceMO", connection1)
        Dim ds1 As New DataSet
        adp1.Fill(ds1, "IdentifikaceMO")
        ' Generates the INSERT command that adp1.Update needs to write the new row.
        Dim CommandBuilder1 As New OleDbCommandBuilder(adp1)

        Try

            Dim row_mo As DataRow = ds1.Tables("IdentifikaceMO").NewRow
            row_mo.Item("Kód") = LicenceCisloMO
            row_mo.Item("Nazev") = LicenceUzivatel
            row_mo.Item("Cislo") = LicenceCisloMO
            ' Integer division gives the union number from the MO number, e.g. 4123 \ 1000 = 4.
            row_mo.Item("Svaz") = LicenceCisloMO \ 1000
            ds1.Tables("IdentifikaceMO").Rows.Add(row_mo)
            adp1.Update(ds1, "IdentifikaceMO")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit informace do tabulky IdentifikaceMO!" & vbCr & ex.ToString)
        End Try

        'export povolenek -----------------------------------------------------------------------------------------------------------------------------
        'pripojeni databaze CRS a CRS
        Dim connectionUlovky As New OleDbConnection()
        Dim DataSourceCRS As String = "Data Source = " & AdresaDatabaze
        connection1.ConnectionString = Provider & DataSource
        connectionUlovky.ConnectionString = Provider & DataSourceCRS

        'vytvoreni pripoj.retezce a datadapteru na CRS databazi + nalezeni pro dany rok
        Dim adpPovol As New OleDbDataAdapter("SELECT * FROM Povolenky WHERE ROK = ?", connectionUlovky)
        adpPovol.SelectCommand.Parameters.Add("@Rok", OleDbType.Integer).Value = Letopocet
        Dim dtPovol As New DataTable
        adpPovol.Fill(dtPovol)

        'vytvoreni pripoj.retezce a datadapteru na radek v tabulce prehled
        Dim adpPrehled As New OleDbDataAdapter("SELECT * FROM prehled", connection1)
        Dim ds_prehled As New DataSet
        adpPrehled.Fill(ds_prehled, "prehled")
        ' Lets adpPrehled.Update insert each new prehled row.
        Dim CommandBuilderPrehled As New OleDbCommandBuilder(adpPrehled)

        'spocitam pocet radek z CRS databaze
        Dim NumPovol As Long = dtPovol.Rows.Count

        'prochazeni radek se zaznamy za dany rok
        For p = 0 To dtPovol.Rows.Count - 1

            Try
                'pridani radky do tabulky prehled v databazi do CRS
                Dim row_prehled As DataRow = ds_prehled.Tables("prehled").NewRow
                row_prehled.Item("Rok") = Letopocet
                row_prehled.Item("id_mo") = LicenceCisloMO
                ' kod_povol is the first five characters of the coupon code.
                row_prehled.Item("kod_povol") = Mid(dtPovol.Rows(p).Item("Kupon"), 1, 5)

                'vytvoreni reteezce kodu povolenky
                Dim PovolSvaz As String = "4" & LicenceCisloMO \ 1000

                ' The one-character string is compared with Integer cases, so it is converted to a
                ' number. A non-numeric character makes the conversion fail, and the Catch rejects
                ' the row.
                Select Case Mid(dtPovol.Rows(p).Item("Kupon"), 3, 1)
                    Case 1, 2, 6
                        PovolSvaz += "1"
                    Case 3, 4, 5, 7
                        PovolSvaz += "3"
                End Select

                Select Case Mid(dtPovol.Rows(p).Item("Kupon"), 1, 1)
                    Case 1, 2, 3, 4, 5, 6, 7
                        PovolSvaz += "US"
                    Case 8
                        PovolSvaz += "CS"
                    Case 9
                        PovolSvaz += "--"
                End Select

                row_prehled.Item("pov_svaz") = PovolSvaz
                ' Characters 8 to 12 of the coupon become the stamp number, e.g. "…12345" at those
                ' positions gives 12345.
                row_prehled.Item("cis_znamky") = CLng(Mid(dtPovol.Rows(p).Item("Kupon"), 8, 5))
                row_prehled.Item("jmeno") = "-"
                row_prehled.Item("prijmeni") = Mid(dtPovol.Rows(p).Item("Drzitel"), 1, 20)
                row_prehled.Item("bez_ulovku") = 0
                row_prehled.Item("logo") = "-"
                row_prehled.Item("kupon") = dtPovol.Rows(p).Item("Kupon")

                'doplneni tabulky prehled a update dat
                ds_prehled.Tables("prehled").Rows.Add(row_prehled)
                ' Writing every row at once means that RejectChanges in the Catch only drops the
                ' one row that failed. Earlier rows have already been saved and accepted.
                adpPrehled.Update(ds_prehled, "prehled")
                'zobrazeni informace o stavu ukoncovaci akce
                LabelPovolenky.Text = NumPovol - p
                LabelPovolenky.Refresh()

            Catch ex As Exception
                MsgBox("Nepodařilo se uložit informaci o povolence " & dtPovol.Rows(p).Item("Kupon") & " do tabulky prehled!" & vbCr & ex.ToString)
                ds_prehled.Tables("prehled").RejectChanges()
            End Try

        Next
        LabelPovolenky.Text = "Hotovo!"
        LabelPovolenky.Refresh()

        'export ulovku -----------------------------------------------------------
        Dim connectionCRS As New OleDbConnection()
        Dim connection As New OleDbConnection()
        connection.ConnectionString = Provider & DataSource

        ' Reads prehled back from the export file so that each catch can take the id_prehled
        ' stored for its coupon.
        Dim adpPrehlSel As New OleDbDataAdapter("SELECT * FROM prehled", connection)
        Dim dtPrehled As New DataTable
        adpPrehlSel.Fill(dtPrehled)

        Dim DataSourceCRS2 As String = "Data Source = " & AdresaDatabaze
        connectionCRS.ConnectionString = Provider & DataSourceCRS2

        Dim adpUlov As New OleDbDataAdapter("SELECT * FROM Ulovky Where Rok = ?", connectionCRS)
        adpUlov.SelectCommand.Parameters.Add("@Rok", OleDbType.Integer).Value = Letopocet
        Dim dtUlov As New DataTable
        adpUlov.Fill(dtUlov)

        'pripojeni datadapteru na sumar ve vystupni databazi SumareCRS
        Dim adpSumar As New OleDbDataAdapter("SELECT * FROM sumar", connection1)
        Dim ds_sumar As New DataSet
        adpSumar.Fill(ds_sumar, "sumar")
        Dim CommandBuilderSumar As New OleDbCommandBuilder(adpSumar)

        'spocitam pocet radek z CRS databaze
        NumPovol = dtUlov.Rows.Count

        p = 0
        ' p here counts rows from 1, unlike the 0-based loops, so the countdown label ends at 0.
        For Each row1 As DataRow In dtUlov.Rows
            p = p + 1

            ' Every prehled row with the same coupon gets the catch's rows. A coupon with no
            ' permit row writes nothing to sumar.
            Dim FoundRows() As DataRow = dtPrehled.Select("Kupon = '" & row1.Item("Kupon") & "'")
            For Each rowP As DataRow In FoundRows
                Try
                    'export documentu jako takoveho

                    'pridani radky jen s nulami
                    Dim row_sumar0 As DataRow = ds_sumar.Tables("sumar").NewRow
                    row_sumar0.Item("id_prehled") = rowP.Item("id_prehled")
                    row_sumar0.Item("cis_reviru") = row1.Item("Revir")
                    row_sumar0.Item("cis_podrev") = row1.Item("Podrevir")
                    row_sumar0.Item("index_ryby") = 0
                    row_sumar0.Item("ks") = 0
                    row_sumar0.Item("kg") = 0
                    row_sumar0.Item("doch") = row1.Item("Dochazky")
                    row_sumar0.Item("dat_straz") = ""
                    row_sumar0.Item("id_straz") = 0
                    row_sumar0.Item("kupon") = row1.Item("kupon")
                    ds_sumar.Tables("sumar").Rows.Add(row_sumar0)
                    adpSumar.Update(ds_sumar, "sumar")
                Catch ex As Exception
                    MsgBox("Nepodařilo se uložit informaci o úlovku z povolenky č. kuponu " & row1.Item("Kupon") & " do tabulky sumar!" & vbCr & ex.ToString)
                    ds_sumar.Tables("sumar").RejectChanges()
                End Try

                'ulovky podle ryb
                Dim FoundFish As String
                ' Each fish is found by column name: any column containing "KS" or "Ks" but not
                ' "Celkem". Dropping the last two characters gives the fish prefix, e.g. "KaprKS"
                ' becomes "Kapr", which is then used to read "KaprKS" and "KaprKG".
                For Each radek As DataColumn In dtUlov.Columns
                    If (radek.ToString.Contains("KS") = True Or radek.ToString.Contains("Ks") = True) AndAlso radek.ToString.Contains("Celkem") = False Then
                        FoundFish = radek.ToString.Substring(0, radek.ToString.Length - 2)

                        'neresim whitelist, pridam vsechno
                        If row1.Item(FoundFish & "KS") > 0 And row1.Item(FoundFish & "KG") > 0 Then
                            Dim FormatFish As String
                            Try
                                'pridani radky v tabulce sumar databaze SumareCRS
                                Dim row_sumar As DataRow = ds_sumar.Tables("sumar").NewRow
                                row_sumar.Item("id_prehled") = rowP.Item("id_prehled")
                                row_sumar.Item("cis_reviru") = row1.Item("Revir")
                                row_sumar.Item("cis_podrev") = row1.Item("Podrevir")
                                ' The prefix must be a member name of NazvyRyb. An unknown name
                                ' throws in Enum.Parse, and only that fish row is rejected.
                                row_sumar.Item("index_ryby") = DirectCast([Enum].Parse(GetType(NazvyRyb), FoundFish), NazvyRyb)
                                row_sumar.Item("ks") = row1.Item(FoundFish & "KS")
                                ' The weight is stored as text rounded to two decimals, e.g. 1.456
                                ' becomes 1.46, using the current culture's decimal separator.
                                FormatFish = Format(row1.Item(FoundFish & "KG"), "0.00")
                                row_sumar.Item("kg") = FormatFish
                                row_sumar.Item("doch") = 0
                                row_sumar.Item("dat_straz") = ""
                                row_sumar.Item("id_straz") = 0
                                row_sumar.Item("kupon") = row1.Item("kupon")
                                ds_sumar.Tables("sumar").Rows.Add(row_sumar)
                                adpSumar.Update(ds_sumar, "sumar")
                            Catch ex As Exception
                                MsgBox("Nepodařilo se uložit informaci o úlovku z povolenky č. kuponu " & row1.Item("Kupon") & " do tabulky sumar!" & vbCr & ex.ToString)
                                ds_sumar.Tables("sumar").RejectChanges()
                            End Try
                        End If
                    End If
                Next
            Next

            LabelUlovky.Text = NumPovol - p
            LabelUlovky.Refresh()
        Next
        LabelUlovky.Text = "Hotovo!"
        LabelUlovky.Refresh()

        'nahrani dat sumareCRS o kontrolach RS-----------------------------------------------------
        Dim connectionKontroly As New OleDbConnection()
        Dim DataSourceKontrolyRS = "Data Source = " & AdresaDatabaze
        connection1.ConnectionString = Provider & DataSource
        connectionKontroly.ConnectionString = Provider & DataSourceKontrolyRS

        ' Inspections are read from the source database through connectionUlovky, filtered to the
        ' same year.
        Dim adpPovolK As New OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE Rok = ?", connectionUlovky)
        adpPovolK.SelectCommand.Parameters.Add("@Rok", OleDbType.Integer).Value = Letopocet
        Dim dtKontroly As New DataTable
        adpPovolK.Fill(dtKontroly)

        'pripojeni datadapteru na sumar ve vystupni databazi SumareCRS
        Dim adpSumarK As New OleDbDataAdapter("SELECT * FROM sumar", connection1)
        Dim ds_sumarK As New DataSet
        adpSumarK.Fill(ds_sumarK, "sumar")
        Dim CommandBuilderSumarK As New OleDbCommandBuilder(adpSumarK)

        'spocitam pocet radek z CRS databaze
        Dim NumKontroly As Long = dtKontroly.Rows.Count

        For p = 0 To dtKontroly.Rows.Count - 1
            Try
                'pridani radky v tabulce sumar databaze SumareCRS
                Dim row_sumarK As DataRow = ds_sumarK.Tables("sumar").NewRow
                ' An inspection row has no permit: id_prehled 0, a twelve-zero coupon, and zero
                ' fish, weight and attendance. Only id_straz and dat_straz carry data.
                row_sumarK.Item("id_prehled") = 0
                row_sumarK.Item("cis_reviru") = CStr(dtKontroly.Rows(p).Item("Revir"))
                row_sumarK.Item("cis_podrev") = 0
                row_sumarK.Item("index_ryby") = 0
                row_sumarK.Item("ks") = 0
                row_sumarK.Item("kg") = 0
                row_sumarK.Item("doch") = 0
                row_sumarK.Item("id_straz") = CStr(dtKontroly.Rows(p).Item("CisloRS"))
                row_sumarK.Item("dat_straz") = CStr(dtKontroly.Rows(p).Item("Datum"))
                row_sumarK.Item("kupon") = "000000000000"
                ds_sumarK.Tables("sumar").Rows.Add(row_sumarK)
                adpSumarK.Update(ds_sumarK, "sumar")
            Catch ex As Exception
                MsgBox("Nepodařilo se uložit informaci o kontrole RS - číslo odznaku " & dtKontroly.Rows(p).Item("CisloRS") & " ze dne " & dtKontroly.Rows(p).Item("Datum") & " na revíru " & dtKontroly.Rows(p).Item("Revir") & "!" & vbCr & ex.ToString)
                ds_sumarK.Tables("sumar").RejectChanges()
            End Try

            LabelKontroly.Text = NumKontroly - p
            LabelKontroly.Refresh()
        Next
        LabelKontroly.Text = "Hotovo!"
        LabelKontroly.Refresh()

        ' Closing the form does not stop this handler. The code below still runs and fills
        ' InfoExport from the finished file.
        Me.Close()

        InfoExport.Show()
        Dim connectionInfo As New OleDbConnection()
        Dim StazenaDatabaze2 As String = "Data Source = " & StazenaDatabaze
        connectionInfo.ConnectionString = Provider & StazenaDatabaze2

        ' COUNT returns 0 on an empty prehled, which selects the "Nejsou data!" branch.
        Dim adpInfoPov As New OleDbDataAdapter("SELECT COUNT(id_prehled) AS Pocet FROM prehled", connectionInfo)
        Dim dtInfoPov As New DataTable
        adpInfoPov.Fill(dtInfoPov)
        If dtInfoPov.Rows(0).Item("Pocet") > 0 Then
            InfoExport.LabelPovolenky.Text = dtInfoPov.Rows(0).Item("Pocet")
        Else
            InfoExport.LabelPovolenky.Text = "Nejsou data!"
        End If

        dtInfoPov.Clear()
        adpInfoPov.Dispose()

        'sumar ulovku
        adpInfoPov = New OleDbDataAdapter("SELECT SUM(kg) AS Kila, SUM(ks) AS Kusy, SUM(doch) AS Dochazky, " &
                                          "(SELECT COUNT(id_straz) FROM sumar WHERE id_straz <> '0') As Kontroly " &
                                          "FROM sumar", connectionInfo)
        dtInfoPov = New DataTable

        Try
            adpInfoPov.Fill(dtInfoPov)
            InfoExport.LabelUlovkyKG.Text = Format(dtInfoPov.Rows(0).Item("Kila"), "0")
            InfoExport.LabelUlovkyKS.Text = dtInfoPov.Rows(0).Item("Kusy")
            InfoExport.LabelDochazky.Text = dtInfoPov.Rows(0).Item("Dochazky")
            InfoExport.LabelKontrolyRS.Text = dtInfoPov.Rows(0).Item("Kontroly")
        Catch ex As Exception
            InfoExport.LabelUlovkyKG.Text = "Nejsou data!"
            InfoExport.LabelUlovkyKS.Text = "Nejsou data!"
            InfoExport.LabelDochazky.Text = "Nejsou data!"
            InfoExport.LabelKontrolyRS.Text = "Nejsou data!"
        End Try
        ' Members and guards are never exported by this form, so these labels are fixed.
        InfoExport.LabelCleni.Text = "Neexportuje se"
        InfoExport.LabelCleniRS.Text = "Neexportuje se"
    End Sub

    ''' <summary>
    ''' Shows the licence number, user and year that the export will use, before the user starts it.
    ''' </summary>
    Private Sub ExportCRSPraha_Load(sender As Object, e As EventArgs) Handles Me.Load
        LabelCisloMO.Text = LicenceCisloMO
        LabelUzivatel.Text = LicenceUzivatel
        LabelRok.Text = Letopocet
    End Sub
End Class
