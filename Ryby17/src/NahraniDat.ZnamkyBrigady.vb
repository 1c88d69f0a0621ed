' Copies data from an external Access database into the main one, using the Jet OLE DB provider
' with the paths held in AdresaExternichDat and AdresaDatabaze. ZmenyClenu3 pairs member cards by
' Legitimace and takes each yearly value whose time stamp is newer in the external data.
' DoplnBrigady appends the external work records for year Letopocet that the main database does
' not yet hold. Both routines load the two tables into memory, change only the main copy, save
' each member or record as soon as it is done, report a failed save with MsgBox and go on, and
' finish with a summary line in TextBox1.
Imports System.Data.OleDb

Partial Public Class NahraniDat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PocetZmen is passed by value, so the caller's variable is not changed; the number shown at
    ''' the end is the value passed in plus the field pairs copied here.
    ''' </summary>
    Private Sub ZmenyClenu3(PocetZmen As Integer)
        Dim i, j As Long ' pomocne promenne cyklu for
        Dim ConnectionExt = New OleDbConnection ' Pripojeni k externi databazi
        Dim ConnectionMain = New OleDbConnection ' Propojeni k databazi Ryby
        Dim ProviderData As String ' Promenna s vypsaky cast vyrazu Connection
        Dim ZdrojExt, ZdrojMain As String ' promenne s adresamy zdrojovych databazi
        Dim CleniDataExt As DataTable  ' Zaznamy clenu v databazi externich dat
        Dim CleniDataMain As DataSet ' kolekce dat Cleni z databaze spisku
        Dim CleniAdapterMain As OleDbDataAdapter ' adapter spisku
        Dim CleniAdapterExt As OleDbDataAdapter ' adapter externich dat
        ' The Jet 4.0 provider reads .mdb files and exists only for 32-bit processes, so these
        ' connections open only when the application runs as x86. Neither connection is opened
        ' here, because Fill and Update open a closed connection themselves and close it again.
        ProviderData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojExt = "Data Source = " & AdresaExternichDat
        ZdrojMain = "Data Source = " & AdresaDatabaze
        ' definice objektu spojeni k databazi a prikazu SQL
        ConnectionExt.ConnectionString = ProviderData & ZdrojExt
        ConnectionMain.ConnectionString = ProviderData & ZdrojMain
        ' definice adapteru
        CleniAdapterMain = New OleDbDataAdapter("SELECT ID, Legitimace, BrigadniOmezeni2014, CasBrigadniOmezeni2014, BrigadniOmezeni2015, CasBrigadniOmezeni2015, BrigadniOmezeni2016, CasBrigadniOmezeni2016, BrigadniOmezeni2017, CasBrigadniOmezeni2017, BrigadniOmezeni2018, CasBrigadniOmezeni2018, BrigadniOmezeni2019, CasBrigadniOmezeni2019, BrigadniOmezeni2020, CasBrigadniOmezeni2020, BrigadniOmezeni2021, CasBrigadniOmezeni2021, BrigadniOmezeni2022, CasBrigadniOmezeni2022, BrigadniOmezeni2023, CasBrigadniOmezeni2023, BrigadniOmezeni2024, CasBrigadniOmezeni2024, BrigadniOmezeni2025, CasBrigadniOmezeni2025, Znamka2014, CasZnamka2014, Znamka2015, CasZnamka2015, Znamka2016, CasZnamka2016, Znamka2017, CasZnamka2017, Znamka2018, CasZnamka2018, Znamka2019, CasZnamka2019, Znamka2020, CasZnamka2020, Znamka2021, CasZnamka2021, Znamka2022, CasZnamka2022, Znamka2023, CasZnamka2023, Znamka2024, CasZnamka2024, Znamka2025, CasZnamka2025 FROM Cleni WHERE ID>0", ConnectionMain)
        CleniDataMain = New DataSet
        CleniAdapterMain.Fill(CleniDataMain, "Cleni")
        ' The external query uses the same column list, so the external Cleni table must have
        ' every one of these columns, or Fill throws before anything is merged.
        CleniAdapterExt = New OleDbDataAdapter("SELECT ID, Legitimace, BrigadniOmezeni2014, CasBrigadniOmezeni2014, BrigadniOmezeni2015, CasBrigadniOmezeni2015, BrigadniOmezeni2016, CasBrigadniOmezeni2016, BrigadniOmezeni2017, CasBrigadniOmezeni2017, BrigadniOmezeni2018, CasBrigadniOmezeni2018, BrigadniOmezeni2019, CasBrigadniOmezeni2019, BrigadniOmezeni2020, CasBrigadniOmezeni2020, BrigadniOmezeni2021, CasBrigadniOmezeni2021, BrigadniOmezeni2022, CasBrigadniOmezeni2022, BrigadniOmezeni2023, CasBrigadniOmezeni2023, BrigadniOmezeni2024, CasBrigadniOmezeni2024, BrigadniOmezeni2025, CasBrigadniOmezeni2025, Znamka2014, CasZnamka2014, Znamka2015, CasZnamka2015, Znamka2016, CasZnamka2016, Znamka2017, CasZnamka2017, Znamka2018, CasZnamka2018, Znamka2019, CasZnamka2019, Znamka2020, CasZnamka2020, Znamka2021, CasZnamka2021, Znamka2022, CasZnamka2022, Znamka2023, CasZnamka2023, Znamka2024, CasZnamka2024, Znamka2025, CasZnamka2025 FROM Cleni WHERE ID>0", ConnectionExt)
        CleniDataExt = New DataTable
        CleniAdapterExt.Fill(CleniDataExt)
        ' Creating the builder attaches it to CleniAdapterMain, which lets the Update call below
        ' write modified rows. Without it, Update would have no UPDATE command.
        Dim CleniBuilderMain = New OleDbCommandBuilder(CleniAdapterMain)
        ' Every external card is compared with every main card, so the work grows with the product
        ' of the two row counts. External cards with no matching Legitimace in the main table are
        ' skipped without any message.
        For i = 0 To CleniDataExt.Rows.Count - 1
            For j = 0 To CleniDataMain.Tables("Cleni").Rows.Count - 1
                ' Cards are paired by Legitimace, not by ID, so the two databases may number their
                ' members differently. The Objects are compared through late binding, which needs
                ' Option Strict Off.
                If CleniDataMain.Tables("Cleni").Rows(j).Item("Legitimace") = CleniDataExt.Rows(i).Item("Legitimace") Then
                    ' Each value is taken only when the main card's stamp is earlier than the
                    ' external one, and then the value and its stamp are copied together. For
                    ' example, an older main stamp and a newer external stamp cause a copy and add
                    ' one to PocetZmen; equal stamps, or a newer main stamp, leave the main card
                    ' as it is.
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2014") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2014")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2014") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2014")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2014") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2014")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2015") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2015")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2015") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2015")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2015") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2015")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2016") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2016")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2016") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2016")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2016") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2016")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2017") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2017")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2017") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2017")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2017") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2017")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2018") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2018")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2018") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2018")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2018") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2018")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2019") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2019")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2019") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2019")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2019") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2019")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2020") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2020")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2020") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2020")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2020") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2020")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2021") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2021")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2021") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2021")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2021") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2021")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2022") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2022")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2022") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2022")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2022") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2022")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2023") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2023")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2023") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2023")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2023") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2023")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2024") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2024")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2024") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2024")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2024") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2024")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2025") < CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2025")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("BrigadniOmezeni2025") = CleniDataExt.Rows(i).Item("BrigadniOmezeni2025")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasBrigadniOmezeni2025") = CleniDataExt.Rows(i).Item("CasBrigadniOmezeni2025")
                        PocetZmen += 1
                    End If
                    ' The Znamka pairs follow the same rule as the BrigadniOmezeni pairs but are
                    ' judged only by their own CasZnamka stamps, so one can be copied while the
                    ' other is kept.
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2014") < CleniDataExt.Rows(i).Item("CasZnamka2014")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2014") = CleniDataExt.Rows(i).Item("Znamka2014")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2014") = CleniDataExt.Rows(i).Item("CasZnamka2014")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2015") < CleniDataExt.Rows(i).Item("CasZnamka2015")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2015") = CleniDataExt.Rows(i).Item("Znamka2015")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2015") = CleniDataExt.Rows(i).Item("CasZnamka2015")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2016") < CleniDataExt.Rows(i).Item("CasZnamka2016")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2016") = CleniDataExt.Rows(i).Item("Znamka2016")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2016") = CleniDataExt.Rows(i).Item("CasZnamka2016")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2017") < CleniDataExt.Rows(i).Item("CasZnamka2017")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2017") = CleniDataExt.Rows(i).Item("Znamka2017")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2017") = CleniDataExt.Rows(i).Item("CasZnamka2017")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2018") < CleniDataExt.Rows(i).Item("CasZnamka2018")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2018") = CleniDataExt.Rows(i).Item("Znamka2018")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2018") = CleniDataExt.Rows(i).Item("CasZnamka2018")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2019") < CleniDataExt.Rows(i).Item("CasZnamka2019")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2019") = CleniDataExt.Rows(i).Item("Znamka2019")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2019") = CleniDataExt.Rows(i).Item("CasZnamka2019")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2020") < CleniDataExt.Rows(i).Item("CasZnamka2020")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2020") = CleniDataExt.Rows(i).Item("Znamka2020")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2020") = CleniDataExt.Rows(i).Item("CasZnamka2020")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2021") < CleniDataExt.Rows(i).Item("CasZnamka2021")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2021") = CleniDataExt.Rows(i).Item("Znamka2021")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2021") = CleniDataExt.Rows(i).Item("CasZnamka2021")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2022") < CleniDataExt.Rows(i).Item("CasZnamka2022")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2022") = CleniDataExt.Rows(i).Item("Znamka2022")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2022") = CleniDataExt.Rows(i).Item("CasZnamka2022")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2023") < CleniDataExt.Rows(i).Item("CasZnamka2023")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2023") = CleniDataExt.Rows(i).Item("Znamka2023")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2023") = CleniDataExt.Rows(i).Item("CasZnamka2023")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2024") < CleniDataExt.Rows(i).Item("CasZnamka2024")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2024") = CleniDataExt.Rows(i).Item("Znamka2024")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2024") = CleniDataExt.Rows(i).Item("CasZnamka2024")
                        PocetZmen += 1
                    End If
                    If (CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2025") < CleniDataExt.Rows(i).Item("CasZnamka2025")) Then
                        CleniDataMain.Tables("Cleni").Rows(j).Item("Znamka2025") = CleniDataExt.Rows(i).Item("Znamka2025")
                        CleniDataMain.Tables("Cleni").Rows(j).Item("CasZnamka2025") = CleniDataExt.Rows(i).Item("CasZnamka2025")
                        PocetZmen += 1
                    End If
                    ' Update runs once per matched member and writes every row still marked
                    ' modified. If a save throws, the member's changes are undone in the table, so
                    ' the next member's Update does not try them again.
                    Try
                        CleniAdapterMain.Update(CleniDataMain, "Cleni")
                    Catch ex As Exception
                        ' The message names the card by its Legitimace and adds the full exception
                        ' text. PocetZmen has already counted this member's copied pairs and is
                        ' not reduced when the save fails.
                        MsgBox("Nepodařilo se uložit změny u čísla legitimace " & CleniDataMain.Tables("Cleni").Rows(j).Item("Legitimace") & vbCrLf & ex.ToString)
                        CleniDataMain.Tables("Cleni").RejectChanges()
                    End Try
                    ' Only the first main card with this Legitimace is updated. If the external
                    ' table holds the same Legitimace twice, each copy is compared in turn against
                    ' the stamps already updated by the earlier one.
                    Exit For
                End If
            Next j
        Next i
        ' The total counts copied value and stamp pairs, not members, so one member can add up to
        ' 24.
        TextBox1.Text &= vbCrLf & "Na kartách členů bylo nalezeno " & PocetZmen & " změn - přepis změn dokončen!"
        TextBox1.Refresh()
    End Sub

    Private Sub DoplnBrigady()
        ' Refresh repaints the box at once, because the loading below runs on the UI thread and
        ' would otherwise hold back the message.
        TextBox1.Text &= vbCrLf & "Brigády - probíhá načítání ..."
        TextBox1.Refresh()
        ' JeTam works as a flag: 0 while no matching record has been found, and 1 once one has.
        Dim i, j, JeTam As Long ' pomocne promenne cyklu for
        Dim ConnectionExt As New OleDbConnection ' Pripojeni k externi databazi
        Dim ConnectionMain As New OleDbConnection ' Propojeni k databazi Ryby
        Dim ProviderData, ZdrojExt, ZdrojMain As String ' promenne pro provider a zdroje databazi
        Dim BrigadyDataExt As DataTable  ' Zaznamy brigad v databazi externich dat
        Dim BrigadyDataMain As DataSet ' kolekce dat Brigady z databaze spisku
        Dim BrigadyAdapterMain As OleDbDataAdapter ' adapter spisku
        Dim BrigadyAdapterExt As OleDbDataAdapter ' adapter externich dat
        Dim NovyRadek As DataRow ' promenna pro tvorbu noveho zaznamu
        Dim InsertBuilderMain As OleDbCommandBuilder ' Kreaturek generujici radek

        ProviderData = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        ZdrojExt = "Data Source = " & AdresaExternichDat
        ZdrojMain = "Data Source = " & AdresaDatabaze

        ' definice objektu spojeni k databazi a prikazu SQL
        ConnectionExt.ConnectionString = ProviderData & ZdrojExt
        ConnectionMain.ConnectionString = ProviderData & ZdrojMain

        ' definice adapteru
        BrigadyAdapterMain = New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet, ConnectionMain)
        BrigadyDataMain = New DataSet
        BrigadyAdapterMain.Fill(BrigadyDataMain, "Brigady")
        BrigadyAdapterExt = New OleDbDataAdapter("SELECT * FROM Brigady WHERE Rok = " & Letopocet, ConnectionExt)
        BrigadyDataExt = New DataTable
        BrigadyAdapterExt.Fill(BrigadyDataExt)
        ' The builder supplies the INSERT command that Update uses to save each new row. Without
        ' it, Update would throw for every added row.
        InsertBuilderMain = New OleDbCommandBuilder(BrigadyAdapterMain)

        ' Changes counts only records whose save succeeded.
        Dim Changes As Long = 0
        For i = 0 To BrigadyDataExt.Rows.Count - 1 ' externi databaze
            JeTam = 0
            ' Rows inserted earlier in this loop are already in this table, so a second external
            ' record with the same five values is found here and is not inserted twice.
            For j = 0 To BrigadyDataMain.Tables("Brigady").Rows.Count - 1 ' hlavni databaze spredu
                ' A record counts as already present when IDClena, Hodiny, Datum, FormaPlneni and
                ' Misto all agree according to StejneHodnoty. Because And is used rather than
                ' AndAlso, all five comparisons run for every row.
                If StejneHodnoty(BrigadyDataMain.Tables("Brigady").Rows(j).Item("IDClena"), BrigadyDataExt.Rows(i).Item("IDClena")) _
                        And StejneHodnoty(BrigadyDataMain.Tables("Brigady").Rows(j).Item("Hodiny"), BrigadyDataExt.Rows(i).Item("Hodiny")) _
                        And StejneHodnoty(BrigadyDataMain.Tables("Brigady").Rows(j).Item("Datum"), BrigadyDataExt.Rows(i).Item("Datum")) _
                        And StejneHodnoty(BrigadyDataMain.Tables("Brigady").Rows(j).Item("FormaPlneni"), BrigadyDataExt.Rows(i).Item("FormaPlneni")) _
                        And StejneHodnoty(BrigadyDataMain.Tables("Brigady").Rows(j).Item("Misto"), BrigadyDataExt.Rows(i).Item("Misto")) Then
                    JeTam = 1
                    Exit For
                End If
            Next
            ' New rows are built with NewRow so they carry the main table's columns and defaults.
            ' Columns not set below keep those defaults.
            If JeTam = 0 Then
                NovyRadek = BrigadyDataMain.Tables("Brigady").NewRow
                NovyRadek.Item("IDClena") = BrigadyDataExt.Rows(i).Item("IDClena")
                ' Rok is set from Letopocet rather than copied. Both queries already filter on
                ' that year, so the value is the same as in the external row.
                NovyRadek.Item("Rok") = Letopocet
                NovyRadek.Item("Hodiny") = BrigadyDataExt.Rows(i).Item("Hodiny")
                NovyRadek.Item("Datum") = BrigadyDataExt.Rows(i).Item("Datum")
                NovyRadek.Item("FormaPlneni") = BrigadyDataExt.Rows(i).Item("FormaPlneni")
                NovyRadek.Item("Misto") = BrigadyDataExt.Rows(i).Item("Misto")
                ' Prace and Kontroloval are copied but are not part of the match above. An
                ' external record that differs from a main record only in these fields is treated
                ' as present and is not copied.
                NovyRadek.Item("Prace") = BrigadyDataExt.Rows(i).Item("Prace")
                NovyRadek.Item("Kontroloval") = BrigadyDataExt.Rows(i).Item("Kontroloval")
                Try
                    ' The row is saved as soon as it is added. A successful Update accepts it, so
                    ' later Update calls skip it, and each record succeeds or fails on its own.
                    BrigadyDataMain.Tables("Brigady").Rows.Add(NovyRadek)
                    ' If the insert throws, the error is reported and the row is taken out of the
                    ' table again, so later Update calls do not try it again.
                    BrigadyAdapterMain.Update(BrigadyDataMain, "Brigady")
                    Changes += 1
                Catch ex As Exception
                    NovyRadek.RejectChanges()
                    ' The message names the record by its external IDClena, because the failed row
                    ' is no longer in the main table.
                    MsgBox("Nepodařilo se uložit brigádu člena " & BrigadyDataExt.Rows(i).Item("IDClena") & vbCrLf & ex.ToString)
                End Try
            End If
        Next
        ' The summary gives the year and the number of records actually saved; failed inserts are
        ' not counted.
        TextBox1.Text &= vbCrLf & "Brigady " & Letopocet & " - doplneno " & Changes & " záznamů"
        TextBox1.Refresh()
    End Sub
End Class
