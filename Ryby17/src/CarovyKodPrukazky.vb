' Prints barcode labels of membership card numbers for one member group. On load, the form fills
' the group list from the database. Choosing a group refills the start-number list with that
' group's card numbers held with StavClenstvi 'člen'. The print button takes up to the chosen
' count of those numbers, from the start number on, into TiskLegitimaceStitky. It writes one
' Code128 image per number into a BarCode folder beside the database and then opens TiskoveSestavy
' with report number 2060.
Imports System.Drawing.Imaging
Imports System.IO
Imports CrystalDecisions.Shared
Imports System.Linq
Imports Spire.Barcode

Public Class CarovyKodPrukazky

    ''' <summary>
    ''' Public, and replaced by a new BarcodeSettings on each print run, so values left from an
    ''' earlier run are never reused.
    ''' </summary>
    Public settings As Spire.Barcode.BarcodeSettings

    Sub New()
        ' The library key is applied before InitializeComponent, so it is set before the designer
        ' creates BarCodeControl1.
        Spire.Barcode.BarcodeSettings.ApplyKey("YOUR-SPIRE-BARCODE-LICENSE-KEY")

        ' Volání metody InitializeComponent je požadováno pro Návrháře formuláře.
        InitializeComponent()

        ' Přidat jakýkoli inicializační kód po volání metody InitializeComponent().
    End Sub

    Private Sub CarovyKodPrukazky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BarCodeControl1.TextFont = New Font("Arial", 12)

        Dim Spojeni1 As New OleDb.OleDbConnection
        Text = "Tisk štítků čísel legitimací za rok " & Letopocet

        Dim RetezecProvider1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim RetezecZdroj1 As String = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecProvider1 & RetezecZdroj1

        Dim Dotaz1 As String = "SELECT * FROM CiselnikSkupinyClenu"
        Dim Zdroj1 As New OleDb.OleDbDataAdapter(Dotaz1, Spojeni1)
        Dim TabulkaZiskanychDat1 As New DataTable

        Zdroj1.Fill(TabulkaZiskanychDat1)

        ' Each row of CiselnikSkupinyClenu adds its SkupinaClenu value, in the order the query
        ' returns them.
        For i1 As Integer = 0 To TabulkaZiskanychDat1.Rows.Count - 1
            ComboBoxSkupina.Items.Add(TabulkaZiskanychDat1.Rows(i1).Item("SkupinaClenu"))
        Next i1

        ComboBoxSkupina.Text = TabulkaZiskanychDat1.Rows(0).Item("SkupinaClenu")
        ComboBoxPocetStitku.Text = "52"
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub ZmenaNabidkyCisel()
        Dim Spojeni0 As New OleDb.OleDbConnection
        Dim RetezecProvider0 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim RetezecZdroj0 As String = "Data Source = " & AdresaDatabaze
        Spojeni0.ConnectionString = RetezecProvider0 & RetezecZdroj0

        ' The column names depend on the year: Letopocet is appended to "Skupina" and
        ' "StavClenstvi". The group name goes in as an OleDb positional parameter, not as text in
        ' the SQL.
        Dim Dotaz0 As String = "SELECT Legitimace FROM Cleni WHERE Skupina" & Letopocet & " = ? AND StavClenstvi" & Letopocet & " = 'člen' ORDER BY Legitimace"

        Dim Zdroj0 As New OleDb.OleDbDataAdapter(Dotaz0, Spojeni0)
        Zdroj0.SelectCommand.Parameters.AddWithValue("?", ComboBoxSkupina.Text)
        Dim TabulkaZiskanychDat0 As New DataTable
        Zdroj0.Fill(TabulkaZiskanychDat0)
        ' Clearing first keeps numbers of the previously chosen group out of the list.
        ComboBoxOdCisla.Items.Clear()

        For i0 As Integer = 0 To TabulkaZiskanychDat0.Rows.Count - 1
            ComboBoxOdCisla.Items.Add(TabulkaZiskanychDat0.Rows(i0).Item("Legitimace"))
        Next
        ' With no members, the list stays empty; Button1_Click then finds no members either, so it
        ' never reads the empty start number.
        If TabulkaZiskanychDat0.Rows.Count > 0 Then
            ComboBoxOdCisla.Text = TabulkaZiskanychDat0.Rows(0).Item("Legitimace")
        End If
    End Sub
    ''' <summary>
    ''' Each change of group rebuilds the start-number choices through ZmenaNabidkyCisel.
    ''' </summary>
    Private Sub ComboBoxSkupina_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSkupina.SelectedIndexChanged
        ZmenaNabidkyCisel()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If ComboBoxPocetStitku.Text = "1" Then
            MsgBox("Je připraven tisk jednoho štítku čárového kódu. Tisk bude proveden na levý horní roh archu A4. Opatrně přelepte štítek to této pozice...")
        End If

        Try
            ' The folder path is the database path with its last 10 characters dropped, plus
            ' \BarCode. If the folder cannot be created, the message is shown and nothing is
            ' printed.
            My.Computer.FileSystem.CreateDirectory(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "\BarCode")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Only top-level .jpg files are removed, so the folder holds just the images of the
        ' current run.
        For Each run As String In My.Computer.FileSystem.GetFiles(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "\BarCode", FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
            ' File.Delete: Mono's My.Computer.FileSystem.DeleteFile with UI and recycle options
            ' treats the file as a folder and fails.
            System.IO.File.Delete(run)
        Next

        Dim Spojeni1 As New OleDb.OleDbConnection
        Dim PocetZaznamu As Integer = 0
        ' The array is used from index 1, and index 0 stays unused. It starts with room for one
        ' number and grows one slot per accepted number.
        ReDim TiskLegitimaceStitky(1)
        Dim RetezecProvider1 As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        Dim RetezecZdroj1 As String = "Data Source = " & AdresaDatabaze
        Spojeni1.ConnectionString = RetezecProvider1 & RetezecZdroj1
        ' Like the start-number list, this query keeps only records with StavClenstvi 'člen'.
        Dim Dotaz1 As String = "SELECT Legitimace FROM Cleni WHERE Skupina" & Letopocet & " = ? AND StavClenstvi" & Letopocet & " = 'člen' ORDER BY Legitimace"
        Dim Zdroj1 As New OleDb.OleDbDataAdapter(Dotaz1, Spojeni1)
        Zdroj1.SelectCommand.Parameters.AddWithValue("?", ComboBoxSkupina.Text)
        Dim TabulkaZiskanychDat1 As New DataTable
        Zdroj1.Fill(TabulkaZiskanychDat1)

        For i1 As Integer = 0 To TabulkaZiskanychDat1.Rows.Count - 1
            ' A row is taken when its number is at least the start number and the count is not yet
            ' reached. For example, with numbers 101, 105, 110 and 120, start 105 and count 2,
            ' numbers 105 and 110 go to indexes 1 and 2, and 120 is skipped.
            If TabulkaZiskanychDat1.Rows(i1).Item("Legitimace") >= CLng(ComboBoxOdCisla.Text) AndAlso PocetZaznamu < CInt(ComboBoxPocetStitku.Text) Then ' a zde vstupuje podmínka pro počet stitků
                PocetZaznamu += 1
                If PocetZaznamu > 1 Then
                    ReDim Preserve TiskLegitimaceStitky(PocetZaznamu)
                End If
                TiskLegitimaceStitky(PocetZaznamu) = CLng(TabulkaZiskanychDat1.Rows(i1).Item("Legitimace"))

            End If
        Next

        settings = New BarcodeSettings()
        Dim text1 As String = "Code128"
        Dim font1 As Short = 8
        Dim fontFamily1 As String = "Arial"
        ' Replaces the size-12 font set on load with Arial 8; the barcode settings take it as
        ' their text font.
        BarCodeControl1.TextFont = New Font(fontFamily1, CType(font1, Single))
        settings.Type = CType([Enum].Parse(GetType(BarCodeType), text1), BarCodeType)
        settings.BarHeight = 8.0!
        settings.RightMargin = 1.0!
        settings.LeftMargin = 1.0!
        settings.BottomMargin = 1.0!
        settings.TopMargin = 1.0!
        settings.ShowText = False
        settings.ShowTextOnBottom = False
        settings.TextFont = BarCodeControl1.TextFont
        settings.ShowCheckSumChar = True
        settings.Code128SetMode = CType(2, Spire.Barcode.Code128SetMode)
        settings.UseChecksum = Spire.Barcode.CheckSumMode.ForceDisable

        Dim generator1 As New BarCodeGenerator(settings)

        ' Runs from 1 to PocetZaznamu, so when no number matched, no image is made.
        For id As Integer = 1 To PocetZaznamu
            settings.Data2D = CStr(TiskLegitimaceStitky(id))
            settings.Data = CStr(TiskLegitimaceStitky(id))
            Dim image As System.Drawing.Image = generator1.GenerateImage()
            ' Each file is named after the card number, so a repeated number overwrites its file.
            ' Saved through a file stream, as only the .NET file functions map the backslashes of the
            ' path on Mono (Image.Save with a path does not); PNG is what Save with a path writes.
            Using soubor = System.IO.File.Create(Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "\BarCode\" & CStr(TiskLegitimaceStitky(id)) & ".jpg")
                image.Save(soubor, System.Drawing.Imaging.ImageFormat.Png)
            End Using
            ' Each image is disposed after saving, so bitmaps do not pile up over a long run.
            image.Dispose()
        Next

        Close()
        ' CisloSestavy is set before TiskoveSestavy is shown, after this form has closed.
        CisloSestavy = 2060
        TiskoveSestavy.Show()
    End Sub
End Class
