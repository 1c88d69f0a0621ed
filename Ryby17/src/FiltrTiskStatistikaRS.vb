' Collects the filter choices for the statistics report and turns them into the SQL text and
' description set in shared variables just before TiskoveSestavy is shown. Typing a district
' number looks up its name in CiselnikReviru and keeps the number in Test, which the print button
' appends to the query when the district checkbox is ticked.
Imports System.Data.OleDb
Public Class FiltrTiskStatistikaRS
    Dim Test As Long = 0

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Fewer than six characters means the number is still incomplete, so the label is cleared
        ' and Test is set to 0, which Button1_Click treats as no district.
        If Len(TextBox1.Text) < 6 Then
            LabelRevir.Text = ""
            Test = 0
            Exit Sub
        End If
        Try
            Test = CLng(TextBox1.Text)
            If Test < 400000 Or Test > 499999 Then
                LabelRevir.Text = ""
                Test = 0
            End If
            Dim Spojeni2JetAkt As New OleDbConnection()
            Dim Provider2 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
            Dim DataSource2 = "Data Source = " & AdresaDatabaze
            Spojeni2JetAkt.ConnectionString = Provider2 & DataSource2
            Dim Prikaz2 = "SELECT * FROM CiselnikReviru WHERE Cislo = " & Test
            Dim AdapterReviru2 As New OleDbDataAdapter(Prikaz2, Spojeni2JetAkt)
            Dim TabulkaReviru2 As New DataTable()
            AdapterReviru2.Fill(TabulkaReviru2)
            LabelRevir.Text = TabulkaReviru2.Rows(0).Item("Nazev")
        Catch ex As Exception
            LabelRevir.Text = "*"
            Test = 0
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RokTisku = ComboBoxDataZaRok.Text
        ' Only rows with a check in the chosen year pass, and later conditions are added with AND.
        SQLTiskStatistikyRS = "SELECT CiselnikRS.CisloRS, CiselnikRS.JmenoRS, CiselnikRS.Pusobnost, KontrolyRS.Datum FROM CiselnikRS LEFT JOIN KontrolyRS ON CiselnikRS.CisloRS = KontrolyRS.CisloRS WHERE KontrolyRS.Rok = " & RokTisku
        If CheckBox1.Checked = True Then
            PopisSestavy = "Pouze na revíru " & TextBox1.Text & " " & LabelRevir.Text
            ' Test is non-zero only when the last text change found a district name.
            If Test = 0 Then
                MsgBox("Nebylo uvedeno číslo revíru!")
                Exit Sub
            End If
            SQLTiskStatistikyRS = SQLTiskStatistikyRS & " AND Revir = " & Test
        Else
            PopisSestavy = "Bez rozlišení revíru kontrol"
        End If
        If CheckBox2.Checked = True Then
            ' Keeps only records whose PlatiOd–PlatiDo span covers the year; for 2018, a span of
            ' 2015–2020 passes.
            SQLTiskStatistikyRS = SQLTiskStatistikyRS & " AND CiselnikRS.PlatiOd <= " & RokTisku & " AND CiselnikRs.PlatiDo >= " & RokTisku
        End If
        Close()
        TiskoveSestavy.Show()
    End Sub

    Private Sub FiltrTiskStatistikaRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)
    End Sub
End Class
