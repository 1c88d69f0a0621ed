' Lets the user edit one member's permit rows for the selected year in a grid and save them to the
' database. Saving runs from the toolbar button or from confirming the prompt on close. It pushes
' edits through the table adapter, refreshes the member cards, then runs one of two follow-up
' routines. UlozeniSelhalo carries a failed save back to the closing handler so the form stays
' open.
Imports System.Data.OleDb
Imports System.Math

Public Class ZaznamVraceniVykazuUlovkuDochazek

    Private UlozeniSelhalo As Boolean = False


    Private Sub UpdateDatabase()
        ' Uložení změněných dat do databáze
        ' Mono's Validate does nothing, so a box ticked in the grid is written to its permit here.
        PovolenkyDataGridView.EndEdit()
        Me.PovolenkyBindingSource.EndEdit()


        Try
            Me.PovolenkyTableAdapter.Update(Me.KartyClenuDataSet.Povolenky)


            KartyClenu.AktualizujData(False)

            ' The follow-up routine is chosen only by AktivaceParametr1, and it runs only after
            ' the adapter update succeeded.
            If AktivaceParametr1 = False Then
                DoplneniDat()
            Else
                SmazaniDat()
            End If

            ' Ukázka zprávy o uložení
            LabelUlozeno.Visible = True
            ' Refresh paints the label at once, because Sleep then blocks the UI thread for the
            ' second the label is shown.
            LabelUlozeno.Refresh()
            System.Threading.Thread.Sleep(1000)
            LabelUlozeno.Visible = False
            ' Closing raises FormClosing again, and by then the rows just saved no longer count as
            ' changes.
            Me.Close()
        Catch ex As DBConcurrencyException

            UlozeniSelhalo = True
            MsgBox("S daty pracuje jiný uživatel, proto je nelze uložit!")

        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr & ex.ToString)
        End Try
    End Sub

    Private Sub ZavriTo()
        ' Mono's Validate does nothing, so a box ticked in the grid is written to its permit here.
        PovolenkyDataGridView.EndEdit()
        Me.PovolenkyBindingSource.EndEdit()

        If KartyClenuDataSet.HasChanges Then

            Dim VystupZmenyUlozit As MsgBoxResult
            VystupZmenyUlozit = MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo)

            If VystupZmenyUlozit = MsgBoxResult.Yes Then
                UpdateDatabase()
            End If
        End If

    End Sub

    Private Sub ZaznamVraceniVykazuUlovkuDochazek_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim NovyListPripojeniDoTabulkyPovolenky As New OleDbConnection
        Dim zacatekRetezce = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim cestaDoDatabaze = "Data Source = " & AdresaDatabaze
        NovyListPripojeniDoTabulkyPovolenky.ConnectionString = zacatekRetezce & cestaDoDatabaze


        Try
            ' Clearing first keeps rows from an earlier load out of the new query's results.
            Me.KartyClenuDataSet.Povolenky.Clear()
            PovolenkyBindingSource.DataMember = "Povolenky"
            PovolenkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & Ryby17.AdresaDatabaze
            ' OleDb binds ? placeholders by position, so the parameters must be added as Rok, then
            ' IDClena.
            Dim dataadapterPovolenky As New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Povolenky WHERE Rok = ? AND IDClena = ? ORDER BY DatumVydani", PovolenkyTableAdapter.Connection)
            dataadapterPovolenky.SelectCommand.Parameters.AddWithValue("Rok", Letopocet)
            dataadapterPovolenky.SelectCommand.Parameters.AddWithValue("IDClena", HledanyClenID)
            dataadapterPovolenky.Fill(Me.KartyClenuDataSet.Povolenky)

        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít záznamy brigád!")
        End Try

    End Sub

    Private Sub PovolenkyBindingNavigatorSaveItem_Click_1(sender As Object, e As EventArgs) Handles PovolenkyBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub


    Private Sub ZaznamVraceniVykazuUlovkuDochazek_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Reset so that only a failure during this close cancels it. Declining the prompt leaves
        ' it False, and the form closes and discards the edits.
        UlozeniSelhalo = False
        ZavriTo()
        If UlozeniSelhalo Then e.Cancel = True
    End Sub
End Class
