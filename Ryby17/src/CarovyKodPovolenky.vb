' Builds a run of numbered coupon codes from the form's choices and writes one Code128 barcode
' image per code into a BarCode folder beside the database. The combo boxes and TextBox1 feed
' ZmenaKuponu, which keeps LabelKupon showing the first code of the run. Button1_Click then splits
' that label into a 7-character prefix and a 5-digit start number, counts on by ComboBox6 and
' renders each code. The part buttons build a caption in LabelStitek, which Button1_Click passes
' on through NadpisBarCode before it closes the form and, if RadioButton1 is checked, opens
' TiskoveSestavy.
Imports System.Drawing
Imports Spire.Barcode

Public Class CarovyKodPovolenky
    ''' <summary>
    ''' Set to a fresh BarcodeSettings on every Button1 click; the loop in that handler changes its
    ''' Data before each image is generated.
    ''' </summary>
    Public settings As BarcodeSettings
    Sub New()

        ' Call for activating the key for using Spire.Barcode
        BarcodeSettings.ApplyKey("YOUR-SPIRE-BARCODE-KEY")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' LabelKupon must hold a complete code, because characters 8 to 12 are read as the start
        ' number. When TextBox1_TextChanged has put its prompt text in the label, this check fails
        ' and nothing is generated.
        If Not IsNumeric(Mid(Me.LabelKupon.Text, 8, 5)) Then Exit Sub
        ' With Letopocet 2017 and start 1 the label reads 011011700001, which gives prefix 0110117
        ' and start 1. These fixed positions assume the year offset has two digits, as it does for
        ' years 2010 to 2099.
        DruhKuponu = Mid(Me.LabelKupon.Text, 1, 7)
        KuponTiskOd = CLng(Mid(Me.LabelKupon.Text, 8, 5))
        ' The range is inclusive, so ComboBox6 = 33 from start 1 gives the numbers 1 to 33.
        KuponTiskDo = KuponTiskOd + CInt(Me.ComboBox6.Text) - 1
        Dim Kupon As String
        Try
            ' The BarCode folder sits beside the database, reached by dropping the last 10
            ' characters of AdresaDatabaze. A failure here is shown to the user and the run
            ' stops.
            My.Computer.FileSystem.CreateDirectory(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "\BarCode")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim foundFile As String
        ' Every .jpg already in the folder is removed first, so when the loop ends the folder
        ' holds only this run's images.
        For Each foundFile In My.Computer.FileSystem.GetFiles(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "\BarCode", FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
            ' File.Delete: Mono's My.Computer.FileSystem.DeleteFile with UI and recycle options
            ' treats the file as a folder and fails.
            System.IO.File.Delete(foundFile)
        Next
        settings = New BarcodeSettings
        Dim BarCodeTyp As String
        BarCodeTyp = "Code128"
        Dim BarCodeVelikost As Short = 8
        Dim BarCodeFont As String = "Arial"
        BarCodeControl1.TextFont = New Font(BarCodeFont, BarCodeVelikost)
        ' The type is parsed by name into the BarCodeType enum, so BarCodeTyp must match an enum
        ' member name exactly.
        settings.Type = [Enum].Parse(GetType(BarCodeType), BarCodeTyp)
        settings.BarHeight = 8
        settings.RightMargin = 1
        settings.LeftMargin = 1
        settings.BottomMargin = 1
        settings.TopMargin = 1
        settings.ShowText = False
        settings.ShowTextOnBottom = False
        settings.TextFont = BarCodeControl1.TextFont
        settings.ShowCheckSumChar = True
        settings.Code128SetMode = Code128SetMode.CodeB
        settings.UseChecksum = CheckSumMode.ForceDisable
        ' The generator is created once. Each pass of the loop only sets new data on settings and
        ' then calls GenerateImage.
        Dim generator As BarCodeGenerator = New BarCodeGenerator(settings)
        Dim i As Long
        Dim image_ As System.Drawing.Image
        For i = KuponTiskOd To KuponTiskDo
            Kupon = DruhKuponu
            ' Pads the number to five digits for 0 to 99999. For example, i = 42 passes the first
            ' three tests and becomes 00042, so Kupon is the 7-character prefix plus five digits,
            ' 12 characters in all.
            If i < 10000 Then Kupon = Kupon & "0"
            If i < 1000 Then Kupon = Kupon & "0"
            If i < 100 Then Kupon = Kupon & "0"
            If i < 10 Then Kupon = Kupon & "0"
            Kupon = Kupon & i
            settings.Data2D = Kupon
            settings.Data = Kupon
            image_ = generator.GenerateImage
            ' Each image is named by its full code, so a run never overwrites one of its own
            ' files.
            ' Saved through a file stream, as only the .NET file functions map the backslashes of the
            ' path on Mono (Image.Save with a path does not); PNG is what Save with a path writes.
            Using soubor = System.IO.File.Create(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "\BarCode\" & Kupon & ".jpg")
                image_.Save(soubor, System.Drawing.Imaging.ImageFormat.Png)
            End Using
            ' Each image is disposed once it has been written, so the loop holds at most one image
            ' at a time.
            image_.Dispose()
        Next
        ' The caption built by the part buttons is passed on through NadpisBarCode.
        NadpisBarCode = Me.LabelStitek.Text
        ' The handler keeps running after Close, so the report form can still be opened below.
        Me.Close()
        If Me.RadioButton1.Checked = True Then
            CisloSestavy = 2050
            TiskoveSestavy.Show()
        End If
    End Sub

    Private Sub CarovyKodPovolenky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BarCodeControl1.TextFont = New Font("Arial", 12)
        ' & binds more loosely than -, so the year offset is computed first and then joined in.
        ' For Letopocet 2017 this gives 011011700001, the same code ZmenaKuponu builds from the
        ' default combo choices and start 1.
        Me.LabelKupon.Text = "01101" & Letopocet - 2000 & "00001"
        Me.TextBox1.Text = "1"
        Me.ComboBox1.Text = "0 - ÚS Praha"
        Me.ComboBox2.Text = "1 - Celoreplubliková"
        Me.ComboBox3.Text = "1 - MP člen"
        Me.ComboBox4.Text = "0 - neurčeno"
        Me.ComboBox5.Text = "1 - Roční"
        Me.ComboBox6.Text = "33"
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the code shown in LabelKupon from the first character of each of ComboBox1 to
    ''' ComboBox5, then the year offset Letopocet - 2000, then the TextBox1 number padded to five
    ''' digits. For example, choices 0,1,1,0,1 with year 2017 and number 25 give 011011700025.
    ''' </summary>
    Private Sub ZmenaKuponu()
        Dim NovyKupon As String = ""
        NovyKupon = NovyKupon & Mid(Me.ComboBox1.Text, 1, 1)
        NovyKupon = NovyKupon & Mid(Me.ComboBox2.Text, 1, 1)
        NovyKupon = NovyKupon & Mid(Me.ComboBox3.Text, 1, 1)
        NovyKupon = NovyKupon & Mid(Me.ComboBox4.Text, 1, 1)
        NovyKupon = NovyKupon & Mid(Me.ComboBox5.Text, 1, 1)
        NovyKupon = NovyKupon & Letopocet - 2000
        Dim Pomocna_Long As Long
        ' If TextBox1 does not convert, the error is swallowed and Pomocna_Long keeps its default
        ' of 0, so the label ends in 00000.
        Try
            Pomocna_Long = CLng(Me.TextBox1.Text)
        Catch ex As Exception
        End Try
        If Pomocna_Long < 10000 Then NovyKupon = NovyKupon & "0"
        If Pomocna_Long < 1000 Then NovyKupon = NovyKupon & "0"
        If Pomocna_Long < 100 Then NovyKupon = NovyKupon & "0"
        If Pomocna_Long < 10 Then NovyKupon = NovyKupon & "0"
        NovyKupon = NovyKupon & Pomocna_Long
        Me.LabelKupon.Text = NovyKupon
    End Sub
    ''' <summary>
    ''' Any change in the five part combos rebuilds the code at once; ComboBox6, the count, is not
    ''' part of the code.
    ''' </summary>
    Private Sub ZmenitKupon(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged
        ZmenaKuponu()
    End Sub

    ''' <summary>
    ''' The conversion only tests TextBox1. On failure the label gets a prompt instead of a code,
    ''' which the IsNumeric check in Button1_Click then rejects.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim Pomocna_Long As Long = CLng(Me.TextBox1.Text)
            ZmenaKuponu()
        Catch ex As Exception
            Me.LabelKupon.Text = "Doplňte počáteční číslo!"
        End Try
    End Sub

    ''' <summary>
    ''' Clears the caption so the part buttons can build it again from the start.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.LabelStitek.Text = ""
    End Sub

    ''' <summary>
    ''' Each part button appends the name for its combo's leading digit to the caption, with " - "
    ''' between parts. A digit that has no case adds only the separator.
    ''' </summary>
    Private Sub ButtonVloz1_Click(sender As Object, e As EventArgs) Handles ButtonVloz1.Click
        If Me.LabelStitek.Text <> "" Then Me.LabelStitek.Text = Me.LabelStitek.Text + " - "
        Select Case Mid(Me.ComboBox1.Text, 1, 1)
            Case "0"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "ÚS Praha"
            Case "1"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Středočeský ÚS"
            Case "2"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Jihočeský ÚS"
            Case "3"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Západočeský ÚS"
            Case "4"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Severočeský ÚS"
            Case "5"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Východočeský ÚS"
            Case "6"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "MSR"
            Case "7"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Severomoravský US"
            Case "8"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Rada ČRS"
            Case "9"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Cizinci"
        End Select

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Me.LabelStitek.Text <> "" Then Me.LabelStitek.Text = Me.LabelStitek.Text + " - "
        Select Case Mid(Me.ComboBox2.Text, 1, 1)
            Case "1"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Celorepubliková"
            Case "2"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Celosvazová"
            Case "3"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Územní"
            Case "4"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "MO sdružená"
            Case "5"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "MO samostatná"
            Case "6"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Místenka"
            Case "7"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Územní SHO"
        End Select

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Me.LabelStitek.Text <> "" Then Me.LabelStitek.Text = Me.LabelStitek.Text + " - "
        Select Case Mid(Me.ComboBox3.Text, 1, 1)
            Case "1"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "MP člen"
            Case "2"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "MP nečlen"
            Case "3"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "P člen"
            Case "4"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "P nečlen"
            Case "5"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Místenka muška"
            Case "6"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Místenka MP"
            Case "7"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Místenka P"
        End Select

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Unlike the other part buttons, this one skips the separator when ComboBox4 is 0, since
        ' that choice has no name and so adds nothing.
        If Me.LabelStitek.Text <> "" And Mid(Me.ComboBox4.Text, 1, 1) <> "0" Then Me.LabelStitek.Text = Me.LabelStitek.Text + " - "
        Select Case Mid(Me.ComboBox4.Text, 1, 1)
            Case "1"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Dospělí"
            Case "2"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Mládež, ZTP"
            Case "3"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Děti"
        End Select

    End Sub

    ''' <summary>
    ''' Appends the period named by ComboBox5's leading digit, one of nine choices from 1 to 9.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Me.LabelStitek.Text <> "" Then Me.LabelStitek.Text = Me.LabelStitek.Text + " - "
        Select Case Mid(Me.ComboBox5.Text, 1, 1)
            Case "1"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Roční"
            Case "2"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Měsíční"
            Case "3"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "14 dní"
            Case "4"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "7 dní"
            Case "5"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "2 dny"
            Case "6"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "1 den"
            Case "7"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "2 měsíce"
            Case "8"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Sezóní"
            Case "9"
                Me.LabelStitek.Text = Me.LabelStitek.Text + "Bezplatná"
        End Select
    End Sub
End Class
