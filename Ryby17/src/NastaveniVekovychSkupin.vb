' Lets the user assign each member one of four age groups (Děti, Dorost, Dospělí, Důchodci) for
' any of the years 2019 to 2025, based on three age limits typed into the form. Load counts the
' rows of the Cleni table to seed a countdown label. Button1 either fills the year combo boxes on
' the open KartyClenu card for the member shown there, or closes that card, recomputes the groups
' for every row of Cleni in a DataSet, writes them back with one adapter Update and shows the card
' again. The radio buttons pick between these two modes and toggle the countdown labels, and a
' shared key handler moves focus between the three limit boxes by their Tag numbers.
Imports System.Data.OleDb

Public Class NastaveniVekovychSkupin

    ''' <summary>
    ''' Runs before the user can start anything, so the countdown label already holds the total
    ''' member count when the all-members run decrements it. The count comes from the same Cleni
    ''' table that the bulk update reads, so it ends at zero when every row has been visited.
    ''' </summary>
    Private Sub NastaveniVekovychSkupin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim spojeni As New System.Data.OleDb.OleDbConnection
        Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Zdroj As String = "Data Source = " & AdresaDatabaze
        Dim DotazSQL As String = "SELECT * FROM Cleni"
        Dim cmd As OleDbCommand
        Dim OleDbAdapter As OleDbDataAdapter
        Dim DataTable As DataTable
        Dim PocetZapisu As Integer

        'spojeni s databází
        spojeni.ConnectionString = Provider & Zdroj
        ' The adapter opens and closes the Jet connection itself inside Fill, so the connection is
        ' never opened explicitly here.
        OleDbAdapter = New OleDbDataAdapter(DotazSQL, spojeni)

        'načtení databáze do DataTable
        DataTable = New DataTable
        OleDbAdapter.Fill(DataTable)
        PocetZapisu = CInt(DataTable.Rows.Count)
        ' Stores the row count as text. The bulk loop later parses it back with CLng and subtracts
        ' one per row, so it must stay numeric. For example, 120 members count down 119, 118 and
        ' so on to 0.
        LabelZbyva.Text = PocetZapisu
        ' Single-member mode is the expected start, so the countdown and its caption stay hidden
        ' until RadioButton2 is chosen and UkazPocet shows them.
        LabelZbyva.Visible = False
        Label13.Visible = False
        Button1.Visible = True
        Button2.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        CheckBox3.Visible = True
        CheckBox4.Visible = True
        CheckBox5.Visible = True
        CheckBox6.Visible = True
        CheckBox7.Visible = True
        RadioButton1.Visible = True
        RadioButton2.Visible = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Age in a year is computed as that calendar year minus the birth year, ignoring month and
    ''' day. Each checked CheckBox1 to CheckBox7 stands for one year from 2019 to 2025, and
    ''' unchecked years keep their current group.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim RokNarozeni As Integer
        Dim RokDitetem As Integer
        Dim RokDorostem As Integer
        Dim RokDospelym As Integer

        'načte hodnoty z nastavení roků přeřazení členů
        Try
            ' Assigning text to an Integer converts it implicitly and throws on empty or
            ' non-numeric input. The Catch reports it and stops before anything is hidden or
            ' changed.
            RokDitetem = TextBox1.Text
            RokDorostem = TextBox2.Text
            RokDospelym = TextBox3.Text
        Catch ex As Exception
            MsgBox("Chybně nastavené roky pro přiřazení věkových skupin!")
            Exit Sub
        End Try

        ' Confirmation comes before the controls are hidden, so answering No leaves the form fully
        ' usable.
        If RadioButton1.Checked Then
            'test na potvrzení nasavení u aktuálního člena
            If MsgBox("Je připraveno spuštění nastavení věkových skupin na aktuální kartě člena." & vbCrLf & "Mám provést nastavení?", vbYesNo) = vbNo Then
                Exit Sub
            End If
        Else
            'test na potvrzení nasavení u všech členů
            If MsgBox("Je připraveno spuštění nastavení věkových skupin na všech kartách databáze podle nastavených parametrů. Tento proces po spuštění nelze zastavit." & vbCrLf & "Jsou nastavené parametry v pořádku a mám pokračovat?", vbYesNo) = vbNo Then
                Exit Sub
            End If
        End If

        ' The inputs are hidden for the whole run so the limits, years and mode cannot be changed
        ' mid-run. Only the failed-date path below shows them again, because every other path ends
        ' by closing the form.
        Button1.Visible = False
        Button2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        CheckBox3.Visible = False
        CheckBox4.Visible = False
        CheckBox5.Visible = False
        CheckBox6.Visible = False
        CheckBox7.Visible = False
        RadioButton1.Visible = False
        RadioButton2.Visible = False

        ' Single-member mode only edits the combo boxes on the KartyClenu form. Nothing is written
        ' to the database here.
        If RadioButton1.Checked Then
            Try
                ' CDate throws on text that is not a date, for example an empty field. The Catch
                ' then restores every hidden control so the user can fix the card and try again.
                RokNarozeni = CDate(KartyClenu.DatumNarozeniTextBox.Text).Year
            Catch ex As Exception
                MsgBox("Chyba v datu narození požadovaného člena (aktuálně zobrazeného na kartě)!")
                Button1.Visible = True
                Button2.Visible = True
                TextBox1.Visible = True
                TextBox2.Visible = True
                TextBox3.Visible = True
                CheckBox1.Visible = True
                CheckBox2.Visible = True
                CheckBox3.Visible = True
                CheckBox4.Visible = True
                CheckBox5.Visible = True
                CheckBox6.Visible = True
                CheckBox7.Visible = True
                RadioButton1.Visible = True
                RadioButton2.Visible = True
                Exit Sub
            End Try

            If CheckBox1.Checked Then
                ' The four tests cover consecutive bands: below RokDitetem, from RokDitetem up to
                ' RokDorostem, from RokDorostem up to RokDospelym, and from RokDospelym up. With
                ' limits 15, 19 and 65 and a birth year of 2010, 2019 gives age 9 (Děti) and 2025
                ' gives age 15 (Dorost).
                If CInt(2019 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2019ComboBox.Text = "Děti"
                End If
                ' CInt turns each comparison into -1 (True) or 0 (False). The bitwise And of two
                ' such values is -1 only when both hold, so it acts as a logical And. With
                ' ascending limits exactly one of the four tests matches; otherwise several can
                ' match, and the last assignment wins.
                If CInt(2019 - RokNarozeni >= RokDitetem) And CInt(2019 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2019ComboBox.Text = "Dorost"
                End If
                If CInt(2019 - RokNarozeni >= RokDorostem) And CInt(2019 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2019ComboBox.Text = "Dospělí"
                End If
                If CInt(2019 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2019ComboBox.Text = "Důchodci"
                End If
                ' Refresh repaints the combo box at once instead of waiting for the next message
                ' loop pass.
                KartyClenu.VekovaSkupina2019ComboBox.Refresh()
            End If
            ' The same four-band test repeats for each remaining year, differing only in the year
            ' constant and the target combo box.
            If CheckBox2.Checked Then
                If CInt(2020 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2020ComboBox.Text = "Děti"
                End If
                If CInt(2020 - RokNarozeni >= RokDitetem) And CInt(2020 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2020ComboBox.Text = "Dorost"
                End If
                If CInt(2020 - RokNarozeni >= RokDorostem) And CInt(2020 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2020ComboBox.Text = "Dospělí"
                End If
                If CInt(2020 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2020ComboBox.Text = "Důchodci"
                End If
                KartyClenu.VekovaSkupina2020ComboBox.Refresh()
            End If
            If CheckBox3.Checked Then
                If CInt(2021 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2021ComboBox.Text = "Děti"
                End If
                If CInt(2021 - RokNarozeni >= RokDitetem) And CInt(2021 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2021ComboBox.Text = "Dorost"
                End If
                If CInt(2021 - RokNarozeni >= RokDorostem) And CInt(2021 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2021ComboBox.Text = "Dospělí"
                End If
                If CInt(2021 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2021ComboBox.Text = "Důchodci"
                End If
                KartyClenu.VekovaSkupina2021ComboBox.Refresh()
            End If
            If CheckBox4.Checked Then
                If CInt(2022 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2022ComboBox.Text = "Děti"
                End If
                If CInt(2022 - RokNarozeni >= RokDitetem) And CInt(2022 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2022ComboBox.Text = "Dorost"
                End If
                If CInt(2022 - RokNarozeni >= RokDorostem) And CInt(2022 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2022ComboBox.Text = "Dospělí"
                End If
                If CInt(2022 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2022ComboBox.Text = "Důchodci"
                End If
                KartyClenu.VekovaSkupina2022ComboBox.Refresh()
            End If
            If CheckBox5.Checked Then
                If CInt(2023 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2023ComboBox.Text = "Děti"
                End If
                If CInt(2023 - RokNarozeni >= RokDitetem) And CInt(2023 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2023ComboBox.Text = "Dorost"
                End If
                If CInt(2023 - RokNarozeni >= RokDorostem) And CInt(2023 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2023ComboBox.Text = "Dospělí"
                End If
                If CInt(2023 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2023ComboBox.Text = "Důchodci"
                End If
                KartyClenu.VekovaSkupina2023ComboBox.Refresh()
            End If
            If CheckBox6.Checked Then
                If CInt(2024 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2024ComboBox.Text = "Děti"
                End If
                If CInt(2024 - RokNarozeni >= RokDitetem) And CInt(2024 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2024ComboBox.Text = "Dorost"
                End If
                If CInt(2024 - RokNarozeni >= RokDorostem) And CInt(2024 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2024ComboBox.Text = "Dospělí"
                End If
                If CInt(2024 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2024ComboBox.Text = "Důchodci"
                End If
                KartyClenu.VekovaSkupina2024ComboBox.Refresh()
            End If
            If CheckBox7.Checked Then
                If CInt(2025 - RokNarozeni) < RokDitetem Then
                    KartyClenu.VekovaSkupina2025ComboBox.Text = "Děti"
                End If
                If CInt(2025 - RokNarozeni >= RokDitetem) And CInt(2025 - RokNarozeni < RokDorostem) Then
                    KartyClenu.VekovaSkupina2025ComboBox.Text = "Dorost"
                End If
                If CInt(2025 - RokNarozeni >= RokDorostem) And CInt(2025 - RokNarozeni < RokDospelym) Then
                    KartyClenu.VekovaSkupina2025ComboBox.Text = "Dospělí"
                End If
                If CInt(2025 - RokNarozeni) >= RokDospelym Then
                    KartyClenu.VekovaSkupina2025ComboBox.Text = "Důchodci"
                End If
                KartyClenu.VekovaSkupina2025ComboBox.Refresh()
            End If

            ' Closing returns the user to the card with the new groups shown but not yet saved
            ' from this form.
            Me.Close()
        End If

        If RadioButton2.Checked Then
            ' The card form is closed while the table is rewritten and shown again after the
            ' update, so that it cannot later save its old age groups over the new ones. This
            ' dialog closes first: the card it was opened from cannot be closed while the dialog
            ' still holds it (Mono ignores that Close).
            Me.Close()
            KartyClenu.Close()
            Dim spojeni As New System.Data.OleDb.OleDbConnection
            Dim Provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
            Dim Zdroj As String = "Data Source = " & AdresaDatabaze
            ' Only ID, the birth date and the seven group columns are selected. The command
            ' builder needs the key column in the SELECT to generate the UPDATE statement that
            ' Update uses.
            Dim DotazSQL As String = "SELECT ID, DatumNarozeni, VekovaSkupina2019, VekovaSkupina2020, VekovaSkupina2021, VekovaSkupina2022, VekovaSkupina2023, VekovaSkupina2024, VekovaSkupina2025 FROM Cleni"
            Dim OleDbAdapter As OleDbDataAdapter
            Dim DataSet As DataSet
            Dim CommandBuilder As OleDbCommandBuilder
            Dim i As Long
            'spojeni s databází
            spojeni.ConnectionString = Provider & Zdroj
            OleDbAdapter = New OleDbDataAdapter(DotazSQL, spojeni)
            'načtení databáze do DataSet
            DataSet = New DataSet
            ' The DataSet is a detached copy. All edits in the loop stay in memory until the
            ' single Update call after the loop.
            OleDbAdapter.Fill(DataSet, "Cleni")
            'tohle se musí zadat kvůli Update  
            CommandBuilder = New OleDbCommandBuilder(OleDbAdapter)

            'cyklus přenastavení věkových skupin
            For i = 0 To DataSet.Tables("Cleni").Rows.Count - 1
                ' The countdown drops before each row is processed, so it reaches zero on the last
                ' row even when that row fails.
                LabelZbyva.Text = CLng(LabelZbyva.Text) - 1
                ' The loop runs on the UI thread without pumping messages, so an explicit Refresh
                ' is needed to show each new count.
                LabelZbyva.Refresh()
                ' The Try wraps one row, so a failing row reports an error and the loop moves on
                ' to the next row. That row keeps whatever group values it already had, apart from
                ' any years set before the failure.
                Try
                    ' Year is resolved late-bound on the field value. A DBNull birth date has no
                    ' Year, so it throws into the row's Catch.
                    RokNarozeni = CInt(DataSet.Tables("Cleni").Rows(CInt(i))("DatumNarozeni").Year)
                    ' Same banding as the single-member branch, but written to the DataRow
                    ' columns. Setting a field marks the row Modified, so Update sends it.
                    If CheckBox1.Checked Then
                        If CInt(2019 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2019") = "Děti"
                        End If
                        If CInt(2019 - RokNarozeni >= RokDitetem) And CInt(2019 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2019") = "Dorost"
                        End If
                        If CInt(2019 - RokNarozeni >= RokDorostem) And CInt(2019 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2019") = "Dospělí"
                        End If
                        If CInt(2019 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2019") = "Důchodci"
                        End If
                    End If
                    If CheckBox2.Checked Then
                        If CInt(2020 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2020") = "Děti"
                        End If
                        If CInt(2020 - RokNarozeni >= RokDitetem) And CInt(2020 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2020") = "Dorost"
                        End If
                        If CInt(2020 - RokNarozeni >= RokDorostem) And CInt(2020 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2020") = "Dospělí"
                        End If
                        If CInt(2020 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2020") = "Důchodci"
                        End If
                    End If
                    If CheckBox3.Checked Then
                        If CInt(2021 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2021") = "Děti"
                        End If
                        If CInt(2021 - RokNarozeni >= RokDitetem) And CInt(2021 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2021") = "Dorost"
                        End If
                        If CInt(2021 - RokNarozeni >= RokDorostem) And CInt(2021 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2021") = "Dospělí"
                        End If
                        If CInt(2021 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2021") = "Důchodci"
                        End If
                    End If
                    If CheckBox4.Checked Then
                        If CInt(2022 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2022") = "Děti"
                        End If
                        If CInt(2022 - RokNarozeni >= RokDitetem) And CInt(2022 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2022") = "Dorost"
                        End If
                        If CInt(2022 - RokNarozeni >= RokDorostem) And CInt(2022 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2022") = "Dospělí"
                        End If
                        If CInt(2022 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2022") = "Důchodci"
                        End If
                    End If
                    If CheckBox5.Checked Then
                        If CInt(2023 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2023") = "Děti"
                        End If
                        If CInt(2023 - RokNarozeni >= RokDitetem) And CInt(2023 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2023") = "Dorost"
                        End If
                        If CInt(2023 - RokNarozeni >= RokDorostem) And CInt(2023 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2023") = "Dospělí"
                        End If
                        If CInt(2023 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2023") = "Důchodci"
                        End If
                    End If
                    If CheckBox6.Checked Then
                        If CInt(2024 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2024") = "Děti"
                        End If
                        If CInt(2024 - RokNarozeni >= RokDitetem) And CInt(2024 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2024") = "Dorost"
                        End If
                        If CInt(2024 - RokNarozeni >= RokDorostem) And CInt(2024 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2024") = "Dospělí"
                        End If
                        If CInt(2024 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2024") = "Důchodci"
                        End If
                    End If
                    If CheckBox7.Checked Then
                        If CInt(2025 - RokNarozeni) < RokDitetem Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2025") = "Děti"
                        End If
                        If CInt(2025 - RokNarozeni >= RokDitetem) And CInt(2025 - RokNarozeni < RokDorostem) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2025") = "Dorost"
                        End If
                        If CInt(2025 - RokNarozeni >= RokDorostem) And CInt(2025 - RokNarozeni < RokDospelym) Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2025") = "Dospělí"
                        End If
                        If CInt(2025 - RokNarozeni) >= RokDospelym Then
                            DataSet.Tables("Cleni").Rows(CInt(i))("VekovaSkupina2025") = "Důchodci"
                        End If
                    End If
                Catch ex As Exception
                    ' One message box appears per failing row, and each one blocks the loop until
                    ' it is dismissed.
                    MsgBox("Chyba v zápisu dat!")
                End Try
            Next i
            ' Sends one UPDATE per modified row through the commands built by OleDbCommandBuilder.
            ' Rows whose values were never assigned stay Unchanged and are skipped.
            OleDbAdapter.Update(DataSet, "Cleni")
            ' Forces the countdown to zero after the update.
            LabelZbyva.Text = CInt(0)
            Me.Close()
            MsgBox("Hotovo!")
            ' Shows the card form again after the table has been rewritten, as the comment before
            ' the card was closed explains.
            KartyClenu.Show()
        End If
    End Sub

    ''' <summary>
    ''' The countdown only makes sense when every row is processed, so its value label and caption
    ''' are shown only in all-members mode.
    ''' </summary>
    Private Sub UkazPocet()

        'pokud je zaškrtnutá volba pouze u tohoto člena, u ostatních ponechat
        If RadioButton1.Checked Then
            LabelZbyva.Visible = False
            Label13.Visible = False
        Else
            LabelZbyva.Visible = True
            Label13.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons raise CheckedChanged on every switch (one unchecking, one checking), so
    ''' UkazPocet may run twice. Because it only reads RadioButton1, the result is the same either
    ''' time.
    ''' </summary>
    Private Sub UkazPocet_RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        UkazPocet()
    End Sub

    ''' <summary>
    ''' Arrow keys and Enter move focus in a ring over the controls tagged 10, 11 and 12. Right,
    ''' Down and Enter step forward with 12 wrapping to 10. Left and Up step back with 10 wrapping
    ''' to 12. For example, Tag 11 with Down focuses Tag 12, and Tag 12 with Down focuses Tag 10.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown
        Dim XX As Control = sender
        ' The Tag is converted to an Integer here, so each box handled by this routine needs a
        ' numeric Tag.
        Dim Pozice As Integer = XX.Tag
        Dim Zbytek = Pozice Mod 10
        Dim Rozdil = Pozice - Zbytek
        Select Case e.KeyCode
            Case Keys.Right, Keys.Down, Keys.Enter
                If Pozice = 12 Then
                    Pozice = 10
                Else
                    Pozice += 1
                End If
            Case Keys.Left, Keys.Up
                If Pozice = 10 Then
                    Pozice = 12
                Else
                    Pozice -= 1
                End If
            Case Else
                ' Any other key is left to the text box as usual.
                Exit Sub
        End Select
        ' Only direct children of the form are searched. SingleOrDefault throws if two of them
        ' share the target Tag, so the Tag numbers must be unique among them.
        Dim XXX = Me.Controls.OfType(Of Control)().SingleOrDefault(Function(YYY) YYY.Tag = Pozice)
        XXX.Focus()
        ' Marking the key handled stops the text box from also acting on it, for example moving
        ' the caret.
        e.Handled = True

    End Sub
End Class
