Imports System.Data.OleDb

''' <summary>
''' Copies the chosen yearly settings of every member card (Skupina, VekovaSkupina, StavClenstvi,
''' BrigadniOmezeni) from one year into another and stamps each changed value in its Cas column, as
''' the card does when it saves. A card with no value in the source year keeps its target value.
''' </summary>
Public Class PrenosNastaveniClenu

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub PrenosNastaveniClenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The usual carry-over is from the year before into the working year.
        ComboBoxZRoku.Text = Letopocet - 1
        ComboBoxDoRoku.Text = Letopocet
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ZRoku As Integer = CInt(ComboBoxZRoku.Text)
        Dim DoRoku As Integer = CInt(ComboBoxDoRoku.Text)
        Dim Nastaveni As New List(Of String)
        If CheckBox1.Checked Then Nastaveni.Add("Skupina")
        If CheckBox2.Checked Then Nastaveni.Add("VekovaSkupina")
        If CheckBox3.Checked Then Nastaveni.Add("StavClenstvi")
        If CheckBox4.Checked Then Nastaveni.Add("BrigadniOmezeni")

        If ZRoku = DoRoku Then
            MsgBox("Rok, ze kterého se nastavení přenáší, musí být jiný než rok, do kterého se přenáší!")
            Exit Sub
        End If
        If Nastaveni.Count = 0 Then
            MsgBox("Vyberte alespoň jedno nastavení, které se má přenést!")
            Exit Sub
        End If
        If MsgBox("Je připraven přenos vybraných nastavení z roku " & ZRoku & " do roku " & DoRoku & " na všech kartách členů. Dosavadní nastavení v roce " & DoRoku & " bude přepsáno." & vbCrLf & "Mám přenos provést?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' The open card is closed before the transfer (offering to save its changes), as
        ' NastaveniVekovychSkupin does, so that it cannot later write its old values over it; it
        ' opens again at the end. This dialog closes first: the card it was opened from cannot be
        ' closed while the dialog still holds it (Mono ignores that Close).
        Me.Close()
        Dim KartaOtevrena As Boolean = Application.OpenForms.OfType(Of KartyClenu)().Any()
        If KartaOtevrena Then KartyClenu.Close()

        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        ' Each setting brings its source column, its target column and the target's stamp column.
        Dim DotazSQL As String = "SELECT ID"
        For Each Sloupec In Nastaveni
            DotazSQL = DotazSQL & ", " & Sloupec & ZRoku & ", " & Sloupec & DoRoku & ", Cas" & Sloupec & DoRoku
        Next
        DotazSQL = DotazSQL & " FROM Cleni"
        Dim Adapter As New OleDbDataAdapter(DotazSQL, spojeni)
        Dim DataSet As New DataSet
        Adapter.Fill(DataSet, "Cleni")
        'tohle se musí zadat kvůli Update
        Dim CommandBuilder As New OleDbCommandBuilder(Adapter)

        ' One time for the whole run, as PridejRazitko stamps one save.
        Dim CasZmeny As Date = Date.Now
        Dim PocetKaret As Integer = 0
        For Each Radek As DataRow In DataSet.Tables("Cleni").Rows
            Dim Zmena As Boolean = False
            For Each Sloupec In Nastaveni
                Dim Hodnota As Object = Radek(Sloupec & ZRoku)
                If Not IsDBNull(Hodnota) AndAlso Radek(Sloupec & DoRoku).ToString <> Hodnota.ToString Then
                    Radek(Sloupec & DoRoku) = Hodnota
                    Radek("Cas" & Sloupec & DoRoku) = CasZmeny
                    Zmena = True
                End If
            Next
            If Zmena Then PocetKaret = PocetKaret + 1
        Next
        Try
            Adapter.Update(DataSet, "Cleni")
            MsgBox("Hotovo! Nastavení bylo změněno na " & PocetKaret & " kartách členů.")
        Catch ex As Exception
            MsgBox("Přenos nastavení se nepodařilo uložit!" & vbCrLf & ex.Message)
        End Try
        If KartaOtevrena Then KartyClenu.Show()
    End Sub
End Class
