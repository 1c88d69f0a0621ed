''' <summary>
''' Print filter of the stocking plan (901, from ZarybnovaciPlan) and of the management overview
''' (921, from Hlavni): sets SQLTiskZP or SQLTiskHospodareni, PopisSestavy and RokTisku.
''' </summary>
Public Class FiltrTiskZarybnovaciPlan
    ' The report number as the caller set it when the form opened.
    Dim CisloTisku As Integer

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrTiskZarybnovaciPlan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CisloTisku = CisloSestavy
        If CisloTisku = 921 Then
            Me.Text = "Přehled hospodaření"
        Else
            Me.Text = "Tisk zarybňovacího plánu"
        End If
        ComboBoxDataZaRok.Text = Letopocet
        DoplnLetopocet(ComboBoxDataZaRok)
        NactiReviryARyby(ComboBoxRevir, ComboBoxRyba)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Revir As Long
        If CheckBox1.Checked = True Then
            Try
                Revir = CLng(TextBox1.Text)
            Catch ex As Exception
                MsgBox("Chyba v čísle revíru!")
                Exit Sub
            End Try
        End If
        If CheckBox2.Checked = True And ComboBoxRyba.Text = "" Then
            MsgBox("Nebyla vybrána ryba!")
            Exit Sub
        End If

        RokTisku = ComboBoxDataZaRok.Text
        PopisSestavy = "Rok " & RokTisku
        Dim Podminka As String = ""
        If CheckBox1.Checked = True Then
            Podminka = Podminka & " AND T.Revir = " & Revir
            PopisSestavy = PopisSestavy & ", revír " & TextBox1.Text
        End If
        If CheckBox2.Checked = True Then
            Podminka = Podminka & " AND T.Ryba = '" & Replace(ComboBoxRyba.Text, "'", "''") & "'"
            PopisSestavy = PopisSestavy & ", ryba " & ComboBoxRyba.Text
        End If

        If CisloTisku = 921 Then
            ' One row per fishing ground and fish: planned pieces, stocked pieces, kg and cost, and
            ' the catch from the returned reports. The catch has one column pair per fish, so each
            ' fish is a SELECT of its own. Only grounds the plan or the stocking of the year name
            ' are kept; 0.0 makes the weight and cost columns fractional.
            Dim Casti As New List(Of String)
            Casti.Add("SELECT Revir, Ryba, RybaKS AS PlanKS, 0 AS NasazenoKS, 0.0 AS NasazenoKG, 0.0 AS NasazenoCena, 0 AS UlovenoKS, 0.0 AS UlovenoKG FROM ZarybnovaciPlan WHERE Rok = " & RokTisku)
            Casti.Add("SELECT Revir, Ryba, 0, RybaKS, RybaKG, RybaCena, 0, 0.0 FROM Zarybneni WHERE Rok = " & RokTisku)
            For KodRyby As Integer = NazvyRyb.Kapr To NazvyRyb.Ostatni
                Dim Ryba As String = CType(KodRyby, NazvyRyb).ToString
                Casti.Add("SELECT Revir, '" & Ryba & "', 0, 0, 0.0, 0.0, " & Ryba & "KS, " & Ryba & "KG FROM Ulovky WHERE Rok = " & RokTisku)
            Next
            SQLTiskHospodareni = "SELECT T.Revir, R.NazevReviru, T.Ryba, SUM(T.PlanKS) AS PlanKS, SUM(T.NasazenoKS) AS NasazenoKS, " &
                "SUM(T.NasazenoKG) AS NasazenoKG, SUM(T.NasazenoCena) AS NasazenoCena, SUM(T.UlovenoKS) AS UlovenoKS, SUM(T.UlovenoKG) AS UlovenoKG " &
                "FROM (" & String.Join(" UNION ALL ", Casti) & ") AS T " &
                "LEFT JOIN (SELECT Cislo, MIN(Nazev) AS NazevReviru FROM CiselnikReviru GROUP BY Cislo) AS R ON T.Revir = R.Cislo " &
                "WHERE (T.Revir IN (SELECT Revir FROM ZarybnovaciPlan WHERE Rok = " & RokTisku & ") OR T.Revir IN (SELECT Revir FROM Zarybneni WHERE Rok = " & RokTisku & "))" &
                Podminka &
                " GROUP BY T.Revir, R.NazevReviru, T.Ryba" &
                " HAVING SUM(T.PlanKS) > 0 OR SUM(T.NasazenoKS) > 0 OR SUM(T.UlovenoKS) > 0" &
                " ORDER BY T.Revir, T.Ryba"
        Else
            ' A ground with several sub-grounds has one code-list row for each; MIN gives one name.
            SQLTiskZP = "SELECT T.Rok, T.Revir, (SELECT MIN(Nazev) FROM CiselnikReviru WHERE CiselnikReviru.Cislo = T.Revir) AS NazevReviru, " &
                "T.Podrevir, T.Ryba, T.Vek, T.RybaKS FROM ZarybnovaciPlan AS T WHERE T.Rok = " & RokTisku & Podminka &
                " ORDER BY T.Revir, T.Podrevir, T.Ryba, T.Vek"
        End If

        CisloSestavy = CisloTisku
        Me.Close()
        TiskoveSestavy.Show()
    End Sub

    Private Sub ComboBoxRevir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRevir.SelectedIndexChanged
        CheckBox1.Checked = True
        TextBox1.Text = Mid(ComboBoxRevir.Text, 1, InStr(ComboBoxRevir.Text & " ", " ") - 1)
    End Sub

    Private Sub ComboBoxRyba_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRyba.SelectedIndexChanged
        CheckBox2.Checked = True
    End Sub
End Class
