' Merges member-card edits from an external Jet database into the current one, one field at a
' time. Each external Cleni row is paired with the first current row that has the same Legitimace.
' For every field, the value is copied only when its companion Cas column is newer in the external
' copy. The matched row is written back through DataAdapterAkt right after it is compared, so each
' member is saved or rolled back on its own. Both file paths, AdresaExternichDat and
' AdresaDatabaze, come from the rest of the partial class, and the number of copied fields goes on
' to ZmenyClenu2.
Imports System.Data.OleDb

Partial Public Class NahraniDat

#Region "Změny na kartě člena"

    ''' <summary>
    ''' Runs as one synchronous pass: it logs a start message, loads both tables, merges field by
    ''' field, saves per member, then calls ZmenyClenu2.
    ''' </summary>
    Private Sub ZmenyClenu1()

        ' Refresh repaints the log box at once, so the message is visible before the long loop
        ' below holds the thread.
        TextBox1.Text = TextBox1.Text & vbCrLf & "Karty členů - přepis změn na kartách ..."
        TextBox1.Refresh()

        Dim i As Long
        Dim j As Long
        ' k counts copied fields, not members: a member with newer Jmeno, Email and PSC in the
        ' external file adds 3.
        Dim k As Long = 0
        Dim StringProvider As String
        Dim StringDataSourceAkt As String
        Dim StringDataSourceExt As String

        Dim ConnectionExt As New System.Data.OleDb.OleDbConnection
        Dim ConnectionAkt As New System.Data.OleDb.OleDbConnection

        ' Both connections use the same Jet 4.0 provider, so both paths must name database files
        ' that Jet can open.
        StringProvider = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        StringDataSourceExt = "Data Source = " & AdresaExternichDat
        StringDataSourceAkt = "Data Source = " & AdresaDatabaze

        ConnectionExt.ConnectionString = StringProvider & StringDataSourceExt
        ConnectionAkt.ConnectionString = StringProvider & StringDataSourceAkt

        ' The current rows go into a DataSet under the table name "Cleni" through an adapter bound
        ' to ConnectionAkt, so the same adapter can write edits back later. ID is never read
        ' below, but OleDbCommandBuilder can only build an UPDATE when the select returns a
        ' primary or unique key. WHERE ID>0 leaves out rows with zero or negative IDs in both
        ' databases.
        Dim DataAdapterAkt As New OleDbDataAdapter("SELECT ID, Legitimace, TitulPred, CasTitulPred, Jmeno, CasJmeno, Prijmeni, CasPrijmeni, TitulZa, CasTitulZa, DatumNarozeni, CasDatumNarozeni, ClenOdRoku, CasClenOdRoku, BrigadniVyuziti, CasBrigadniVyuziti, Email, CasEmail, Telefon, CasTelefon, Ulice, CasUlice, CP, CasCP, Mesto, CasMesto, PSC, CasPSC, PlatceBrigad, CasPlatceBrigad, Zena, CasZena, Znacka, CasZnacka, ListekVydal, CasListekVydal, ListekPlatnost, CasListekPlatnost, ListekCislo, CasListekCislo, Upozorneni, CasUpozorneni, GDPR, CasGDPR, GDPRplus, CasGDPRplus FROM Cleni WHERE ID>0", ConnectionAkt)
        Dim DatasetAkt As New DataSet
        DataAdapterAkt.Fill(DatasetAkt, "Cleni")

        ' The external rows only serve as a source and are never written back, so a plain
        ' DataTable is enough. The column list matches the current query, so every field and Cas
        ' column read below exists on both sides.
        Dim DataAdapterExt As New OleDbDataAdapter("SELECT ID, Legitimace, TitulPred, CasTitulPred, Jmeno, CasJmeno, Prijmeni, CasPrijmeni, TitulZa, CasTitulZa, DatumNarozeni, CasDatumNarozeni, ClenOdRoku, CasClenOdRoku, BrigadniVyuziti, CasBrigadniVyuziti, Email, CasEmail, Telefon, CasTelefon, Ulice, CasUlice, CP, CasCP, Mesto, CasMesto, PSC, CasPSC, PlatceBrigad, CasPlatceBrigad, Zena, CasZena, Znacka, CasZnacka, ListekVydal, CasListekVydal, ListekPlatnost, CasListekPlatnost, ListekCislo, CasListekCislo, Upozorneni, CasUpozorneni, GDPR, CasGDPR, GDPRplus, CasGDPRplus FROM Cleni WHERE ID>0", ConnectionExt)
        Dim DataTableExt As New DataTable
        DataAdapterExt.Fill(DataTableExt)

        Dim MyCommandAktBuilder As OleDbCommandBuilder
        ' Creating the builder on DataAdapterAkt is what lets the Update call below generate its
        ' UPDATE statement from the select, so it must happen before the loop.
        MyCommandAktBuilder = New OleDbCommandBuilder(DataAdapterAkt)

        ' Each external row is compared with current rows until the first match, so the work grows
        ' with the product of the two row counts: 500 × 500 rows means up to 250,000 comparisons.
        For i = 0 To DataTableExt.Rows.Count - 1

            For j = 0 To DatasetAkt.Tables("Cleni").Rows.Count - 1

                ' Rows are paired by Legitimace, not by ID, so the two databases may number the
                ' same member differently.
                If DatasetAkt.Tables("Cleni").Rows(j).Item("Legitimace") = DataTableExt.Rows(i).Item("Legitimace") Then

                    ' Every block below follows the same rule. The external value wins only when
                    ' its Cas timestamp is strictly later. The timestamp is copied along with the
                    ' value, so a second run finds the two equal and copies nothing again. Equal
                    ' or older external timestamps leave the current value untouched.
                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasTitulPred") < DataTableExt.Rows(i).Item("CasTitulPred") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("TitulPred") = DataTableExt.Rows(i).Item("TitulPred")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasTitulPred") = DataTableExt.Rows(i).Item("CasTitulPred")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasJmeno") < DataTableExt.Rows(i).Item("CasJmeno") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Jmeno") = DataTableExt.Rows(i).Item("Jmeno")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasJmeno") = DataTableExt.Rows(i).Item("CasJmeno")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasPrijmeni") < DataTableExt.Rows(i).Item("CasPrijmeni") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Prijmeni") = DataTableExt.Rows(i).Item("Prijmeni")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasPrijmeni") = DataTableExt.Rows(i).Item("CasPrijmeni")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasTitulZa") < DataTableExt.Rows(i).Item("CasTitulZa") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("TitulZa") = DataTableExt.Rows(i).Item("TitulZa")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasTitulZa") = DataTableExt.Rows(i).Item("CasTitulZa")
                        k = k + 1
                    End If

                    ' Birth date and member-since year follow the same timestamp rule as the text
                    ' fields; only the Cas columns decide, never the values themselves.
                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasDatumNarozeni") < DataTableExt.Rows(i).Item("CasDatumNarozeni") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("DatumNarozeni") = DataTableExt.Rows(i).Item("DatumNarozeni")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasDatumNarozeni") = DataTableExt.Rows(i).Item("CasDatumNarozeni")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasClenOdRoku") < DataTableExt.Rows(i).Item("CasClenOdRoku") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("ClenOdRoku") = DataTableExt.Rows(i).Item("ClenOdRoku")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasClenOdRoku") = DataTableExt.Rows(i).Item("CasClenOdRoku")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasBrigadniVyuziti") < DataTableExt.Rows(i).Item("CasBrigadniVyuziti") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("BrigadniVyuziti") = DataTableExt.Rows(i).Item("BrigadniVyuziti")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasBrigadniVyuziti") = DataTableExt.Rows(i).Item("CasBrigadniVyuziti")
                        k = k + 1
                    End If

                    ' Contact and address fields are compared one by one, so a member can take a
                    ' newer Email from the external file and keep a newer local Telefon.
                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasEmail") < DataTableExt.Rows(i).Item("CasEmail") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Email") = DataTableExt.Rows(i).Item("Email")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasEmail") = DataTableExt.Rows(i).Item("CasEmail")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasTelefon") < DataTableExt.Rows(i).Item("CasTelefon") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Telefon") = DataTableExt.Rows(i).Item("Telefon")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasTelefon") = DataTableExt.Rows(i).Item("CasTelefon")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasUlice") < DataTableExt.Rows(i).Item("CasUlice") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Ulice") = DataTableExt.Rows(i).Item("Ulice")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasUlice") = DataTableExt.Rows(i).Item("CasUlice")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasCP") < DataTableExt.Rows(i).Item("CasCP") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CP") = DataTableExt.Rows(i).Item("CP")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasCP") = DataTableExt.Rows(i).Item("CasCP")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasMesto") < DataTableExt.Rows(i).Item("CasMesto") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Mesto") = DataTableExt.Rows(i).Item("Mesto")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasMesto") = DataTableExt.Rows(i).Item("CasMesto")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasPSC") < DataTableExt.Rows(i).Item("CasPSC") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("PSC") = DataTableExt.Rows(i).Item("PSC")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasPSC") = DataTableExt.Rows(i).Item("CasPSC")
                        k = k + 1
                    End If

                    ' Flag-like fields such as PlatceBrigad and Zena are handled the same way as
                    ' text: the newer timestamp decides, whatever the value.
                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasPlatceBrigad") < DataTableExt.Rows(i).Item("CasPlatceBrigad") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("PlatceBrigad") = DataTableExt.Rows(i).Item("PlatceBrigad")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasPlatceBrigad") = DataTableExt.Rows(i).Item("CasPlatceBrigad")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasZena") < DataTableExt.Rows(i).Item("CasZena") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Zena") = DataTableExt.Rows(i).Item("Zena")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasZena") = DataTableExt.Rows(i).Item("CasZena")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasZnacka") < DataTableExt.Rows(i).Item("CasZnacka") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Znacka") = DataTableExt.Rows(i).Item("Znacka")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasZnacka") = DataTableExt.Rows(i).Item("CasZnacka")
                        k = k + 1
                    End If

                    ' The three Listek fields are checked independently, so number, issuer and
                    ' validity can each come from a different side.
                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasListekVydal") < DataTableExt.Rows(i).Item("CasListekVydal") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("ListekVydal") = DataTableExt.Rows(i).Item("ListekVydal")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasListekVydal") = DataTableExt.Rows(i).Item("CasListekVydal")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasListekCislo") < DataTableExt.Rows(i).Item("CasListekCislo") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("ListekCislo") = DataTableExt.Rows(i).Item("ListekCislo")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasListekCislo") = DataTableExt.Rows(i).Item("CasListekCislo")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasListekPlatnost") < DataTableExt.Rows(i).Item("CasListekPlatnost") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("ListekPlatnost") = DataTableExt.Rows(i).Item("ListekPlatnost")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasListekPlatnost") = DataTableExt.Rows(i).Item("CasListekPlatnost")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasUpozorneni") < DataTableExt.Rows(i).Item("CasUpozorneni") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("Upozorneni") = DataTableExt.Rows(i).Item("Upozorneni")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasUpozorneni") = DataTableExt.Rows(i).Item("CasUpozorneni")
                        k = k + 1
                    End If

                    ' GDPR and GDPRplus each carry their own timestamp, so one consent can be
                    ' updated while the other is kept.
                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasGDPR") < DataTableExt.Rows(i).Item("CasGDPR") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("GDPR") = DataTableExt.Rows(i).Item("GDPR")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasGDPR") = DataTableExt.Rows(i).Item("CasGDPR")
                        k = k + 1
                    End If

                    If DatasetAkt.Tables("Cleni").Rows(j).Item("CasGDPRplus") < DataTableExt.Rows(i).Item("CasGDPRplus") Then
                        DatasetAkt.Tables("Cleni").Rows(j).Item("GDPRplus") = DataTableExt.Rows(i).Item("GDPRplus")
                        DatasetAkt.Tables("Cleni").Rows(j).Item("CasGDPRplus") = DataTableExt.Rows(i).Item("CasGDPRplus")
                        k = k + 1
                    End If

                    ' Update runs once per matched member, even when no field changed, in which
                    ' case nothing is pending and nothing is sent. On success the adapter accepts
                    ' the row's changes, so the next member's Update sends only that member's
                    ' edits.
                    Try
                        DataAdapterAkt.Update(DatasetAkt, "Cleni")
                    Catch eq As Exception
                        ' The message names the member by Legitimace and shows the full exception
                        ' text, so the failing card can be found.
                        MsgBox("Nepodařilo se uložit změny u čísla legitimace " & DatasetAkt.Tables("Cleni").Rows(j).Item("Legitimace") & vbCrLf & eq.ToString)
                        ' RejectChanges restores the failed row to its loaded values, so the next
                        ' member's Update does not retry them. The fields already added to k stay
                        ' counted.
                        DatasetAkt.Tables("Cleni").RejectChanges()
                    End Try

                    ' Only the first current row with a matching Legitimace is merged; any later
                    ' duplicates in the current table are skipped.
                    Exit For

                End If

            Next j

        Next i

        ' The log box is repainted before the follow-up step runs.
        TextBox1.Refresh()
        ' ZmenyClenu2 receives k, the total number of copied fields across all members, including
        ' fields whose save was rolled back.
        ZmenyClenu2(k)

    End Sub

#End Region

End Class
