' Replaces the contents of the local Cleni table with the member records from an external Jet
' database file, and reports progress and errors in TextBox1. NahrajCleny first reads the whole
' external table into memory, then empties the local table, then loads it again so the local
' column layout is available. It then copies each source row field by field into a new local row
' and saves that row on its own. The external path comes from the AdresaExternichDat field and the
' local path from AdresaDatabaze, so both must be set before the method is called.
Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the external database file. It is used only to build the Data Source part of the
    ''' first connection string, so it must hold a valid file path before NahrajCleny runs.
    ''' </summary>
    Dim AdresaExternichDat As String

    ''' <summary>
    ''' Runs on the form's thread from start to end and blocks the form while it works. The text it
    ''' adds to TextBox1 is its only output. If the read of the external file, the DELETE or the
    ''' reload of the local table fails, the exception leaves this method.
    ''' </summary>
    Private Sub NahrajCleny()
        ' Zero-based index into DtT. The error message shows j + 1, so the first source record is
        ' reported as record 1.
        Dim j As Long
        Dim Provider, CestaEx, CestaDb As String
        ' With As New, each name in this Dim gets its own connection object. One points at the
        ' external file and the other at the local database, and neither is opened explicitly.
        Dim objconn, objconn2 As New OleDbConnection()

        ' The text is appended rather than replaced, so messages from earlier steps stay visible
        ' above it.
        TextBox1.Text = TextBox1.Text & vbCrLf & "Karty členů - probíhá načítání ..."
        ' Refresh repaints the box at once. The loop below keeps the UI thread busy, so without it
        ' the message would only appear after the method ends.
        TextBox1.Refresh()

        ' Both connection strings use the same Jet 4.0 provider, so both the source file and the
        ' target file must be in a format that this provider opens.
        Provider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        CestaEx = "Data Source = " & AdresaExternichDat
        CestaDb = "Data Source = " & AdresaDatabaze
        objconn.ConnectionString = Provider & CestaEx
        objconn2.ConnectionString = Provider & CestaDb

        ' SELECT * loads the whole external table into DtT in one call. Every later read of source
        ' data comes from this in-memory copy, not from the file.
        Dim DaT As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM Cleni", objconn)
        Dim DtT As DataTable = New DataTable
        DaT.Fill(DtT)

        ' Fill is used here only to execute the DELETE. It opens and closes objconn2 itself and
        ' returns no rows. The external file has already been read at the step above, so a source
        ' that cannot be read stops the method before the local table is emptied.
        Dim MyCmd As New OleDbDataAdapter("DELETE * FROM Cleni", objconn2)
        Dim MySet As New DataSet()
        MyCmd.Fill(MySet, "Cleni")

        ' After the DELETE this Fill returns no rows but still builds the columns of the local
        ' table. NewRow needs those columns to exist before any value can be assigned.
        MyCmd = New OleDbDataAdapter("SELECT * FROM Cleni", objconn2)
        MySet = New DataSet()
        MyCmd.Fill(MySet, "Cleni")

        ' The builder derives the INSERT command from this adapter's SELECT. Update at the end of
        ' the loop uses that command without it being named again.
        Dim sqlCB As New OleDbCommandBuilder(MyCmd)
        Dim NewRow As DataRow
        ' Counts only the rows that were saved. For example, with 120 source rows of which 2 fail,
        ' the final message reports 118, and the two failures appear above it as separate lines.
        Dim Vedle As Long : Vedle = 0

        ' If the source table is empty, the upper bound is -1 and the loop does not run. The local
        ' table then stays empty, and the final message reports 0.
        For j = 0 To DtT.Rows.Count - 1
            ' The new row follows the layout of the local table and stays detached until Rows.Add.
            ' Every column it should receive is assigned explicitly below.
            NewRow = MySet.Tables("Cleni").NewRow
            ' Values are copied unchanged, including DBNull, and each data column is copied
            ' together with its Cas column. These assignments are outside the Try, so a column
            ' name missing from either table ends the whole method with an exception. That happens
            ' after the local table has already been emptied, and the error is not reported per
            ' row.
            NewRow("Legitimace") = DtT.Rows(j)("Legitimace")
            NewRow("TitulPred") = DtT.Rows(j)("TitulPred")
            NewRow("CasTitulPred") = DtT.Rows(j)("CasTitulPred")
            NewRow("Jmeno") = DtT.Rows(j)("Jmeno")
            NewRow("CasJmeno") = DtT.Rows(j)("CasJmeno")
            NewRow("Prijmeni") = DtT.Rows(j)("Prijmeni")
            NewRow("CasPrijmeni") = DtT.Rows(j)("CasPrijmeni")
            NewRow("TitulZa") = DtT.Rows(j)("TitulZa")
            NewRow("CasTitulZa") = DtT.Rows(j)("CasTitulZa")
            NewRow("DatumNarozeni") = DtT.Rows(j)("DatumNarozeni")
            NewRow("CasDatumNarozeni") = DtT.Rows(j)("CasDatumNarozeni")
            NewRow("Skupina2014") = DtT.Rows(j)("Skupina2014")
            NewRow("CasSkupina2014") = DtT.Rows(j)("CasSkupina2014")
            NewRow("Skupina2015") = DtT.Rows(j)("Skupina2015")
            NewRow("CasSkupina2015") = DtT.Rows(j)("CasSkupina2015")
            NewRow("Skupina2016") = DtT.Rows(j)("Skupina2016")
            NewRow("CasSkupina2016") = DtT.Rows(j)("CasSkupina2016")
            NewRow("Skupina2017") = DtT.Rows(j)("Skupina2017")
            NewRow("CasSkupina2017") = DtT.Rows(j)("CasSkupina2017")
            NewRow("Skupina2018") = DtT.Rows(j)("Skupina2018")
            NewRow("CasSkupina2018") = DtT.Rows(j)("CasSkupina2018")
            NewRow("Skupina2019") = DtT.Rows(j)("Skupina2019")
            NewRow("CasSkupina2019") = DtT.Rows(j)("CasSkupina2019")
            NewRow("Skupina2020") = DtT.Rows(j)("Skupina2020")
            NewRow("CasSkupina2020") = DtT.Rows(j)("CasSkupina2020")
            NewRow("Skupina2021") = DtT.Rows(j)("Skupina2021")
            NewRow("CasSkupina2021") = DtT.Rows(j)("CasSkupina2021")
            NewRow("Skupina2022") = DtT.Rows(j)("Skupina2022")
            NewRow("CasSkupina2022") = DtT.Rows(j)("CasSkupina2022")
            NewRow("Skupina2023") = DtT.Rows(j)("Skupina2023")
            NewRow("CasSkupina2023") = DtT.Rows(j)("CasSkupina2023")
            NewRow("Skupina2024") = DtT.Rows(j)("Skupina2024")
            NewRow("CasSkupina2024") = DtT.Rows(j)("CasSkupina2024")
            NewRow("Skupina2025") = DtT.Rows(j)("Skupina2025")
            NewRow("CasSkupina2025") = DtT.Rows(j)("CasSkupina2025")
            NewRow("VekovaSkupina2014") = DtT.Rows(j)("VekovaSkupina2014")
            NewRow("CasVekovaSkupina2014") = DtT.Rows(j)("CasVekovaSkupina2014")
            NewRow("VekovaSkupina2015") = DtT.Rows(j)("VekovaSkupina2015")
            NewRow("CasVekovaSkupina2015") = DtT.Rows(j)("CasVekovaSkupina2015")
            NewRow("VekovaSkupina2016") = DtT.Rows(j)("VekovaSkupina2016")
            NewRow("CasVekovaSkupina2016") = DtT.Rows(j)("CasVekovaSkupina2016")
            NewRow("VekovaSkupina2017") = DtT.Rows(j)("VekovaSkupina2017")
            NewRow("CasVekovaSkupina2017") = DtT.Rows(j)("CasVekovaSkupina2017")
            NewRow("VekovaSkupina2018") = DtT.Rows(j)("VekovaSkupina2018")
            NewRow("CasVekovaSkupina2018") = DtT.Rows(j)("CasVekovaSkupina2018")
            NewRow("VekovaSkupina2019") = DtT.Rows(j)("VekovaSkupina2019")
            NewRow("CasVekovaSkupina2019") = DtT.Rows(j)("CasVekovaSkupina2019")
            NewRow("VekovaSkupina2020") = DtT.Rows(j)("VekovaSkupina2020")
            NewRow("CasVekovaSkupina2020") = DtT.Rows(j)("CasVekovaSkupina2020")
            NewRow("VekovaSkupina2021") = DtT.Rows(j)("VekovaSkupina2021")
            NewRow("CasVekovaSkupina2021") = DtT.Rows(j)("CasVekovaSkupina2021")
            NewRow("VekovaSkupina2022") = DtT.Rows(j)("VekovaSkupina2022")
            NewRow("CasVekovaSkupina2022") = DtT.Rows(j)("CasVekovaSkupina2022")
            NewRow("VekovaSkupina2023") = DtT.Rows(j)("VekovaSkupina2023")
            NewRow("CasVekovaSkupina2023") = DtT.Rows(j)("CasVekovaSkupina2023")
            NewRow("VekovaSkupina2024") = DtT.Rows(j)("VekovaSkupina2024")
            NewRow("CasVekovaSkupina2024") = DtT.Rows(j)("CasVekovaSkupina2024")
            NewRow("VekovaSkupina2025") = DtT.Rows(j)("VekovaSkupina2025")
            NewRow("CasVekovaSkupina2025") = DtT.Rows(j)("CasVekovaSkupina2025")
            NewRow("StavClenstvi2014") = DtT.Rows(j)("StavClenstvi2014")
            NewRow("CasStavClenstvi2014") = DtT.Rows(j)("CasStavClenstvi2014")
            NewRow("StavClenstvi2015") = DtT.Rows(j)("StavClenstvi2015")
            NewRow("CasStavClenstvi2015") = DtT.Rows(j)("CasStavClenstvi2015")
            NewRow("StavClenstvi2016") = DtT.Rows(j)("StavClenstvi2016")
            NewRow("CasStavClenstvi2016") = DtT.Rows(j)("CasStavClenstvi2016")
            NewRow("StavClenstvi2017") = DtT.Rows(j)("StavClenstvi2017")
            NewRow("CasStavClenstvi2017") = DtT.Rows(j)("CasStavClenstvi2017")
            NewRow("StavClenstvi2018") = DtT.Rows(j)("StavClenstvi2018")
            NewRow("CasStavClenstvi2018") = DtT.Rows(j)("CasStavClenstvi2018")
            NewRow("StavClenstvi2019") = DtT.Rows(j)("StavClenstvi2019")
            NewRow("CasStavClenstvi2019") = DtT.Rows(j)("CasStavClenstvi2019")
            NewRow("StavClenstvi2020") = DtT.Rows(j)("StavClenstvi2020")
            NewRow("CasStavClenstvi2020") = DtT.Rows(j)("CasStavClenstvi2020")
            NewRow("StavClenstvi2021") = DtT.Rows(j)("StavClenstvi2021")
            NewRow("CasStavClenstvi2021") = DtT.Rows(j)("CasStavClenstvi2021")
            NewRow("StavClenstvi2022") = DtT.Rows(j)("StavClenstvi2022")
            NewRow("CasStavClenstvi2022") = DtT.Rows(j)("CasStavClenstvi2022")
            NewRow("StavClenstvi2023") = DtT.Rows(j)("StavClenstvi2023")
            NewRow("CasStavClenstvi2023") = DtT.Rows(j)("CasStavClenstvi2023")
            NewRow("StavClenstvi2024") = DtT.Rows(j)("StavClenstvi2024")
            NewRow("CasStavClenstvi2024") = DtT.Rows(j)("CasStavClenstvi2024")
            NewRow("StavClenstvi2025") = DtT.Rows(j)("StavClenstvi2025")
            NewRow("CasStavClenstvi2025") = DtT.Rows(j)("CasStavClenstvi2025")
            NewRow("ClenOdRoku") = DtT.Rows(j)("ClenOdRoku")
            NewRow("CasClenOdRoku") = DtT.Rows(j)("CasClenOdRoku")
            NewRow("BrigadniVyuziti") = DtT.Rows(j)("BrigadniVyuziti")
            NewRow("CasBrigadniVyuziti") = DtT.Rows(j)("CasBrigadniVyuziti")
            NewRow("BrigadniOmezeni2014") = DtT.Rows(j)("BrigadniOmezeni2014")
            NewRow("CasBrigadniOmezeni2014") = DtT.Rows(j)("CasBrigadniOmezeni2014")
            NewRow("BrigadniOmezeni2015") = DtT.Rows(j)("BrigadniOmezeni2015")
            NewRow("CasBrigadniOmezeni2015") = DtT.Rows(j)("CasBrigadniOmezeni2015")
            NewRow("BrigadniOmezeni2016") = DtT.Rows(j)("BrigadniOmezeni2016")
            NewRow("CasBrigadniOmezeni2016") = DtT.Rows(j)("CasBrigadniOmezeni2016")
            NewRow("BrigadniOmezeni2017") = DtT.Rows(j)("BrigadniOmezeni2017")
            NewRow("CasBrigadniOmezeni2017") = DtT.Rows(j)("CasBrigadniOmezeni2017")
            NewRow("BrigadniOmezeni2018") = DtT.Rows(j)("BrigadniOmezeni2018")
            NewRow("CasBrigadniOmezeni2018") = DtT.Rows(j)("CasBrigadniOmezeni2018")
            NewRow("BrigadniOmezeni2019") = DtT.Rows(j)("BrigadniOmezeni2019")
            NewRow("CasBrigadniOmezeni2019") = DtT.Rows(j)("CasBrigadniOmezeni2019")
            NewRow("BrigadniOmezeni2020") = DtT.Rows(j)("BrigadniOmezeni2020")
            NewRow("CasBrigadniOmezeni2020") = DtT.Rows(j)("CasBrigadniOmezeni2020")
            NewRow("BrigadniOmezeni2021") = DtT.Rows(j)("BrigadniOmezeni2021")
            NewRow("CasBrigadniOmezeni2021") = DtT.Rows(j)("CasBrigadniOmezeni2021")
            NewRow("BrigadniOmezeni2022") = DtT.Rows(j)("BrigadniOmezeni2022")
            NewRow("CasBrigadniOmezeni2022") = DtT.Rows(j)("CasBrigadniOmezeni2022")
            NewRow("BrigadniOmezeni2023") = DtT.Rows(j)("BrigadniOmezeni2023")
            NewRow("CasBrigadniOmezeni2023") = DtT.Rows(j)("CasBrigadniOmezeni2023")
            NewRow("BrigadniOmezeni2024") = DtT.Rows(j)("BrigadniOmezeni2024")
            NewRow("CasBrigadniOmezeni2024") = DtT.Rows(j)("CasBrigadniOmezeni2024")
            NewRow("BrigadniOmezeni2025") = DtT.Rows(j)("BrigadniOmezeni2025")
            NewRow("CasBrigadniOmezeni2025") = DtT.Rows(j)("CasBrigadniOmezeni2025")
            NewRow("Email") = DtT.Rows(j)("Email")
            NewRow("CasEmail") = DtT.Rows(j)("CasEmail")
            NewRow("Telefon") = DtT.Rows(j)("Telefon")
            NewRow("CasTelefon") = DtT.Rows(j)("CasTelefon")
            NewRow("Ulice") = DtT.Rows(j)("Ulice")
            NewRow("CasUlice") = DtT.Rows(j)("CasUlice")
            NewRow("CP") = DtT.Rows(j)("CP")
            NewRow("CasCP") = DtT.Rows(j)("CasCP")
            NewRow("Mesto") = DtT.Rows(j)("Mesto")
            NewRow("CasMesto") = DtT.Rows(j)("CasMesto")
            NewRow("PSC") = DtT.Rows(j)("PSC")
            NewRow("CasPSC") = DtT.Rows(j)("CasPSC")
            NewRow("PlatceBrigad") = DtT.Rows(j)("PlatceBrigad")
            NewRow("CasPlatceBrigad") = DtT.Rows(j)("CasPlatceBrigad")
            NewRow("Zena") = DtT.Rows(j)("Zena")
            NewRow("CasZena") = DtT.Rows(j)("CasZena")
            NewRow("Znacka") = DtT.Rows(j)("Znacka")
            NewRow("CasZnacka") = DtT.Rows(j)("CasZnacka")
            NewRow("ListekVydal") = DtT.Rows(j)("ListekVydal")
            NewRow("CasListekVydal") = DtT.Rows(j)("CasListekVydal")
            NewRow("ListekCislo") = DtT.Rows(j)("ListekCislo")
            NewRow("CasListekCislo") = DtT.Rows(j)("CasListekCislo")
            NewRow("ListekPlatnost") = DtT.Rows(j)("ListekPlatnost")
            NewRow("CasListekPlatnost") = DtT.Rows(j)("CasListekPlatnost")
            NewRow("Znamka2014") = DtT.Rows(j)("Znamka2014")
            NewRow("CasZnamka2014") = DtT.Rows(j)("CasZnamka2014")
            NewRow("Znamka2015") = DtT.Rows(j)("Znamka2015")
            NewRow("CasZnamka2015") = DtT.Rows(j)("CasZnamka2015")
            NewRow("Znamka2016") = DtT.Rows(j)("Znamka2016")
            NewRow("CasZnamka2016") = DtT.Rows(j)("CasZnamka2016")
            NewRow("Znamka2017") = DtT.Rows(j)("Znamka2017")
            NewRow("CasZnamka2017") = DtT.Rows(j)("CasZnamka2017")
            NewRow("Znamka2018") = DtT.Rows(j)("Znamka2018")
            NewRow("CasZnamka2018") = DtT.Rows(j)("CasZnamka2018")
            NewRow("Znamka2019") = DtT.Rows(j)("Znamka2019")
            NewRow("CasZnamka2019") = DtT.Rows(j)("CasZnamka2019")
            NewRow("Znamka2020") = DtT.Rows(j)("Znamka2020")
            NewRow("CasZnamka2020") = DtT.Rows(j)("CasZnamka2020")
            NewRow("Znamka2021") = DtT.Rows(j)("Znamka2021")
            NewRow("CasZnamka2021") = DtT.Rows(j)("CasZnamka2021")
            NewRow("Znamka2022") = DtT.Rows(j)("Znamka2022")
            NewRow("CasZnamka2022") = DtT.Rows(j)("CasZnamka2022")
            NewRow("Znamka2023") = DtT.Rows(j)("Znamka2023")
            NewRow("CasZnamka2023") = DtT.Rows(j)("CasZnamka2023")
            NewRow("Znamka2024") = DtT.Rows(j)("Znamka2024")
            NewRow("CasZnamka2024") = DtT.Rows(j)("CasZnamka2024")
            NewRow("Znamka2025") = DtT.Rows(j)("Znamka2025")
            NewRow("CasZnamka2025") = DtT.Rows(j)("CasZnamka2025")
            NewRow("Upozorneni") = DtT.Rows(j)("Upozorneni")
            NewRow("CasUpozorneni") = DtT.Rows(j)("CasUpozorneni")
            NewRow("GDPR") = DtT.Rows(j)("GDPR")
            NewRow("CasGDPR") = DtT.Rows(j)("CasGDPR")
            NewRow("GDPRplus") = DtT.Rows(j)("GDPRplus")
            NewRow("CasGDPRplus") = DtT.Rows(j)("CasGDPRplus")
            ' Update runs once per row, so each row goes to the database on its own. A successful
            ' Update accepts the row, so it is not sent again on later passes. A row that fails is
            ' taken out of the table and reported in TextBox1 with the error message.
            Try
                ' Rows.Add is inside the Try, so a row that the DataTable itself rejects is
                ' reported like a database error.
                MySet.Tables("Cleni").Rows.Add(NewRow)
                ' Update sends every row that is still pending in the table. Only the row just
                ' added is pending at this point, because earlier rows were either accepted or
                ' removed.
                MyCmd.Update(MySet, "Cleni")
                ' The count goes up only when both Add and Update finish without an exception.
                Vedle += 1
            Catch ex As Exception
                ' If Rows.Add failed, the row was never attached and Remove would throw, hence the
                ' state check. Removing a row that failed in Update keeps it from staying pending.
                ' Otherwise it would be sent again on every later pass, and each later row would
                ' fail with it.
                If NewRow.RowState <> DataRowState.Detached Then MySet.Tables("Cleni").Rows.Remove(NewRow)
                ' Legitimace is read from the source row, so the message can name the card even
                ' when the local row was never added. A DBNull value prints as empty text. The
                ' loop then moves on to the next record.
                TextBox1.Text = TextBox1.Text & vbCrLf & "Karty členů - záznam " & (j + 1) & " (legitimace " & DtT.Rows(j)("Legitimace").ToString() & ") nenačten: " & ex.Message
            End Try
        Next j

        ' This summary is appended after any per-record error lines, so it is the last message the
        ' method writes.
        TextBox1.Text = TextBox1.Text & vbCrLf & "Karty členů - načteno " & Vedle & " záznamů"
        TextBox1.Refresh()
    End Sub
End Class
