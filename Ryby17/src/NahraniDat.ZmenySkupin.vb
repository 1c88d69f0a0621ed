' Merges membership data from an external Jet database into the local one, field by field and year
' by year, keeping whichever value carries the later timestamp. The shown method loads both copies
' of the Cleni table and pairs their rows by Legitimace. For each pair it copies every newer
' group, age-group and membership-status value, with its timestamp, into the local row and saves
' that member at once through a command builder. It adds the number of fields taken over to the
' count it was given and passes the total to ZmenyClenu3, so it runs as one step in a chain that
' shares that counter. AdresaExternichDat and AdresaDatabaze must be set before the call, because
' they supply both connection paths.
Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PocetZmen is passed by value, so the increments here change only this method's copy, and the
    ''' total reaches the rest of the chain only through the call to ZmenyClenu3 at the end. For
    ''' example, called with 3, with two newer fields found for one member and one for another,
    ''' ZmenyClenu3 receives 6.
    ''' </summary>
    Private Sub ZmenyClenu2(PocetZmen As Integer)
        'spojení s databází v místě, odkud bylo spuštěno
        Dim RradekClenu As Long
        Dim Rsez As Long
        ' ConnStr holds the provider part that both connection strings share, and ConnStr2 and
        ' ConnStr3 hold the two differing Data Source parts.
        Dim ConnStr As String
        Dim ConnStr2 As String
        Dim ConnStr3 As String

        ' con1 reads the external file and con2 the local database. Neither is opened here,
        ' because Fill and Update open a closed connection themselves and close it again when
        ' done.
        Dim con1 As New OleDb.OleDbConnection
        Dim con2 As New OleDb.OleDbConnection

        ' Both connections use the Jet 4.0 OLE DB provider, so both sources must be Jet database
        ' files; only the Data Source part differs between them.
        ConnStr = "PROVIDER=" & "Microsoft.Jet.OLEDB.4.0;"
        ' AdresaExternichDat names the file whose newer values are taken over, and AdresaDatabaze
        ' names the database that receives them and is written to.
        ConnStr2 = "Data Source = " & AdresaExternichDat
        ConnStr3 = "Data Source = " & AdresaDatabaze
        ' The resulting string has the form PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source =
        ' followed by the path.
        con1.ConnectionString = ConnStr & ConnStr2
        con2.ConnectionString = ConnStr & ConnStr3

        Dim TabulkaCleni As System.Data.DataTable
        Dim DatasetCleni As System.Data.DataSet
        ' The local table goes into a DataSet through an adapter that is kept, because the same
        ' adapter later writes the merged values back. ID stays in the column list so the command
        ' builder can locate each row when it generates the update. Rows with an ID of zero or
        ' below are never loaded, so they are never matched or changed.
        Dim AdapterCleni As New OleDb.OleDbDataAdapter("SELECT ID, Legitimace, Skupina2014, CasSkupina2014, Skupina2015, CasSkupina2015, Skupina2016, CasSkupina2016, Skupina2017, CasSkupina2017, Skupina2018, CasSkupina2018, Skupina2019, CasSkupina2019, Skupina2020, CasSkupina2020, Skupina2021, CasSkupina2021, Skupina2022, CasSkupina2022, Skupina2023, CasSkupina2023, Skupina2024, CasSkupina2024, Skupina2025, CasSkupina2025, VekovaSkupina2014, CasVekovaSkupina2014, VekovaSkupina2015, CasVekovaSkupina2015, VekovaSkupina2016, CasVekovaSkupina2016, VekovaSkupina2017, CasVekovaSkupina2017, VekovaSkupina2018, CasVekovaSkupina2018, VekovaSkupina2019, CasVekovaSkupina2019, VekovaSkupina2020, CasVekovaSkupina2020, VekovaSkupina2021, CasVekovaSkupina2021, VekovaSkupina2022, CasVekovaSkupina2022, VekovaSkupina2023, CasVekovaSkupina2023, VekovaSkupina2024, CasVekovaSkupina2024, VekovaSkupina2025, CasVekovaSkupina2025, StavClenstvi2014, CasStavClenstvi2014, StavClenstvi2015, CasStavClenstvi2015, StavClenstvi2016, CasStavClenstvi2016, StavClenstvi2017, CasStavClenstvi2017, StavClenstvi2018, CasStavClenstvi2018, StavClenstvi2019, CasStavClenstvi2019, StavClenstvi2020, CasStavClenstvi2020, StavClenstvi2021, CasStavClenstvi2021, StavClenstvi2022, CasStavClenstvi2022, StavClenstvi2023, CasStavClenstvi2023, StavClenstvi2024, CasStavClenstvi2024, StavClenstvi2025, CasStavClenstvi2025 FROM Cleni WHERE ID>0", con2)
        DatasetCleni = New System.Data.DataSet
        ' Fill names the table Cleni, and every later lookup through Tables("Cleni") depends on
        ' that exact name.
        AdapterCleni.Fill(DatasetCleni, "Cleni")
        ' The external source is queried with the same column list, because every column read from
        ' a local row below is also read by the same name from the external row. If a column is
        ' missing in the external file, Fill throws.
        Dim AdapterExternichCleni As New OleDb.OleDbDataAdapter("SELECT ID, Legitimace, Skupina2014, CasSkupina2014, Skupina2015, CasSkupina2015, Skupina2016, CasSkupina2016, Skupina2017, CasSkupina2017, Skupina2018, CasSkupina2018, Skupina2019, CasSkupina2019, Skupina2020, CasSkupina2020, Skupina2021, CasSkupina2021, Skupina2022, CasSkupina2022, Skupina2023, CasSkupina2023, Skupina2024, CasSkupina2024, Skupina2025, CasSkupina2025, VekovaSkupina2014, CasVekovaSkupina2014, VekovaSkupina2015, CasVekovaSkupina2015, VekovaSkupina2016, CasVekovaSkupina2016, VekovaSkupina2017, CasVekovaSkupina2017, VekovaSkupina2018, CasVekovaSkupina2018, VekovaSkupina2019, CasVekovaSkupina2019, VekovaSkupina2020, CasVekovaSkupina2020, VekovaSkupina2021, CasVekovaSkupina2021, VekovaSkupina2022, CasVekovaSkupina2022, VekovaSkupina2023, CasVekovaSkupina2023, VekovaSkupina2024, CasVekovaSkupina2024, VekovaSkupina2025, CasVekovaSkupina2025, StavClenstvi2014, CasStavClenstvi2014, StavClenstvi2015, CasStavClenstvi2015, StavClenstvi2016, CasStavClenstvi2016, StavClenstvi2017, CasStavClenstvi2017, StavClenstvi2018, CasStavClenstvi2018, StavClenstvi2019, CasStavClenstvi2019, StavClenstvi2020, CasStavClenstvi2020, StavClenstvi2021, CasStavClenstvi2021, StavClenstvi2022, CasStavClenstvi2022, StavClenstvi2023, CasStavClenstvi2023, StavClenstvi2024, CasStavClenstvi2024, StavClenstvi2025, CasStavClenstvi2025 FROM Cleni WHERE ID>0", con1)
        TabulkaCleni = New System.Data.DataTable
        ' The external rows are only read, so they go into a standalone DataTable, and this
        ' adapter is never used to save anything.
        AdapterExternichCleni.Fill(TabulkaCleni)

        ' The builder generates the UPDATE statement for AdapterCleni from its SELECT, which the
        ' Update call below needs because no update command is set by hand. It is built on
        ' AdapterCleni, not on the external adapter, so that saves go to the local database.
        Dim comm1 As New OleDb.OleDbCommandBuilder(AdapterCleni)

        'vyhledání totožného záznamu (podle čísla legitimace)
        For RradekClenu = 0 To TabulkaCleni.Rows.Count - 1
            ' Every external row is compared with every local row, so the work grows with the
            ' product of the two row counts. For example, 500 external and 600 local members give
            ' up to 300,000 comparisons. An empty table on either side makes its loop run zero
            ' times, so nothing is merged or saved.
            For Rsez = 0 To DatasetCleni.Tables("Cleni").Rows.Count - 1

                ' Only the first local row with the same Legitimace is merged, because Exit For
                ' below leaves the inner loop after it; a second local row with that number stays
                ' as it is. External rows without a local match are skipped and never inserted. If
                ' two external rows share a number, both are merged into the same local row in
                ' turn, and the later one is compared against values the earlier one may already
                ' have set.
                If DatasetCleni.Tables("Cleni").Rows(Rsez)("Legitimace") = TabulkaCleni.Rows(RradekClenu)("Legitimace") Then
                    ' For each field the newer timestamp wins. The value and its timestamp are
                    ' copied together, so the pair stays consistent and a later run sees the local
                    ' copy as current. Equal timestamps copy nothing, so a second run on the same
                    ' data adds no changes. For example, if the local CasSkupina2014 is older than
                    ' the external one, Skupina2014 and CasSkupina2014 take the external values
                    ' and PocetZmen rises by 1.
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2014") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2014") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2014") = TabulkaCleni.Rows(RradekClenu)("Skupina2014")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2014") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2014")
                        ' Each copied field counts once, so one member can add at most 36: twelve
                        ' years, 2014 to 2025, in each of the three groups.
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2015") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2015") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2015") = TabulkaCleni.Rows(RradekClenu)("Skupina2015")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2015") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2015")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2016") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2016") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2016") = TabulkaCleni.Rows(RradekClenu)("Skupina2016")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2016") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2016")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2017") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2017") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2017") = TabulkaCleni.Rows(RradekClenu)("Skupina2017")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2017") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2017")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2018") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2018") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2018") = TabulkaCleni.Rows(RradekClenu)("Skupina2018")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2018") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2018")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2019") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2019") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2019") = TabulkaCleni.Rows(RradekClenu)("Skupina2019")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2019") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2019")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2020") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2020") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2020") = TabulkaCleni.Rows(RradekClenu)("Skupina2020")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2020") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2020")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2021") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2021") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2021") = TabulkaCleni.Rows(RradekClenu)("Skupina2021")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2021") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2021")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2022") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2022") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2022") = TabulkaCleni.Rows(RradekClenu)("Skupina2022")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2022") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2022")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2023") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2023") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2023") = TabulkaCleni.Rows(RradekClenu)("Skupina2023")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2023") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2023")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2024") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2024") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2024") = TabulkaCleni.Rows(RradekClenu)("Skupina2024")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2024") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2024")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2025") < TabulkaCleni.Rows(RradekClenu)("CasSkupina2025") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("Skupina2025") = TabulkaCleni.Rows(RradekClenu)("Skupina2025")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasSkupina2025") = TabulkaCleni.Rows(RradekClenu)("CasSkupina2025")
                        PocetZmen += 1
                    End If

                    ' Age-group values follow the same newer-timestamp rule for the same twelve
                    ' years, each with its own timestamp. One member's group may therefore come
                    ' from the external file while the same year's age group stays local.
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2014") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2014") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2014") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2014")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2014") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2014")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2015") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2015") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2015") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2015")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2015") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2015")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2016") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2016") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2016") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2016")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2016") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2016")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2017") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2017") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2017") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2017")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2017") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2017")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2018") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2018") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2018") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2018")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2018") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2018")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2019") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2019") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2019") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2019")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2019") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2019")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2020") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2020") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2020") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2020")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2020") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2020")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2021") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2021") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2021") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2021")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2021") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2021")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2022") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2022") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2022") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2022")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2022") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2022")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2023") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2023") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2023") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2023")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2023") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2023")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2024") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2024") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2024") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2024")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2024") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2024")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2025") < TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2025") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("VekovaSkupina2025") = TabulkaCleni.Rows(RradekClenu)("VekovaSkupina2025")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasVekovaSkupina2025") = TabulkaCleni.Rows(RradekClenu)("CasVekovaSkupina2025")
                        PocetZmen += 1
                    End If

                    ' Membership status is merged the same way, and its timestamps are independent
                    ' of the two groups above, so each of the three can be taken over separately.
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2014") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2014") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2014") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2014")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2014") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2014")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2015") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2015") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2015") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2015")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2015") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2015")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2016") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2016") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2016") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2016")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2016") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2016")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2017") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2017") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2017") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2017")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2017") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2017")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2018") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2018") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2018") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2018")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2018") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2018")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2019") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2019") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2019") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2019")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2019") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2019")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2020") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2020") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2020") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2020")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2020") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2020")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2021") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2021") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2021") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2021")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2021") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2021")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2022") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2022") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2022") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2022")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2022") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2022")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2023") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2023") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2023") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2023")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2023") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2023")
                        PocetZmen += 1
                    End If
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2024") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2024") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2024") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2024")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2024") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2024")
                        PocetZmen += 1
                    End If
                    ' 2025 is the last year covered. A further year needs its columns in both
                    ' SELECT lists and its own block here, or its values are never merged.
                    If DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2025") < TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2025") Then
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("StavClenstvi2025") = TabulkaCleni.Rows(RradekClenu)("StavClenstvi2025")
                        DatasetCleni.Tables("Cleni").Rows(Rsez)("CasStavClenstvi2025") = TabulkaCleni.Rows(RradekClenu)("CasStavClenstvi2025")
                        PocetZmen += 1
                    End If
                    ' The save sits inside the match branch, so it runs once for each matched
                    ' member rather than once at the end. A failure therefore affects only that
                    ' member, and members saved earlier stay written. When none of a member's
                    ' fields changed, the call still runs but has no modified rows to send.
                    Try
                        ' Update is called on the whole table after each matched member, but only
                        ' rows still marked as changed are sent. Rows saved earlier were accepted
                        ' and are not resent. If a save throws, that row's changes are undone in
                        ' the table, so the next member's Update call does not send it again.
                        AdapterCleni.Update(DatasetCleni, "Cleni")
                    Catch exep As Exception
                        ' The message names the member by Legitimace and shows the full exception
                        ' text. Processing then goes on with the next external row instead of
                        ' stopping the whole merge.
                        MsgBox("Nepodařilo se uložit změny u čísla legitimace " & DatasetCleni.Tables("Cleni").Rows(Rsez)("Legitimace") & vbCrLf & exep.ToString)
                        ' After RejectChanges the local row keeps its old values for the rest of
                        ' this run, so a later external row with the same Legitimace is compared
                        ' against those old values and may try the save again.
                        DatasetCleni.Tables("Cleni").RejectChanges()
                    End Try
                    ' Leaves the inner loop after the first match, whether the save succeeded or
                    ' failed, and moves on to the next external row.
                    Exit For
                End If
            Next
        Next
        ' Called once, after all external rows are processed, with the count that includes this
        ' method's additions. It runs even if some saves failed and were reported in a message.
        ZmenyClenu3(PocetZmen)
    End Sub

End Class
