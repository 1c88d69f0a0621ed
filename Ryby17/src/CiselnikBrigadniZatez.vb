' Edits and saves the single Nastaveni settings table through a data-bound form whose text boxes
' form a grid that arrow and Enter keys walk around. Saving goes through UpdateDatabase: on a
' concurrency conflict it reloads the database copy into TempNastaveniDataTable, shows database,
' original and edited values side by side, and either keeps the edits and saves again or takes the
' database values. Closing the form asks to save pending changes and stays open if that save hits
' a general error, using the UlozeniSelhalo flag.
Imports System.Threading

Public Class CiselnikBrigadniZatez
    ''' <summary>
    ''' Scratch copy of the table, refilled from the database only while a concurrency conflict is
    ''' being resolved, then merged into the bound table.
    ''' </summary>
    Dim TempNastaveniDataTable As New BrigadniZatezDataSet.NastaveniDataTable
    ''' <summary>
    ''' Set only by the general error branch of UpdateDatabase and read by FormClosing, which clears
    ''' it before each close attempt.
    ''' </summary>
    Dim UlozeniSelhalo As Boolean
    Private Sub UpdateDatabase()
        ' Pushes the value still being typed into the row. Without this, the last edited field
        ' would not be saved.
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        ' Commits the pending row edit into the DataTable so Update sees it as a modified row.
        Me.NastaveniBindingSource.EndEdit()
        Try
            Me.NastaveniTableAdapter.Update(Me.BrigadniZatezDataSet.Nastaveni)
            Me.LabelUlozeno.Visible = True
            Me.LabelUlozeno.Refresh()
            ' The UI thread blocks here, so Refresh above is needed for the label to paint before
            ' the pause; it is visible for one second.
            System.Threading.Thread.Sleep(1000)
            Me.LabelUlozeno.Visible = False
        Catch ex As Data.DBConcurrencyException
            Dim response As DialogResult
            response = MessageBox.Show(CreateMessage(CType(ex.Row, BrigadniZatezDataSet.NastaveniRow)),
            "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(response)
        Catch ex As Exception
            UlozeniSelhalo = True
            MsgBox("Chyba při pokusu o uložení dat..." & vbCr &
                    "UPOZORNĚNÍ: Nelze provádět změny v již uložených datech!" & vbCr & ex.Message)
        End Try
    End Sub

    Private Function CreateMessage(ByVal cr As BrigadniZatezDataSet.NastaveniRow) As String
        Dim msg As String
        ' If the row was deleted in the database, Find returns Nothing and this part stays empty.
        msg = "Stav databáze: " & GetRowData(GetCurrentRowInDB(cr),
                  DataRowVersion.Default) & vbCrLf
        msg = msg & "Původní data v databázi: " & GetRowData(cr,
                  DataRowVersion.Original) & vbCrLf
        msg = msg & "Požadovaná změna: " & GetRowData(cr,
                  DataRowVersion.Current) & vbCrLf
        msg = msg & "Chcete data uložit, i když byla data během vaší editace" &
                    " změněna?"
        Return msg
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As _
                BrigadniZatezDataSet.NastaveniRow) As BrigadniZatezDataSet.NastaveniRow
        ' Fill refreshes rows of the scratch table matched by primary key, which Rows.Find also
        ' requires.
        Me.NastaveniTableAdapter.Fill(Me.TempNastaveniDataTable)
        Dim CustRow As BrigadniZatezDataSet.NastaveniRow
        ' Looks up by the original ID, so a row whose key was edited locally is still found.
        CustRow = CType(Me.TempNastaveniDataTable.Rows.Find(RowWithError("ID", DataRowVersion.Original)),
                  BrigadniZatezDataSet.NastaveniRow)
        Return CustRow
    End Function

    Private Function GetRowData(ByVal custRow As BrigadniZatezDataSet.NastaveniRow,
                    ByVal RowVersion As DataRowVersion) As String
        Dim buildString As String = ""
        Dim i As Integer
        ' Returns an empty string instead of failing on a missing row or a version the row lacks,
        ' such as Original for a newly added row.
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return buildString
        For i = 0 To custRow.Table.Columns.Count - 1
            ' Each value is followed by a space, so columns 3 and "abc" give "3 abc ".
            buildString &= custRow(i, RowVersion).ToString & " "
        Next
        Return buildString
    End Function


    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case DialogResult.Yes
                ' With preserveChanges True the local edits stay as current values while the
                ' original values become the database ones, so the retried Update passes the
                ' concurrency check unless the row changed again, which leads back here.
                Me.BrigadniZatezDataSet.Nastaveni.Merge(Me.TempNastaveniDataTable, True)
                Call UpdateDatabase()
            Case DialogResult.No
                ' Without preserveChanges the database values overwrite the local edits,
                ' discarding them.
                Me.BrigadniZatezDataSet.Nastaveni.Merge(Me.TempNastaveniDataTable)
                MsgBox("Uložení dat bylo zrušeno!")
        End Select
    End Sub

    Private Sub ZavriTo()
        Me.Validate()
        Me.NastaveniBindingSource.EndEdit()
        ' Asks only when something changed.
        If Me.BrigadniZatezDataSet.HasChanges Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then UpdateDatabase()
        End If
    End Sub
    Private Sub CiselnikBrigadniZatez_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UlozeniSelhalo = False
        ZavriTo()
        ' A declined concurrency conflict does not set the flag, so the window still closes.
        If UlozeniSelhalo Then e.Cancel = True
    End Sub

    Private Sub CiselnikBrigadniZatez_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono's binding cannot turn an empty text into a number, so it keeps the focus in the field
        ' and refuses to close the window; an emptied field stands for no value, as in .NET.
        For Each pole In Controls.OfType(Of TextBox)()
            AddHandler pole.DataBindings(0).Parse, Sub(s, a) If CStr(a.Value) = "" Then a.Value = DBNull.Value
        Next
        Try
            Me.NastaveniBindingSource.DataMember = "Nastaveni"
            Me.NastaveniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            Me.NastaveniTableAdapter.Fill(Me.BrigadniZatezDataSet.Nastaveni)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub NastaveniBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles NastaveniBindingNavigatorSaveItem.Click
        UpdateDatabase()
        VyhledaniParametru = False
    End Sub

    ''' <summary>
    ''' Tags are two-digit cell numbers: the tens digit is the row 1 to 9, the units digit the
    ''' column 1 to 7.
    ''' </summary>
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles Zena2025TextBox.KeyDown, Dite2025TextBox.KeyDown, Funkcionar2025TextBox.KeyDown, Sponzor2025TextBox.KeyDown, Duchodce2025TextBox.KeyDown, ZTP2025TextBox.KeyDown, Invalida2025TextBox.KeyDown, Zadne2025TextBox.KeyDown, Zena2024TextBox.KeyDown, Dite2024TextBox.KeyDown, Funkcionar2024TextBox.KeyDown, Sponzor2024TextBox.KeyDown, Duchodce2024TextBox.KeyDown, ZTP2024TextBox.KeyDown, Invalida2024TextBox.KeyDown, Zadne2024TextBox.KeyDown, Zena2023TextBox.KeyDown, Dite2023TextBox.KeyDown, Funkcionar2023TextBox.KeyDown, Sponzor2023TextBox.KeyDown, Duchodce2023TextBox.KeyDown, ZTP2023TextBox.KeyDown, Invalida2023TextBox.KeyDown, Zadne2023TextBox.KeyDown, Zena2022TextBox.KeyDown, Funkcionar2022TextBox.KeyDown, Dite2022TextBox.KeyDown, Sponzor2022TextBox.KeyDown, Duchodce2022TextBox.KeyDown, ZTP2022TextBox.KeyDown, Invalida2022TextBox.KeyDown, Zadne2022TextBox.KeyDown, Zena2021TextBox.KeyDown, Dite2021TextBox.KeyDown, Funkcionar2021TextBox.KeyDown, Sponzor2021TextBox.KeyDown, Duchodce2021TextBox.KeyDown, ZTP2021TextBox.KeyDown, Invalida2021TextBox.KeyDown, Zadne2021TextBox.KeyDown, Zena2020TextBox.KeyDown, Dite2020TextBox.KeyDown, Funkcionar2020TextBox.KeyDown, Sponzor2020TextBox.KeyDown, Duchodce2020TextBox.KeyDown, ZTP2020TextBox.KeyDown, Invalida2020TextBox.KeyDown, Zadne2020TextBox.KeyDown, Zena2019TextBox.KeyDown, Dite2019TextBox.KeyDown, Funkcionar2019TextBox.KeyDown, Sponzor2019TextBox.KeyDown, Duchodce2019TextBox.KeyDown, ZTP2019TextBox.KeyDown, Invalida2019TextBox.KeyDown, Zadne2019TextBox.KeyDown, Dorost2019TextBox.KeyDown, Dorost2020TextBox.KeyDown, Dorost2021TextBox.KeyDown, Dorost2022TextBox.KeyDown, Dorost2023TextBox.KeyDown, Dorost2024TextBox.KeyDown, Dorost2025TextBox.KeyDown
        Dim tagCislo As Integer = CType(sender, Control).Tag
        Dim tag_s As Integer
        Dim tag_d As Integer
        tag_d = tagCislo Mod 10
        tag_s = tagCislo - tag_d
        Select Case e.KeyCode
            Case Keys.Right, Keys.Enter
                If tagCislo = 97 Then
                    tagCislo = 11
                ElseIf tag_d = 7 Then
                    tagCislo = tagCislo + 4
                Else
                    tagCislo = tagCislo + 1
                End If

            Case Keys.Left
                If tagCislo = 11 Then
                    tagCislo = 97
                ElseIf tag_d = 1 Then
                    tagCislo = tagCislo - 4
                Else
                    tagCislo = tagCislo - 1
                End If

            Case Keys.Down
                If tag_s = 90 Then
                    ' From row 9 down wraps to row 1 in the same column, e.g. 93 - 80 = 13.
                    tagCislo = tagCislo - 80
                Else
                    tagCislo = tagCislo + 10
                End If

            Case Keys.Up
                If tag_s = 10 Then
                    tagCislo = tagCislo + 80
                Else
                    tagCislo = tagCislo - 10
                End If
            Case Else
                Exit Sub
        End Select
        ' Focus moves to the one direct child control whose Tag equals the new number.
        Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = tagCislo).Focus()
        ' Marks the key as handled so the text box does not also act on it.
        e.Handled = True
    End Sub
End Class
