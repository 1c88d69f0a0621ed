' Copies member cards from the Jet database at AdresaExternichDat into the one at AdresaDatabaze,
' adding only cards whose Legitimace value is not already in the target. Both Cleni tables are
' read in full through OLEDB adapters. The target goes into a DataSet that is later written back,
' and the source goes into a plain DataTable that is only read. Each missing card is built as a
' new target row, field by field, and saved at once with its own Update call, so cards already
' saved stay saved if a later one fails. Progress and failures are appended to TextBox1, and
' ZmenyClenu1 runs once the pass ends.
Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's thread and blocks it until done, so nothing repaints unless refreshed by
    ''' hand. Both files must hold a Cleni table with every column copied below.
    ''' </summary>
    Private Sub DoplnCleny()

        TextBox1.Text += vbCrLf & "Karty členů - probíhá doplňování nových ..."
        ' Forces the status line to paint before the long blocking loads start; otherwise it would
        ' only appear when the method ends.
        TextBox1.Refresh()

        Dim i, j, AutoNalezen As Long
        Dim data As New OleDbConnection
        Dim data1 As New OleDbConnection
        Dim radek As DataRow
        Dim data_provider, databaze, data_source As String

        ' Both connection strings use the same Jet 4.0 provider and differ only in the file.
        ' Neither connection is opened explicitly, because Fill and Update open a closed
        ' connection themselves and close it again afterwards.
        data_provider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        databaze = "Data Source = " & AdresaExternichDat
        data_source = "Data Source = " & AdresaDatabaze
        data.ConnectionString = data_provider & databaze
        data1.ConnectionString = data_provider & data_source

        ' The target table is kept in a DataSet under the name "Cleni" because adapter1.Update
        ' later writes back that same named table, and every lookup below uses this name.
        Dim adapter1 As New OleDbDataAdapter("SELECT * FROM Cleni", data1)
        Dim myDataSet1 As New DataSet
        adapter1.Fill(myDataSet1, "Cleni")

        ' The source rows are only read, so a standalone DataTable is enough and no command
        ' builder is attached to this adapter.
        Dim adapter As New OleDbDataAdapter("SELECT * FROM Cleni", data)
        Dim myData As New DataTable
        adapter.Fill(myData)

        ' The builder derives the INSERT that adapter1.Update sends from the columns of adapter1's
        ' SELECT. It must exist before the first Update, which would otherwise have no insert
        ' command for the added rows.
        Dim commandBuilder As New OleDbCommandBuilder(adapter1)

        ' ii counts cards actually written to the target, not cards attempted.
        Dim ii As Long
        ii = 0
        ' Outer loop over source cards; an empty source table skips it and the summary reports 0.
        For i = 0 To myData.Rows.Count - 1 'aktuální záznamy
            AutoNalezen = 0
            ' Linear scan of the target rows, so the cost grows with source count times target
            ' count. Rows added earlier in this run are part of the scanned table, so a repeated
            ' Legitimace in the source is found and skipped. For example, with source cards A, B,
            ' A and an empty target, A and B are added and the second A is not.
            For j = 0 To myDataSet1.Tables("Cleni").Rows.Count - 1 'archivní záznamy
                ' The match uses only Legitimace; the other fields of a card that already exists
                ' are never compared or updated here.
                If myDataSet1.Tables("Cleni").Rows(j)("Legitimace") = myData.Rows(i)("Legitimace") Then
                    AutoNalezen = 1
                    Exit For
                End If
            Next j
            ' AutoNalezen is still 0 only if the scan ran to the end without a match.
            If AutoNalezen = 0 Then
                ' NewRow takes the target table's schema but stays detached until Rows.Add, so
                ' filling its fields changes nothing in the table yet.
                radek = myDataSet1.Tables("Cleni").NewRow()

                ' Each value column is copied together with its Cas-prefixed companion, and every
                ' assignment indexes both tables by column name. These lines are outside the Try,
                ' so a column missing in either file, or a value the target column cannot hold,
                ' raises out of the whole method and skips the summary and ZmenyClenu1.
                radek("Legitimace") = myData.Rows(i)("Legitimace")
                radek("TitulPred") = myData.Rows(i)("TitulPred")
                radek("CasTitulPred") = myData.Rows(i)("CasTitulPred")
                radek("Jmeno") = myData.Rows(i)("Jmeno")
                radek("CasJmeno") = myData.Rows(i)("CasJmeno")
                radek("Prijmeni") = myData.Rows(i)("Prijmeni")
                radek("CasPrijmeni") = myData.Rows(i)("CasPrijmeni")
                radek("TitulZa") = myData.Rows(i)("TitulZa")
                radek("CasTitulZa") = myData.Rows(i)("CasTitulZa")
                radek("DatumNarozeni") = myData.Rows(i)("DatumNarozeni")
                radek("CasDatumNarozeni") = myData.Rows(i)("CasDatumNarozeni")

                ' The per-year columns are copied for the years 2014 through 2025 only, one value
                ' and Cas pair per year; columns for any other year are not transferred.
                radek("Skupina2014") = myData.Rows(i)("Skupina2014")
                radek("CasSkupina2014") = myData.Rows(i)("CasSkupina2014")
                radek("Skupina2015") = myData.Rows(i)("Skupina2015")
                radek("CasSkupina2015") = myData.Rows(i)("CasSkupina2015")
                radek("Skupina2016") = myData.Rows(i)("Skupina2016")
                radek("CasSkupina2016") = myData.Rows(i)("CasSkupina2016")
                radek("Skupina2017") = myData.Rows(i)("Skupina2017")
                radek("CasSkupina2017") = myData.Rows(i)("CasSkupina2017")
                radek("Skupina2018") = myData.Rows(i)("Skupina2018")
                radek("CasSkupina2018") = myData.Rows(i)("CasSkupina2018")
                radek("Skupina2019") = myData.Rows(i)("Skupina2019")
                radek("CasSkupina2019") = myData.Rows(i)("CasSkupina2019")

                radek("Skupina2020") = myData.Rows(i)("Skupina2020")
                radek("CasSkupina2020") = myData.Rows(i)("CasSkupina2020")
                radek("Skupina2021") = myData.Rows(i)("Skupina2021")
                radek("CasSkupina2021") = myData.Rows(i)("CasSkupina2021")
                radek("Skupina2022") = myData.Rows(i)("Skupina2022")
                radek("CasSkupina2022") = myData.Rows(i)("CasSkupina2022")
                radek("Skupina2023") = myData.Rows(i)("Skupina2023")
                radek("CasSkupina2023") = myData.Rows(i)("CasSkupina2023")
                radek("Skupina2024") = myData.Rows(i)("Skupina2024")
                radek("CasSkupina2024") = myData.Rows(i)("CasSkupina2024")
                radek("Skupina2025") = myData.Rows(i)("Skupina2025")
                radek("CasSkupina2025") = myData.Rows(i)("CasSkupina2025")

                radek("VekovaSkupina2014") = myData.Rows(i)("VekovaSkupina2014")
                radek("CasVekovaSkupina2014") = myData.Rows(i)("CasVekovaSkupina2014")
                radek("VekovaSkupina2015") = myData.Rows(i)("VekovaSkupina2015")
                radek("CasVekovaSkupina2015") = myData.Rows(i)("CasVekovaSkupina2015")
                radek("VekovaSkupina2016") = myData.Rows(i)("VekovaSkupina2016")
                radek("CasVekovaSkupina2016") = myData.Rows(i)("CasVekovaSkupina2016")
                radek("VekovaSkupina2017") = myData.Rows(i)("VekovaSkupina2017")
                radek("CasVekovaSkupina2017") = myData.Rows(i)("CasVekovaSkupina2017")
                radek("VekovaSkupina2018") = myData.Rows(i)("VekovaSkupina2018")
                radek("CasVekovaSkupina2018") = myData.Rows(i)("CasVekovaSkupina2018")
                radek("VekovaSkupina2019") = myData.Rows(i)("VekovaSkupina2019")
                radek("CasVekovaSkupina2019") = myData.Rows(i)("CasVekovaSkupina2019")
                radek("VekovaSkupina2020") = myData.Rows(i)("VekovaSkupina2020")
                radek("CasVekovaSkupina2020") = myData.Rows(i)("CasVekovaSkupina2020")
                radek("VekovaSkupina2021") = myData.Rows(i)("VekovaSkupina2021")
                radek("CasVekovaSkupina2021") = myData.Rows(i)("CasVekovaSkupina2021")
                radek("VekovaSkupina2022") = myData.Rows(i)("VekovaSkupina2022")
                radek("CasVekovaSkupina2022") = myData.Rows(i)("CasVekovaSkupina2022")
                radek("VekovaSkupina2023") = myData.Rows(i)("VekovaSkupina2023")
                radek("CasVekovaSkupina2023") = myData.Rows(i)("CasVekovaSkupina2023")
                radek("VekovaSkupina2024") = myData.Rows(i)("VekovaSkupina2024")
                radek("CasVekovaSkupina2024") = myData.Rows(i)("CasVekovaSkupina2024")
                radek("VekovaSkupina2025") = myData.Rows(i)("VekovaSkupina2025")
                radek("CasVekovaSkupina2025") = myData.Rows(i)("CasVekovaSkupina2025")

                radek("StavClenstvi2014") = myData.Rows(i)("StavClenstvi2014")
                radek("CasStavClenstvi2014") = myData.Rows(i)("CasStavClenstvi2014")
                radek("StavClenstvi2015") = myData.Rows(i)("StavClenstvi2015")
                radek("CasStavClenstvi2015") = myData.Rows(i)("CasStavClenstvi2015")
                radek("StavClenstvi2016") = myData.Rows(i)("StavClenstvi2016")
                radek("CasStavClenstvi2016") = myData.Rows(i)("CasStavClenstvi2016")
                radek("StavClenstvi2017") = myData.Rows(i)("StavClenstvi2017")
                radek("CasStavClenstvi2017") = myData.Rows(i)("CasStavClenstvi2017")
                radek("StavClenstvi2018") = myData.Rows(i)("StavClenstvi2018")
                radek("CasStavClenstvi2018") = myData.Rows(i)("CasStavClenstvi2018")
                radek("StavClenstvi2019") = myData.Rows(i)("StavClenstvi2019")
                radek("CasStavClenstvi2019") = myData.Rows(i)("CasStavClenstvi2019")

                radek("StavClenstvi2020") = myData.Rows(i)("StavClenstvi2020")
                radek("CasStavClenstvi2020") = myData.Rows(i)("CasStavClenstvi2020")
                radek("StavClenstvi2021") = myData.Rows(i)("StavClenstvi2021")
                radek("CasStavClenstvi2021") = myData.Rows(i)("CasStavClenstvi2021")
                radek("StavClenstvi2022") = myData.Rows(i)("StavClenstvi2022")
                radek("CasStavClenstvi2022") = myData.Rows(i)("CasStavClenstvi2022")
                radek("StavClenstvi2023") = myData.Rows(i)("StavClenstvi2023")
                radek("CasStavClenstvi2023") = myData.Rows(i)("CasStavClenstvi2023")
                radek("StavClenstvi2024") = myData.Rows(i)("StavClenstvi2024")
                radek("CasStavClenstvi2024") = myData.Rows(i)("CasStavClenstvi2024")
                radek("StavClenstvi2025") = myData.Rows(i)("StavClenstvi2025")
                radek("CasStavClenstvi2025") = myData.Rows(i)("CasStavClenstvi2025")

                radek("ClenOdRoku") = myData.Rows(i)("ClenOdRoku")
                radek("CasClenOdRoku") = myData.Rows(i)("CasClenOdRoku")

                radek("BrigadniVyuziti") = myData.Rows(i)("BrigadniVyuziti")
                radek("CasBrigadniVyuziti") = myData.Rows(i)("CasBrigadniVyuziti")
                radek("BrigadniOmezeni2014") = myData.Rows(i)("BrigadniOmezeni2014")
                radek("CasBrigadniOmezeni2014") = myData.Rows(i)("CasBrigadniOmezeni2014")
                radek("BrigadniOmezeni2015") = myData.Rows(i)("BrigadniOmezeni2015")
                radek("CasBrigadniOmezeni2015") = myData.Rows(i)("CasBrigadniOmezeni2015")
                radek("BrigadniOmezeni2016") = myData.Rows(i)("BrigadniOmezeni2016")
                radek("CasBrigadniOmezeni2016") = myData.Rows(i)("CasBrigadniOmezeni2016")
                radek("BrigadniOmezeni2017") = myData.Rows(i)("BrigadniOmezeni2017")
                radek("CasBrigadniOmezeni2017") = myData.Rows(i)("CasBrigadniOmezeni2017")
                radek("BrigadniOmezeni2018") = myData.Rows(i)("BrigadniOmezeni2018")
                radek("CasBrigadniOmezeni2018") = myData.Rows(i)("CasBrigadniOmezeni2018")
                radek("BrigadniOmezeni2019") = myData.Rows(i)("BrigadniOmezeni2019")
                radek("CasBrigadniOmezeni2019") = myData.Rows(i)("CasBrigadniOmezeni2019")

                radek("BrigadniOmezeni2020") = myData.Rows(i)("BrigadniOmezeni2020")
                radek("CasBrigadniOmezeni2020") = myData.Rows(i)("CasBrigadniOmezeni2020")
                radek("BrigadniOmezeni2021") = myData.Rows(i)("BrigadniOmezeni2021")
                radek("CasBrigadniOmezeni2021") = myData.Rows(i)("CasBrigadniOmezeni2021")
                radek("BrigadniOmezeni2022") = myData.Rows(i)("BrigadniOmezeni2022")
                radek("CasBrigadniOmezeni2022") = myData.Rows(i)("CasBrigadniOmezeni2022")
                radek("BrigadniOmezeni2023") = myData.Rows(i)("BrigadniOmezeni2023")
                radek("CasBrigadniOmezeni2023") = myData.Rows(i)("CasBrigadniOmezeni2023")
                radek("BrigadniOmezeni2024") = myData.Rows(i)("BrigadniOmezeni2024")
                radek("CasBrigadniOmezeni2024") = myData.Rows(i)("CasBrigadniOmezeni2024")
                radek("BrigadniOmezeni2025") = myData.Rows(i)("BrigadniOmezeni2025")
                radek("CasBrigadniOmezeni2025") = myData.Rows(i)("CasBrigadniOmezeni2025")

                radek("Email") = myData.Rows(i)("Email")
                radek("CasEmail") = myData.Rows(i)("CasEmail")
                radek("Telefon") = myData.Rows(i)("Telefon")
                radek("CasTelefon") = myData.Rows(i)("CasTelefon")
                radek("Ulice") = myData.Rows(i)("Ulice")
                radek("CasUlice") = myData.Rows(i)("CasUlice")
                radek("CP") = myData.Rows(i)("CP")
                radek("CasCP") = myData.Rows(i)("CasCP")
                radek("Mesto") = myData.Rows(i)("Mesto")
                radek("CasMesto") = myData.Rows(i)("CasMesto")
                radek("PSC") = myData.Rows(i)("PSC")
                radek("CasPSC") = myData.Rows(i)("CasPSC")
                radek("PlatceBrigad") = myData.Rows(i)("PlatceBrigad")
                radek("CasPlatceBrigad") = myData.Rows(i)("CasPlatceBrigad")
                radek("Zena") = myData.Rows(i)("Zena")
                radek("CasZena") = myData.Rows(i)("CasZena")
                radek("Znacka") = myData.Rows(i)("Znacka")
                radek("CasZnacka") = myData.Rows(i)("CasZnacka")
                radek("ListekVydal") = myData.Rows(i)("ListekVydal")
                radek("CasListekVydal") = myData.Rows(i)("CasListekVydal")
                radek("ListekCislo") = myData.Rows(i)("ListekCislo")
                radek("CasListekCislo") = myData.Rows(i)("CasListekCislo")
                radek("ListekPlatnost") = myData.Rows(i)("ListekPlatnost")
                radek("CasListekPlatnost") = myData.Rows(i)("CasListekPlatnost")

                radek("Znamka2014") = myData.Rows(i)("Znamka2014")
                radek("CasZnamka2014") = myData.Rows(i)("CasZnamka2014")
                radek("Znamka2015") = myData.Rows(i)("Znamka2015")
                radek("CasZnamka2015") = myData.Rows(i)("CasZnamka2015")
                radek("Znamka2016") = myData.Rows(i)("Znamka2016")
                radek("CasZnamka2016") = myData.Rows(i)("CasZnamka2016")
                radek("Znamka2017") = myData.Rows(i)("Znamka2017")
                radek("CasZnamka2017") = myData.Rows(i)("CasZnamka2017")
                radek("Znamka2018") = myData.Rows(i)("Znamka2018")
                radek("CasZnamka2018") = myData.Rows(i)("CasZnamka2018")
                radek("Znamka2019") = myData.Rows(i)("Znamka2019")
                radek("CasZnamka2019") = myData.Rows(i)("CasZnamka2019")

                radek("Znamka2020") = myData.Rows(i)("Znamka2020")
                radek("CasZnamka2020") = myData.Rows(i)("CasZnamka2020")
                radek("Znamka2021") = myData.Rows(i)("Znamka2021")
                radek("CasZnamka2021") = myData.Rows(i)("CasZnamka2021")
                radek("Znamka2022") = myData.Rows(i)("Znamka2022")
                radek("CasZnamka2022") = myData.Rows(i)("CasZnamka2022")
                radek("Znamka2023") = myData.Rows(i)("Znamka2023")
                radek("CasZnamka2023") = myData.Rows(i)("CasZnamka2023")
                radek("Znamka2024") = myData.Rows(i)("Znamka2024")
                radek("CasZnamka2024") = myData.Rows(i)("CasZnamka2024")
                radek("Znamka2025") = myData.Rows(i)("Znamka2025")
                radek("CasZnamka2025") = myData.Rows(i)("CasZnamka2025")

                radek("Upozorneni") = myData.Rows(i)("Upozorneni")
                radek("CasUpozorneni") = myData.Rows(i)("CasUpozorneni")

                radek("GDPR") = myData.Rows(i)("GDPR")
                radek("CasGDPR") = myData.Rows(i)("CasGDPR")
                radek("GDPRplus") = myData.Rows(i)("GDPRplus")
                radek("CasGDPRplus") = myData.Rows(i)("CasGDPRplus")

                ' If Add or Update throws, the card is logged, dropped from the table and not counted
                ' in ii, and the loop moves on to the next external card.
                Try
                    ' Rows.Add attaches the row in the Added state, and it can already throw here,
                    ' for example on a constraint in the target table's schema.
                    myDataSet1.Tables("Cleni").Rows.Add(radek)
                    ' Updating after every row sends only this card's pending insert, and the
                    ' adapter then accepts the change, so the table holds no pending rows when the
                    ' next card starts.
                    adapter1.Update(myDataSet1, "Cleni")
                    ' Reached only when both Add and Update succeeded. For example, with 5 source
                    ' cards, 3 already in the target and 1 of the other 2 failing in Update, ii
                    ' ends at 1.
                    ii = ii + 1
                Catch ex As Exception
                    ' Earlier rows were already accepted, so RejectChanges here removes only this
                    ' card's row, if Add had attached it, and a later Update will not resend it.
                    myDataSet1.Tables("Cleni").RejectChanges()
                    ' Appended without a Refresh, so the message shows on screen only at the next
                    ' Refresh after the loop.
                    TextBox1.Text += vbCrLf & "Karty členů - kartu " & myData.Rows(i)("Legitimace").ToString() & " nelze doplnit: " & ex.Message
                End Try

            End If

        Next i
        ' The count covers saved cards only; cards skipped as existing and cards that failed are
        ' not included.
        TextBox1.Text += vbCrLf & "Karty členů - doplněno " & ii & " karet"
        TextBox1.Refresh()
        ' Called after every source card has been handled, with all successful inserts already
        ' written to the target file.
        ZmenyClenu1()

    End Sub

End Class
