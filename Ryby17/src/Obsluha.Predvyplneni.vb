' Prepares a form for serving one member in the year held in Letopocet. On load it labels the
' controls with that year and flags in red a fee already recorded on KartyClenu. It fills the
' issuer list and six payment-line lists from the Jet database. It hides GroupBox2 when the
' member's licence fields on KartyClenu fail their checks. Choosing a payment text copies its
' amount from the DTCiselnikPlateb table into the matching line, so Load must fill that table
' first; the remaining buttons only write preset or current dates into the date boxes.
Imports Spire.Barcode
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Obsluha
    Inherits System.Windows.Forms.Form

    Private Sub Obsluha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Obsluha člena na rok " & Letopocet
        LabelRokBrigadLoni.Text = "Za rok " & Letopocet - 1
        LabelRokBrigadLetos.Text = "Za rok " & Letopocet
        CheckBoxPrispevky.Text = "rok " & Letopocet & " placeno"
        Dim zpravaTX As String = "POZOR, členské příspěvky za rok " & Letopocet & " má již člen zaplaceny (evidovaná platba)!"
        ' The checkbox is looked up by a name built from the year, searching nested controls of
        ' KartyClenu, so KartyClenu must have a "Znamka<year>CheckBox" for every year Letopocet
        ' can take.
        If CType(KartyClenu.Controls.Find("Znamka" & Letopocet & "CheckBox", True).SingleOrDefault, CheckBox).Checked = True Then LabelPrispevky.Text = zpravaTX
        ' InStr returns 1 only when the label starts with "POZOR", so red is applied to the
        ' warning set above and to any other label text that begins the same way.
        If InStr(1, LabelPrispevky.Text, "POZOR") = 1 Then LabelPrispevky.ForeColor = Color.Red
        ' Only the connection string is set here; each adapter's Fill opens the closed connection
        ' and closes it again afterwards.
        Dim ObsluhaOleDbConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection()
        Dim Pripojovacistring As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim Adresa As String = "Data Source = " & AdresaDatabaze
        ObsluhaOleDbConnection.ConnectionString = Pripojovacistring & Adresa

        Dim CiselnikPovolenkuVydalAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", ObsluhaOleDbConnection)
        Dim CiselnikPovolenkuVydalDataTable As DataTable = New DataTable
        CiselnikPovolenkuVydalAdapter.Fill(CiselnikPovolenkuVydalDataTable)
        Dim IndexCPV As Long
        For IndexCPV = 0 To CiselnikPovolenkuVydalDataTable.Rows.Count - 1
            ComboBox1.Items.Add(CiselnikPovolenkuVydalDataTable.Rows(IndexCPV).Item("PovolenkuVydal"))
        Next

        ' OleDb binds "?" placeholders by position, so the name given to the parameter below has
        ' no effect, only its order.
        Dim CiselnikPlatebAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM CiselnikPlatby WHERE PlatnostRok = ? ORDER BY TextPopis", ObsluhaOleDbConnection)
        CiselnikPlatebAdapter.SelectCommand.Parameters.AddWithValue("@PlatnostRok", Letopocet)
        ' DTCiselnikPlateb is rebuilt on every load and is read again by
        ' ComboBoxText_SelectedIndexChanged to find amounts and direction.
        DTCiselnikPlateb = New DataTable
        CiselnikPlatebAdapter.Fill(DTCiselnikPlateb)
        Dim IndexCP As Long
        ' All six payment combos get the same items in the same TextPopis order.
        For IndexCP = 0 To DTCiselnikPlateb.Rows.Count - 1
            ComboBoxText1.Items.Add(DTCiselnikPlateb.Rows(IndexCP).Item("TextPopis"))
            ComboBoxText2.Items.Add(DTCiselnikPlateb.Rows(IndexCP).Item("TextPopis"))
            ComboBoxText3.Items.Add(DTCiselnikPlateb.Rows(IndexCP).Item("TextPopis"))
            ComboBoxText4.Items.Add(DTCiselnikPlateb.Rows(IndexCP).Item("TextPopis"))
            ComboBoxText5.Items.Add(DTCiselnikPlateb.Rows(IndexCP).Item("TextPopis"))
            ComboBoxText6.Items.Add(DTCiselnikPlateb.Rows(IndexCP).Item("TextPopis"))
        Next

        ' "---" is the marker that ComboBoxText_SelectedIndexChanged treats as an empty line,
        ' zeroing its amounts and clearing its checkbox.
        ComboBoxText1.Text = "---"
        ComboBoxText2.Text = "---"
        ComboBoxText3.Text = "---"
        ComboBoxText4.Text = "---"
        ComboBoxText5.Text = "---"
        ComboBoxText6.Text = "---"


        If Letopocet = 2014 Then
            LabelRokBrigadLoni.Visible = False
            TextBoxBrigady1.Visible = False
        End If

        TextBoxDatum.Text = Today.Date

        ' The counter starts at 3 and each passing check subtracts one. Example: issuer "ABCDE" (5
        ' characters), number "12" and a validity date of yesterday leave 1, so the section is
        ' hidden. If CDate cannot parse the validity text, the exception is swallowed and the
        ' counter stays above 0.
        Dim PocetNedostatku As Integer = 3 'proměnná bude sledovat pokud je Člen platný
        'mělo by být kontrolováno: PlatnostListku po datu Today, uvedené číslo lístku PovolenkuVydal
        'a jsou žádný nebo kladný počet Brigád Letos
        Try
            If Len(Trim(KartyClenu.ListekVydalComboBox.Text)) >= 5 Then PocetNedostatku -= 1
            If Len(Trim(KartyClenu.ListekCisloTextBox.Text)) > 0 Then PocetNedostatku -= 1
            If CDate(KartyClenu.ListekPlatnostTextBox.Text) >= Today.Date Then PocetNedostatku -= 1
        Catch ex As Exception
        End Try
        If PocetNedostatku > 0 Then
            GroupBox2.Visible = False
            MsgBox("Byly zjištěny nedostatky v evidenci státního rybářského lístku tohoto člena!" & vbNewLine &
                   "Z tohoto důvodu nebude možné zaevidovat výdej povolenek tomuto členovi," & vbNewLine &
                   "a to až do doby, než zaevidujete jeho platný státní rybářský lístek!")
        End If

        ' Restores the issuer remembered in PametPovolenkuVydal; any exception from the assignment
        ' is ignored.
        Try
            ComboBox1.Text = PametPovolenkuVydal
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes this form and brings back ZpracovaniDat and KartyClenu. DoEvents handles pending
    ''' window messages before KartyClenu is shown, and the card returns to the record at
    ''' PoziceKarty.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Me.Close()
        ZpracovaniDat.Show()
        Application.DoEvents()
        KartyClenu.Show()
        KartyClenu.CleniBindingSource.Position = PoziceKarty
    End Sub

    ''' <summary>
    ''' One handler serves all six combos. Characters from index 12 of the sender name (after
    ''' "ComboBoxText") give the line number, e.g. ComboBoxText3 pairs with TextBoxVydej3,
    ''' TextBoxPrijem3 and CheckBox3.
    ''' </summary>
    Private Sub ComboBoxText_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles ComboBoxText1.SelectedIndexChanged, ComboBoxText2.SelectedIndexChanged _
        , ComboBoxText3.SelectedIndexChanged, ComboBoxText4.SelectedIndexChanged _
        , ComboBoxText5.SelectedIndexChanged, ComboBoxText6.SelectedIndexChanged


        Dim TextBoxVydej As TextBox = CType(Me.Controls.Find("TextBoxVydej" & sender.name.ToString.Substring(12), True).SingleOrDefault, TextBox)
        Dim TextBoxPrijem As TextBox = CType(Me.Controls.Find("TextBoxPrijem" & sender.name.ToString.Substring(12), True).SingleOrDefault, TextBox)
        Dim TCheckBox As CheckBox = CType(Me.Controls.Find("CheckBox" & sender.name.ToString.Substring(12), True).SingleOrDefault, CheckBox)
        If sender.Text = "---" Then
            TextBoxVydej.Text = "0" : TextBoxPrijem.Text = "0" : TCheckBox.Checked = False
        Else
            ' Every row is scanned and a later row with the same TextPopis overwrites an earlier
            ' one. Text matching no row leaves both amounts unchanged.
            Dim indx As Long
            For indx = 0 To DTCiselnikPlateb.Rows.Count - 1
                If sender.Text = DTCiselnikPlateb.Rows(indx)("TextPopis") Then
                    ' "Příjem" rows fill the income box and all other rows fill the expense box.
                    ' The amount is formatted with two decimals, so 150 becomes "150.00" with the
                    ' current culture's decimal separator.
                    If DTCiselnikPlateb.Rows(indx)("Pohyb") = "Příjem" Then
                        TextBoxVydej.Text = "0"
                        TextBoxPrijem.Text = Format(DTCiselnikPlateb.Rows(indx)("Castka"), "0.00")
                    Else
                        TextBoxVydej.Text = Format(DTCiselnikPlateb.Rows(indx)("Castka"), "0.00")
                        TextBoxPrijem.Text = "0"
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBoxPlatiOd1.Text = "1.1." & Letopocet
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        TextBoxPlatiOd2.Text = "1.1." & Letopocet
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        TextBoxPlatiOd3.Text = "1.1." & Letopocet
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        TextBoxPlatiOd4.Text = "1.1." & Letopocet
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBoxPlatiOd1.Text = "16.4." & Letopocet
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        TextBoxPlatiOd2.Text = "16.4." & Letopocet
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        TextBoxPlatiOd3.Text = "16.4." & Letopocet
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        TextBoxPlatiOd4.Text = "16.4." & Letopocet
    End Sub

    ''' <summary>
    ''' Buttons 3, 4, 7 and 10 combine today's day and month with Letopocet, not the current year,
    ''' and use no leading zeros. Example: 5 March with Letopocet 2015 gives "5.3.2015".
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        TextBoxPlatiOd1.Text = Today.Day & "." & Today.Month & "." & Letopocet
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBoxPlatiOd2.Text = Today.Day & "." & Today.Month & "." & Letopocet
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        TextBoxPlatiOd3.Text = Today.Day & "." & Today.Month & "." & Letopocet
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        TextBoxPlatiOd4.Text = Today.Day & "." & Today.Month & "." & Letopocet
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        TextBoxPlatiDo1.Text = "30.11." & Letopocet
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        TextBoxPlatiDo2.Text = "30.11." & Letopocet
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        TextBoxPlatiDo3.Text = "30.11." & Letopocet
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        TextBoxPlatiDo4.Text = "30.11." & Letopocet
    End Sub


    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        TextBoxPlatiDo1.Text = "31.12." & Letopocet
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        TextBoxPlatiDo2.Text = "31.12." & Letopocet
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        TextBoxPlatiDo3.Text = "31.12." & Letopocet
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        TextBoxPlatiDo4.Text = "31.12." & Letopocet
    End Sub

    ''' <summary>
    ''' The date is converted to text in the current culture's short format, as on load.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        TextBoxDatum.Text = Today.Date
    End Sub

    ''' <summary>
    ''' DateAdd with "d" and -1 gives yesterday's date.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        TextBoxDatum.Text = DateAdd("d", -1, Today.Date)
    End Sub

End Class
