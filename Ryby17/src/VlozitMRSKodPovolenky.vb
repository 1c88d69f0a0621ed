' Builds the next MRS permit coupon number for the current year and writes it into a coupon box on
' one of two calling forms. On load it reads that year's stored coupons beginning with 6 and takes
' the highest counter found. It moves one further if the caller's other coupon box already holds a
' 6-code, then adds one. The first characters of the four combo boxes fill the digits after the
' leading 6, and the label is rebuilt whenever a combo selection changes. The global RadekMRS
' decides which text box Button1 fills.
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Public Class VlozitMRSKodPovolenky
    ''' <summary>
    ''' Five-digit counter at the end of the coupon; set only during Load and read by every method
    ''' that builds a code.
    ''' </summary>
    Private MaxMRSKupon As Long
    ''' <summary>
    ''' Zavření formuláře pro zadání kódu MRS povolenky
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Close()
    End Sub
    Private Sub VlozitMRSKodPovolenky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MojeSpojeni As New OleDbConnection
        Dim MojeAdapter As OleDbDataAdapter
        Dim Tabulka As New DataTable
        Dim Pocitadlo As Long
        MojeSpojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze
        ' Only coupons of year Letopocet whose first character is 6 are read.
        MojeAdapter = New OleDbDataAdapter("SELECT Kupon FROM Povolenky WHERE Rok = " & CStr(Letopocet) & " AND InStr(1, Kupon, '6') = 1", MojeSpojeni)
        MojeAdapter.Fill(Tabulka)
        MaxMRSKupon = 0
        For Radek As Long = 0 To Tabulka.Rows.Count - 1
            Try
                ' The counter starts at character 8, after the 6, four combo digits and a
                ' two-digit year; a non-numeric or empty tail counts as 0.
                Pocitadlo = CLng(Mid(Tabulka.Rows(CInt(Radek))("Kupon").ToString, 8))
            Catch ex As Exception
                Pocitadlo = 0
            End Try
            If Pocitadlo > MaxMRSKupon Then
                MaxMRSKupon = Pocitadlo
            End If
        Next
        ' When the caller's other coupon box already holds a 6-code, the counter moves one step
        ' further past the stored maximum.
        If RadekMRS = 1 Then
            If InStr(1, Obsluha.TextBoxKupon2.Text, "6") = 1 Then
                MaxMRSKupon = MaxMRSKupon + 1
            End If
        End If
        If RadekMRS = 2 Then
            If InStr(1, Obsluha.TextBoxKupon1.Text, "6") = 1 Then
                MaxMRSKupon = MaxMRSKupon + 1
            End If
        End If
        If RadekMRS = 11 Then
            If InStr(1, VydejHostovskePovolenky.TextBoxKupon2.Text, "6") = 1 Then
                MaxMRSKupon = MaxMRSKupon + 1
            End If
        End If
        If RadekMRS = 12 Then
            If InStr(1, VydejHostovskePovolenky.TextBoxKupon1.Text, "6") = 1 Then
                MaxMRSKupon = MaxMRSKupon + 1
            End If
        End If
        ' A stored maximum of 37 gives 38 here, or 39 when the other box holds a 6-code.
        MaxMRSKupon = MaxMRSKupon + 1
        ComboBox1.Text = CStr(ComboBox1.Items(0))
        ComboBox2.Text = CStr(ComboBox2.Items(0))
        ComboBox3.Text = CStr(ComboBox3.Items(0))
        ComboBox4.Text = CStr(ComboBox4.Items(0))
        ' Button4 offers the same code with all four combo digits set to 0.
        Button4.Text = "60000" & CStr(Letopocet - 2000) & Format(MaxMRSKupon, "00000")
        Call ZmenaKuponu()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Any RadekMRS value other than 1, 2, 11 or 12 leaves the form open with nothing written.
        Select Case RadekMRS
            Case 1
                Obsluha.TextBoxKupon1.Text = LabelKupon.Text
                Obsluha.TextBoxKupon1.Focus()
                Close()
            Case 2
                Obsluha.TextBoxKupon2.Text = LabelKupon.Text
                Close()
            Case 11
                VydejHostovskePovolenky.TextBoxKupon1.Text = LabelKupon.Text
                Close()
            Case 12
                VydejHostovskePovolenky.TextBoxKupon2.Text = LabelKupon.Text
                Close()
        End Select
    End Sub
    Private Sub ZmenaKuponu()
        ' Year 2024, combo first characters 1, 2, 0, 0 and counter 38 give 6 + 1200 + 24 + 00038 =
        ' 612002400038.
        LabelKupon.Text = "6" & Mid(ComboBox1.Text, 1, 1) & Mid(ComboBox2.Text, 1, 1) & Mid(ComboBox3.Text, 1, 1) & Mid(ComboBox4.Text, 1, 1) & CStr(Letopocet - 2000) & Format(MaxMRSKupon, "00000")
        LabelKupon.Refresh()
        Button2.Text = LabelKupon.Text
    End Sub

    Private Sub ZmenitKupon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged
        Call ZmenaKuponu()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Rebuilds the label without refreshing it or updating Button2's caption.
        LabelKupon.Text = "6" & Mid(ComboBox1.Text, 1, 1) & Mid(ComboBox2.Text, 1, 1) & Mid(ComboBox3.Text, 1, 1) & Mid(ComboBox4.Text, 1, 1) & CStr(Letopocet - 2000) & Format(MaxMRSKupon, "00000")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        LabelKupon.Text = "60000" & CStr(Letopocet - 2000) & Format(MaxMRSKupon, "00000")
    End Sub
End Class
