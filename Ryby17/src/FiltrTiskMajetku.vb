' Collects the filter and sort choices for a printed report of Majetek records, turns them into
' SQL, and then opens TiskoveSestavy. On load, three combo boxes are filled from lookup tables
' through the shared database path AdresaDatabaze. On confirm, the shared variables CisloSestavy,
' SQLTiskMajetku and PopisSestavy are written before TiskoveSestavy is shown, so that form finds
' them already set.
Imports System.Data.OleDb

Public Class FiltrTiskMajetku
    Private Sub FiltrTiskMajetku_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The connection is never opened here because OleDbDataAdapter.Fill opens and closes it
        ' itself for each query.
        Dim PripojeniDatabaze As New OleDb.OleDbConnection
        'nastavení parametru připojení
        Dim StringDatabazovehoProvideru As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim StringObsahujiciAdresuDatabaze As String = "Data Source = " & AdresaDatabaze
        'nastavení připojacího řetězce
        PripojeniDatabaze.ConnectionString = (StringDatabazovehoProvideru & StringObsahujiciAdresuDatabaze)

        'vyplnění políček v comboboxech
        Try
            'naplnění comboboxu odpovědnou osobou
            Dim VyberPolozekProOsobu As String = "SELECT Osoba FROM CiselnikMajetekOsoby ORDER BY Osoba"
            'SELECT
            Dim VyberSPolozkami As New OleDb.OleDbDataAdapter(VyberPolozekProOsobu, PripojeniDatabaze)
            Dim VysledekVyberu As New DataTable
            VyberSPolozkami.Fill(VysledekVyberu)

            For Radek = 0 To (VysledekVyberu.Rows.Count - 1)
                OsobaComboBox.Items.Add(VysledekVyberu.Rows(Radek).Item("Osoba"))
            Next

            ' On an empty lookup table, Rows(0) throws. The Catch then shows the message, and any
            ' later combo boxes stay empty because the Try stops at that point.
            OsobaComboBox.Text = VysledekVyberu.Rows(0).Item("Osoba")

            'naplnění comboboxu umístěním
            Dim VyberPolozekProMisto As String = "SELECT Misto FROM CiselnikMajetekMista ORDER BY Misto"
            'SELECT
            VyberSPolozkami = New OleDb.OleDbDataAdapter(VyberPolozekProMisto, PripojeniDatabaze)
            VysledekVyberu = New DataTable
            VyberSPolozkami.Fill(VysledekVyberu)

            For Radek = 0 To (VysledekVyberu.Rows.Count - 1)
                MistoComboBox.Items.Add(VysledekVyberu.Rows(Radek).Item("Misto"))
            Next

            MistoComboBox.Text = VysledekVyberu.Rows(0).Item("Misto")

            'naplnění comboboxu s názvem skupiny majetku
            Dim VyberPolozekProSkupinu As String = "SELECT Skupina FROM CiselnikMajetekSkupiny ORDER BY Skupina"
            'SELECT
            VyberSPolozkami = New OleDb.OleDbDataAdapter(VyberPolozekProSkupinu, PripojeniDatabaze)
            VysledekVyberu = New DataTable
            VyberSPolozkami.Fill(VysledekVyberu)

            For Radek = 0 To (VysledekVyberu.Rows.Count - 1)
                SkupinaComboBox.Items.Add(VysledekVyberu.Rows(Radek).Item("Skupina"))
            Next

            SkupinaComboBox.Text = VysledekVyberu.Rows(0).Item("Skupina")

        Catch ex As Exception
            ' One message covers every failure in the Try, whether a missing file, a missing table
            ' or an empty table. The style 0 + 0 gives an OK-only box.
            MsgBox("Nepodařilo se načíst parametry výběrů z číselníků majetku! Ověřte, že tyto číselníky máte zaplněny!", 0 + 0)

        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closing here leaves the shared report variables untouched and never opens
        ' TiskoveSestavy.
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Ošetření proměnné číslo sestavy
        If RadioButtonA1.Checked = True Then
            ' If no radio button in this group is checked, CisloSestavy keeps whatever value it
            ' had before.
            CisloSestavy = 801
        End If
        If RadioButtonA2.Checked = True Then
            CisloSestavy = 802
        End If
        If RadioButtonA3.Checked = True Then
            CisloSestavy = 803
        End If

        'vytvoření SQL příkazu pro filtrování kusů
        SQLTiskMajetku = "SELECT * FROM Majetek WHERE ID > 0"
        ' The base clause ID > 0 lets every checked filter simply append an AND condition.
        ' PopisSestavy is cleared so that each confirm builds a fresh description.
        PopisSestavy = ""

        'filtrování podle odpovědné osoby
        If CheckBox1.Checked = True Then
            ' Each single quote is doubled so a value containing one stays inside the SQL literal;
            ' for example, O'Neil becomes 'O''Neil'.
            SQLTiskMajetku = SQLTiskMajetku & " AND Osoba = '" & OsobaComboBox.Text.Replace("'", "''") & "'"
            'podmínka když už je zaplněno
            If PopisSestavy <> "" Then
                ' A separator is added only when an earlier filter already wrote text. With the
                ' person and place filters checked, this gives "Odpovědná osoba: X, Místo uložení:
                ' Y".
                PopisSestavy += ", "
            End If
            'zaplnění popisku sestavy o použitý filtr
            PopisSestavy = PopisSestavy & "Odpovědná osoba: " & OsobaComboBox.Text
        End If

        'filtrování podle místa uložení
        If CheckBox2.Checked = True Then
            SQLTiskMajetku = SQLTiskMajetku & " AND Misto = '" & MistoComboBox.Text.Replace("'", "''") & "'"
            'podmínka když už je zaplněno
            If PopisSestavy <> "" Then
                PopisSestavy += ", "
            End If
            'zaplnění popisku sestavy o použitý filtr
            PopisSestavy = PopisSestavy & "Místo uložení: " & MistoComboBox.Text
        End If

        'filtrování podle skupiny
        If CheckBox3.Checked = True Then
            SQLTiskMajetku = SQLTiskMajetku & " AND Skupina = '" & SkupinaComboBox.Text.Replace("'", "''") & "'"
            'podmínka když už je zaplněno
            If PopisSestavy <> "" Then
                PopisSestavy += ", "
            End If
            'zaplnění popisku sestavy o použitý filtr
            PopisSestavy = PopisSestavy & "Skupina: " & SkupinaComboBox.Text
        End If

        'řazení podle inventární číslo
        If RadioButtonB1.Checked = True Then
            ' The sort clause is added after all WHERE conditions. If no sort option is checked,
            ' the query has no ORDER BY.
            SQLTiskMajetku = SQLTiskMajetku & " ORDER BY InventarniCislo"
        End If

        'řazení podle názvy
        If RadioButtonB2.Checked = True Then
            SQLTiskMajetku = SQLTiskMajetku & " ORDER BY Nazev"
        End If

        'řazení podle datu pořízení
        If RadioButtonB3.Checked = True Then
            ' Records with the same DatumPorizeni are ordered by Nazev.
            SQLTiskMajetku = SQLTiskMajetku & " ORDER BY DatumPorizeni, Nazev"
        End If

        'uzavřít okno
        Me.Close()

        'zobrazit sestavy
        TiskoveSestavy.Show()

    End Sub
End Class
