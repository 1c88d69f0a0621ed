' Loads the member cards and their child tables from the Access database, saves edits back, and
' stamps each changed card field with the time of the change. Loading fills the Cleni table
' through SQLKartyClenu and each child table through its own table adapter, binding the children
' through the dataset relations. Every save path ends edits first; UpdateDatabase then stamps
' through PridejRazitko before CleniTableAdapter.Update runs. A concurrency conflict is resolved
' through CreateMessage, GetCurrentRowInDB and ProcessDialogResult, which share TempCleniDataTable
' as the fresh copy of the database rows. Closing the form and adding a card go through the same
' save and binding steps.
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports System.Threading

Partial Public Class KartyClenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For every modified card, writes the current time into the "Cas" column paired with each
    ''' field whose value changed since the last load or save, so each field carries its own change
    ''' time.
    ''' </summary>
    Public Sub PridejRazitko()
        Dim DataTableModified As New DataTable
        Try
            ' GetChanges returns Nothing when no row is modified, so reading Rows throws and the
            ' method leaves with nothing to stamp.
            Dim pocet As Long = KartyClenuDataSet.Tables("Cleni").GetChanges(DataRowState.Modified).Rows.Count
        Catch ex As Exception
            Exit Sub
        End Try
        DataTableModified = KartyClenuDataSet.Tables("Cleni").GetChanges(DataRowState.Modified)
        Dim radek As Long
        ' Taken once, so every field changed in this save gets exactly the same time.
        Dim CasZmeny As Date = Date.Now
        Dim radekVdata As Long
        Dim radekNalezen As Long
        For radek = 0 To DataTableModified.Rows.Count - 1 Step 1
            ' Rows are matched by Legitimace, so the stamp is written to the live row in the
            ' dataset and not to the detached copy from GetChanges. A card removed before the save
            ' cannot be read, so deleted rows are passed over.
            For radekVdata = 0 To KartyClenuDataSet.Tables("Cleni").Rows.Count - 1 Step 1
                If KartyClenuDataSet.Tables("Cleni").Rows(radekVdata).RowState <> DataRowState.Deleted AndAlso KartyClenuDataSet.Tables("Cleni").Rows(radekVdata)("Legitimace") = DataTableModified.Rows(radek)("Legitimace") Then
                    radekNalezen = radekVdata
                    Exit For
                End If
            Next radekVdata
            Dim column As DataColumn
            For Each column In DataTableModified.Columns
                ' ID, Legitimace and every column whose name starts with "Cas" are not stamped, so
                ' the stamp columns never stamp themselves.
                If column.ColumnName <> "ID" And column.ColumnName <> "Legitimace" And InStr(1, column.ColumnName, "Cas", CompareMethod.Binary) <> 1 Then
                    Try
                        ' Both branches stamp only when the text of the original and the current
                        ' value differ. If Telefon was "123" and is now "456", CasTelefon gets
                        ' CasZmeny; a field whose text is unchanged keeps its old stamp.
                        If DataTableModified.Rows(radek)(column.ColumnName, DataRowVersion.Original).ToString = VariantType.Null.ToString And DataTableModified.Rows(radek)(column.ColumnName, DataRowVersion.Current).ToString <> VariantType.Null.ToString Or DataTableModified.Rows(radek)(column.ColumnName, DataRowVersion.Original).ToString <> VariantType.Null.ToString And DataTableModified.Rows(radek)(column.ColumnName, DataRowVersion.Current).ToString = VariantType.Null.ToString Then
                            KartyClenuDataSet.Cleni.Rows(radekNalezen)("Cas" & column.ColumnName) = CasZmeny
                        Else
                            If DataTableModified.Rows(radek).Item(column.ColumnName, DataRowVersion.Original).ToString <> DataTableModified.Rows(radek).Item(column.ColumnName, DataRowVersion.Current).ToString Then
                                KartyClenuDataSet.Cleni.Rows(radekNalezen)("Cas" & column.ColumnName) = CasZmeny
                            End If
                        End If
                    Catch ex As Exception
                        ' A failure here, such as a column with no matching "Cas" column, is
                        ' reported and the loop goes on with the next column.
                        MsgBox("Nepodařilo se zapsat čas změny!" & vbNewLine & ex.ToString)
                    End Try
                End If
            Next
        Next radek
    End Sub

    ''' <summary>
    ''' Saves the Cleni table with change stamps and briefly shows the saved label; a concurrency
    ''' conflict lets the user force the save or discard the edits.
    ''' </summary>
    Public Sub UpdateDatabase()
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.CleniBindingSource.EndEdit()
        ' Must run after EndEdit, so the last edit is among the changes, and before Update, so the
        ' stamps are written in the same update.
        PridejRazitko()
        Try
            CleniTableAdapter.Update(Me.KartyClenuDataSet.Cleni)
            LabelUlozeno.Visible = True
            ' Sleep blocks the UI thread, so the label is painted now or it would never be seen.
            LabelUlozeno.Refresh()
            Thread.Sleep(1000)
            LabelUlozeno.Visible = False
        Catch DBCEx As DBConcurrencyException
            Dim DBCExRow As KartyClenuDataSet.CleniRow ' Display an error dialog. '
            DBCExRow = DBCEx.Row
            ' DBConcurrencyException means another writer changed the row since it was loaded; the
            ' user sees both versions and answers Yes to overwrite or No to discard.
            Dim Response As DialogResult = MessageBox.Show(CreateMessage(DBCExRow), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(Response)
        Catch ex As Exception
            MsgBox("Chyba při pokusu o uložení dat...  " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same save as UpdateDatabase but with no change stamps and no saved label.
    ''' </summary>
    Public Sub UpdateDatabaseObsluha()
        ' Mono's Validate does nothing, so the focused control's bindings are written here.
        ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
        Me.CleniBindingSource.EndEdit()
        Try
            CleniTableAdapter.Update(Me.KartyClenuDataSet.Cleni)
        Catch DBCEx As DBConcurrencyException
            Dim DBCExRow As KartyClenuDataSet.CleniRow ' Display an error dialog. '
            DBCExRow = DBCEx.Row
            Dim Response As DialogResult = MessageBox.Show(CreateMessage(DBCExRow), "Varování: Původní data byla před uložení změněna!", MessageBoxButtons.YesNo)
            ProcessDialogResult(Response)
        Catch ex As Exception
            MsgBox("Chyba při pokusu o uložení dat...  " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the conflict text from three lines: the row now stored in the database, the values
    ''' this form loaded, and the values the user wants to write.
    ''' </summary>
    Private Function CreateMessage(ByVal cr As KartyClenuDataSet.CleniRow) As String
        Return ("Aktuální stav databáze: " & GetRowData(GetCurrentRowInDB(cr), DataRowVersion.Default) & vbCrLf & "Původní data v databázi: " & GetRowData(cr, DataRowVersion.Original) & vbCrLf & "Požadovaná změna: " & GetRowData(cr, DataRowVersion.Current) & vbCrLf & "Chcete data uložit, i když byla data během vaší editace změněna?")
    End Function

    Private Function GetCurrentRowInDB(ByVal RowWithError As KartyClenuDataSet.CleniRow) As KartyClenuDataSet.CleniRow ' Create a temporary table. TempCleniDataTable is a class-scope variable. '
        ' Refilling loads the values stored now, and FindByID looks up the conflicting row by its
        ' primary key.
        ' The form's own query, so the merge brings in no cards its filter left out.
        TempCleniDataTable.Clear()
        Dim radkyVDatabazi As New OleDbDataAdapter(SQLKartyClenu, CleniTableAdapter.Connection)
        radkyVDatabazi.Fill(TempCleniDataTable)
        ' The original ID is used because the current one can differ; FindByID gives Nothing when
        ' the card is no longer in the database, and GetRowData then returns an empty string.
        Return TempCleniDataTable.FindByID(RowWithError("ID", DataRowVersion.Original))
    End Function

    ''' <summary>
    ''' Joins every column of the row in the given version, each followed by a space. A missing row,
    ''' or a version the row lacks (an added row has no Original), gives an empty string.
    ''' </summary>
    Private Function GetRowData(ByVal custRow As KartyClenuDataSet.CleniRow, ByVal RowVersion As DataRowVersion) As String
        Dim TempStr As String = ""
        If custRow Is Nothing OrElse Not custRow.HasVersion(RowVersion) Then Return TempStr
        For i As Integer = 0 To custRow.Table.Columns.Count - 1 Step 1
            TempStr = TempStr & custRow(i, RowVersion).ToString & " "
        Next
        Return TempStr
    End Function

    ''' <summary>
    ''' Merges TempCleniDataTable, filled by GetCurrentRowInDB during CreateMessage, back into the
    ''' form's table.
    ''' </summary>
    Private Sub ProcessDialogResult(ByVal response As DialogResult)
        Select Case response
            Case DialogResult.Yes ' The user chose to write the contents of the temporary table. '
                ' With preserveChanges set, the user's edits stay as current values while the
                ' original values become the database values, so the retried UpdateDatabase passes
                ' the concurrency check and overwrites the other change.
                Me.KartyClenuDataSet.Cleni.Merge(TempCleniDataTable, True)
                UpdateDatabase()
            Case DialogResult.No ' Do not process the update and provide feedback to the user. '
                ' Without preserveChanges the database values replace the user's edits, so the
                ' conflicting changes are dropped.
                Me.KartyClenuDataSet.Cleni.Merge(TempCleniDataTable)
                MsgBox("Uložení dat bylo zrušeno!")
        End Select
    End Sub

    ''' <summary>
    ''' Set by ZavriTo; True makes FormClosing keep the form open.
    ''' </summary>
    Private ZavreniZruseno As Boolean

    ''' <summary>
    ''' Offers to save before closing. Closing is held only when the user chose to save and the
    ''' Cleni table still has changes afterwards, so the unsaved edits are not lost; answering No
    ''' closes and drops them.
    ''' </summary>
    Private Sub ZavriTo()
        ZavreniZruseno = False
        Me.Validate()
        Me.CleniBindingSource.EndEdit()
        If Me.KartyClenuDataSet.HasChanges() Then
            If MsgBox("Byly provedeny změny v datatech. Mám změny uložit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdateDatabase()
                ' UpdateDatabase reports its own errors, so leftover changes are the only sign
                ' that the save did not go through.
                ZavreniZruseno = Me.KartyClenuDataSet.Cleni.GetChanges() IsNot Nothing
            End If
        End If
    End Sub

    Private Sub KartyClenu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ZavriTo()
        If ZavreniZruseno Then e.Cancel = True
    End Sub

    Private Sub CleniBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles CleniBindingNavigatorSaveItem.Click
        UpdateDatabase()
    End Sub

    ''' <summary>
    ''' Reloads the cards and child tables from the database. By default the current card position
    ''' is kept; NaZacatek = True leaves the position as the reload leaves it.
    ''' </summary>
    Public Sub AktualizujData(Optional NaZacatek As Boolean = False)
        Dim Position As Long
        If NaZacatek = False Then
            ' Stored before Fill, because the reload can move the binding source.
            Position = CleniBindingSource.Position
        End If
        'Aktualizace dat tabulek
        Try
            Dim oDataAdapter As New OleDbDataAdapter(SQLKartyClenu, CleniTableAdapter.Connection)
            ' Fill into the existing table refreshes rows by primary key and adds new ones; it
            ' does not clear the table first.
            oDataAdapter.Fill(Me.KartyClenuDataSet.Cleni)
            'Načtení Karných opatření
            KarnaOpatreniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' DataMember is set to the relation name, so the grid shows only the child rows of the
            ' current card.
            KarnaOpatreniBindingSource.DataMember = "Cleni_KarnaOpatreni"
            KarnaOpatreniTableAdapter.Fill(Me.KartyClenuDataSet.KarnaOpatreni)
            'Načtení Vyznamenání
            VyznamenaniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            VyznamenaniBindingSource.DataMember = "Cleni_Vyznamenani"
            VyznamenaniTableAdapter.Fill(Me.KartyClenuDataSet.Vyznamenani)
            'Načtení Poznamky
            PoznamkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            PoznamkyBindingSource.DataMember = "Cleni_Poznamky"
            PoznamkyTableAdapter.Fill(Me.KartyClenuDataSet.Poznamky)
            'Načtení Brigad
            BrigadyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            BrigadyBindingSource.DataMember = "Cleni_Brigady"
            BrigadyTableAdapter.Fill(Me.KartyClenuDataSet.Brigady)
            'Načtení Povolenek
            PovolenkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            PovolenkyBindingSource.DataMember = "Cleni_Povolenky"
            PovolenkyTableAdapter.Fill(Me.KartyClenuDataSet.Povolenky)
            'Načtení Plateb
            PlatbyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            PlatbyBindingSource.DataMember = "Cleni_Platby"
            PlatbyTableAdapter.Fill(Me.KartyClenuDataSet.Platby)
            'Načtení Úlovků
            UlovkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            UlovkyBindingSource.DataMember = "Cleni_Ulovky"
            UlovkyTableAdapter.Fill(Me.KartyClenuDataSet.Ulovky)
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbNewLine & ex.Message)
        End Try
        ' The position is restored after Vypocty, as the last step.
        Vypocty()
        If NaZacatek = False Then
            CleniBindingSource.Position = Position
        End If
    End Sub

    ''' <summary>
    ''' Connects every table adapter, loads the cards and the child tables filtered to Letopocet,
    ''' fills the lookup lists, marks the current year's controls and sets the column defaults for
    ''' new cards.
    ''' </summary>
    Private Sub KartyClenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection()
        Dim provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim adresaDB As String = "Data Source" & " = " & AdresaDatabaze
        cn.ConnectionString = provider & adresaDB
        ' cn is used only for the lookup tables read after the Try block, so a load error there is
        ' not caught.
        Me.Text = "Karty členů - " & Letopocet
        ' Mono parses an empty date box as 1.1.0001; empty means no birth date, as on .NET.
        AddHandler DatumNarozeniTextBox.DataBindings("Text").Parse, Sub(s, a) If CStr(a.Value) = "" Then a.Value = DBNull.Value
        'Aktualizace dat tabulek
        Try
            'Načtení Členů
            CleniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            ' The card query uses CleniTableAdapter.Connection, so its connection string must be
            ' set on the line before.
            Dim oDataAdapter As New OleDbDataAdapter(SQLKartyClenu, CleniTableAdapter.Connection)
            oDataAdapter.Fill(Me.KartyClenuDataSet.Cleni)
            'Načtení Karných opatření
            KarnaOpatreniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            KarnaOpatreniBindingSource.DataMember = "Cleni_KarnaOpatreni"
            KarnaOpatreniTableAdapter.Fill(Me.KartyClenuDataSet.KarnaOpatreni)
            'Načtení Vyznamenání
            VyznamenaniTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            VyznamenaniBindingSource.DataMember = "Cleni_Vyznamenani"
            VyznamenaniTableAdapter.Fill(Me.KartyClenuDataSet.Vyznamenani)
            'Načtení Poznámky
            PoznamkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            PoznamkyBindingSource.DataMember = "Cleni_Poznamky"
            PoznamkyTableAdapter.Fill(Me.KartyClenuDataSet.Poznamky)
            'Načtení Mimořádných úlovků
            MimoradneUlovkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            MimoradneUlovkyBindingSource.DataMember = "Cleni_MimoradneUlovky"
            MimoradneUlovkyTableAdapter.Fill(Me.KartyClenuDataSet.MimoradneUlovky)
            'Načtení Brigad
            BrigadyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            BrigadyTableAdapter.Fill(Me.KartyClenuDataSet.Brigady)
            ' Only rows whose Rok equals Letopocet are shown, e.g. only 2024 brigades when
            ' Letopocet is 2024; all years stay loaded in the dataset.
            BrigadyBindingSource.Filter = "Rok = " & Letopocet.ToString
            BrigadyBindingSource.DataMember = "Cleni_Brigady"
            'Načtení Povolenek
            PovolenkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            PovolenkyTableAdapter.Fill(Me.KartyClenuDataSet.Povolenky)
            PovolenkyBindingSource.Filter = "Rok = " & Letopocet.ToString
            PovolenkyBindingSource.DataMember = "Cleni_Povolenky"
            'Načtení Plateb
            PlatbyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            PlatbyTableAdapter.Fill(Me.KartyClenuDataSet.Platby)
            PlatbyBindingSource.Filter = "Rok = " & Letopocet.ToString
            PlatbyBindingSource.DataMember = "Cleni_Platby"
            'Načtení Úlovků
            UlovkyTableAdapter.Connection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
            UlovkyTableAdapter.Fill(Me.KartyClenuDataSet.Ulovky)
            UlovkyBindingSource.Filter = "Rok = " & Letopocet.ToString
            UlovkyBindingSource.DataMember = "Cleni_Ulovky"
        Catch ex As Exception
            MsgBox("Nemohu načíst data! Zřejmě v databázi nejsou data nebo není dostupný databázový soubor Data17.mdb!" & vbNewLine & ex.Message)
        End Try

        Dim PrikazSkupinaClenu As String
        PrikazSkupinaClenu = "Select SkupinaClenu FROM CiselnikSkupinyClenu"
        Dim danewSkupinaClenu As OleDbDataAdapter = New OleDbDataAdapter(PrikazSkupinaClenu, cn)
        Dim SkupinaClenu As New DataTable
        danewSkupinaClenu.Fill(SkupinaClenu)
        Dim radek_SkupinaClenu As Long
        ' The same list of member groups fills all seven yearly group boxes, 2019 to 2025.
        For radek_SkupinaClenu = 0 To SkupinaClenu.Rows.Count - 1 Step 1
            Skupina2019ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
            Skupina2020ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
            Skupina2021ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
            Skupina2022ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
            Skupina2023ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
            Skupina2024ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
            Skupina2025ComboBox.Items.Add(SkupinaClenu.Rows(radek_SkupinaClenu)("SkupinaClenu"))
        Next radek_SkupinaClenu
        'ListekVydalComboBox
        Dim PrikazUrad As String
        PrikazUrad = "Select Urad FROM CiselnikUrady"
        Dim daUrad As OleDbDataAdapter = New OleDbDataAdapter(PrikazUrad, cn)
        Dim dtUrad As New DataTable
        daUrad.Fill(dtUrad)
        Dim radekUrad As Long
        For radekUrad = 0 To dtUrad.Rows.Count - 1 Step 1
            ListekVydalComboBox.Items.Add(dtUrad.Rows(radekUrad)("Urad"))
        Next radekUrad
        'ParametryComboBoxy
        Dim PrikazNastaveni As String
        PrikazNastaveni = "Select * FROM Nastaveni"
        '-----
        Dim daNastaveni As OleDbDataAdapter = New OleDbDataAdapter(PrikazNastaveni, cn)
        Dim dtNastaveni As New DataTable
        daNastaveni.Fill(dtNastaveni)
        '-----
        PrikazNastaveni = "Select Parametr1 FROM Nastaveni"
        daNastaveni = New OleDbDataAdapter(PrikazNastaveni, cn)
        Dim dtParametr1 As New DataTable
        daNastaveni.Fill(dtParametr1)
        ' Needs at least one row in Nastaveni; with none, Rows(0) throws outside the Try block and
        ' the load stops here.
        AktivaceParametr1 = dtParametr1.Rows(0)("Parametr1")
        ''----------------------------------------------------------------------------------
        'HledejPrijmeniComboBox
        ''----------------------------------------------------------------------------------
        For Cislo As Integer = 0 To Me.KartyClenuDataSet.Tables("Cleni").Rows.Count - 1 Step 1
            ComboBoxHledejPrijmeni.Items.Add(Me.KartyClenuDataSet.Tables("Cleni").Rows(Cislo).Item("Prijmeni"))
        Next
        ''----------------------------------------------------------------------------------
        'HledejCisloLegitimaceComboBox
        For Cislo As Integer = 0 To Me.KartyClenuDataSet.Tables("Cleni").Rows.Count - 1 Step 1
            ComboBoxHledejCisloLegitimace.Items.Add(Me.KartyClenuDataSet.Tables("Cleni").Rows(Cislo).Item("Legitimace"))
        Next

        Dim SpravneZnamky As Short
        ' Greys Label4 to Label10 and the 2019 to 2025 stamp check boxes, since label number plus
        ' 2015 gives the year.
        For SpravneZnamky = 4 To 10 Step 1
            Me.Controls.Find("Label" & SpravneZnamky.ToString, True).SingleOrDefault.BackColor = Color.Silver
            Me.Controls.Find("Znamka" & (SpravneZnamky + 2015).ToString & "CheckBox", True).SingleOrDefault.BackColor = Color.Silver
        Next SpravneZnamky
        ' Highlights the current year, e.g. Letopocet 2021 gives Label6 and Znamka2021CheckBox.
        ' For a year outside 2019 to 2025 no control is found and SingleOrDefault returns Nothing,
        ' so the BackColor assignment throws.
        Me.Controls.Find("Label" & (Letopocet - 2015).ToString, True).SingleOrDefault.BackColor = Color.PaleTurquoise
        Me.Controls.Find("Znamka" & Letopocet.ToString & "CheckBox", True).SingleOrDefault.BackColor = Color.PaleTurquoise

        TabControl1.TabPages("TabPage2").Text = "Brigády " & Letopocet.ToString 'Brigády
        TabControl1.TabPages("TabPage3").Text = "Povolenky " & Letopocet.ToString 'Povolenky
        TabControl1.TabPages("TabPage7").Text = "Platby " & Letopocet.ToString 'Platby
        TabControl1.TabPages("TabPage8").Text = "Úlovky " & Letopocet.ToString 'Úlovky


        ' Tables(0) is taken as the Cleni table; these defaults fill a card added through the
        ' binding source.
        Me.KartyClenuDataSet.Tables(0).Columns("PlatceBrigad").DefaultValue = False
        Me.KartyClenuDataSet.Tables(0).Columns("Zena").DefaultValue = False
        Me.KartyClenuDataSet.Tables(0).Columns("Znacka").DefaultValue = False
        Me.KartyClenuDataSet.Tables(0).Columns("TitulPred").DefaultValue = ""
        Me.KartyClenuDataSet.Tables(0).Columns("TitulZa").DefaultValue = ""
        Me.KartyClenuDataSet.Tables(0).Columns("ClenOdRoku").DefaultValue = Date.Today.Year
        Me.KartyClenuDataSet.Tables(0).Columns("PSC").DefaultValue = 0
        Dim cyklus As Short
        ' Sets the same defaults for every yearly column set from 2014 to 2025.
        For cyklus = 2014 To 2025 Step 1
            Me.KartyClenuDataSet.Tables(0).Columns("Skupina" & cyklus.ToString).DefaultValue = "---"
            Me.KartyClenuDataSet.Tables(0).Columns("VekovaSkupina" & cyklus.ToString).DefaultValue = "Dospělí"
            ' Past years default to "---" and the current and later years to "člen"; run in 2024,
            ' 2014 to 2023 get "---" while 2024 and 2025 get "člen".
            If Date.Now.Year > cyklus Then
                Me.KartyClenuDataSet.Tables(0).Columns("StavClenstvi" & cyklus.ToString).DefaultValue = "---"
            Else
                Me.KartyClenuDataSet.Tables(0).Columns("StavClenstvi" & cyklus.ToString).DefaultValue = "člen"
            End If
            Me.KartyClenuDataSet.Tables(0).Columns("BrigadniOmezeni" & cyklus.ToString).DefaultValue = "Žádné"
            Me.KartyClenuDataSet.Tables(0).Columns("Znamka" & cyklus.ToString).DefaultValue = False
            ' DefaultValue holds a fixed value, so every card added in this session gets the time
            ' the form loaded, not the time it was added.
            Me.KartyClenuDataSet.Tables(0).Columns("CasSkupina" & cyklus.ToString).DefaultValue = Date.Now
            Me.KartyClenuDataSet.Tables(0).Columns("CasVekovaSkupina" & cyklus.ToString).DefaultValue = Date.Now
            Me.KartyClenuDataSet.Tables(0).Columns("CasStavClenstvi" & cyklus.ToString).DefaultValue = Date.Now
            Me.KartyClenuDataSet.Tables(0).Columns("CasBrigadniOmezeni" & cyklus.ToString).DefaultValue = Date.Now
            Me.KartyClenuDataSet.Tables(0).Columns("CasZnamka" & cyklus.ToString).DefaultValue = Date.Now
        Next cyklus
        Me.KartyClenuDataSet.Tables(0).Columns("GDPR").DefaultValue = False
        Me.KartyClenuDataSet.Tables(0).Columns("GDPRplus").DefaultValue = False
        Me.KartyClenuDataSet.Tables(0).Columns("CasTitulPred").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasJmeno").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasPrijmeni").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasTitulZa").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasDatumNarozeni").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasClenOdRoku").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasBrigadniVyuziti").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasEmail").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasTelefon").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasUlice").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasCP").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasMesto").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasPSC").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasPlatceBrigad").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasZena").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasZnacka").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasListekVydal").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasListekCislo").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasListekPlatnost").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasUpozorneni").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasGDPR").DefaultValue = Date.Now
        Me.KartyClenuDataSet.Tables(0).Columns("CasGDPRplus").DefaultValue = Date.Now

        ' Runs only after the column defaults are in place.
        NactiPovinnosti()

        Vypocty()
    End Sub

    ''' <summary>
    ''' Adds a new card only while the cards stored in the database number fewer than
    ''' LicencePocetClenuMO.
    ''' </summary>
    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        Dim cn As New OleDbConnection()
        Dim provider As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim adresaDB As String = "Data Source" & " = " & AdresaDatabaze
        cn.ConnectionString = provider & adresaDB

        Dim PrikazCelyClen As String = "Select ID FROM Cleni"
        Dim danewCelyClen As OleDbDataAdapter = New OleDbDataAdapter(PrikazCelyClen, cn)
        Dim CelyClen As New DataTable
        danewCelyClen.Fill(CelyClen)
        ' Counts stored cards, not unsaved ones; with a limit of 300 and 299 stored cards one card
        ' is added, with 300 the user is refused.
        If LicencePocetClenuMO > CelyClen.Rows.Count Then
            ' The value still in the focused box goes to the card it was typed on (Mono's Validate does
            ' nothing). Mono adds the row but keeps the old card current, so the new card is ended and shown.
            ActiveControl?.DataBindings.Cast(Of Binding)().ToList().ForEach(Sub(b) b.WriteValue())
            Dim NovaKarta As DataRowView = CType(CleniBindingSource.AddNew(), DataRowView)
            NovaKarta.EndEdit()
            CleniBindingSource.Position = CleniBindingSource.IndexOf(NovaKarta)
        Else
            MsgBox("Lituji, ale v současné chvíli je naplněn licenční počet karet členů!" & vbCr _
                   & "Nemohu proto založit další kartu!")
            Exit Sub
        End If
        ' Reached only after a card was added, since the refusal leaves through Exit Sub.
        DataGridViewStaraData.Rows.Clear()
    End Sub

End Class
