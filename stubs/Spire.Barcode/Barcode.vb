' Stand-in for the Spire.Barcode component (not served by any package registry): the members the two
' barcode forms use. BarCodeGenerator.GenerateImage draws the Code128 image through ZXing.Net;
' ApplyKey keeps the key and changes nothing.
Imports System.Drawing
Imports ZXing
Imports ZXing.OneD

Namespace Global.Spire.Barcode

    Public Enum BarCodeType
        Code128
    End Enum

    Public Enum Code128SetMode
        Auto = 0
        CodeA = 1
        CodeB = 2
        CodeC = 3
    End Enum

    Public Enum CheckSumMode
        Auto
        ForceEnable
        ForceDisable
    End Enum

    ''' <summary>What to draw: the data and the size of the bars, the margins and the text in millimetres.</summary>
    Public Class BarcodeSettings
        Private Shared _klic As String

        Public Shared Sub ApplyKey(key As String)
            _klic = key
        End Sub

        Public Property Type As BarCodeType = BarCodeType.Code128
        Public Property Data As String = ""
        Public Property Data2D As String = ""
        Public Property BarHeight As Single = 15
        Public Property LeftMargin As Single = 5
        Public Property RightMargin As Single = 5
        Public Property TopMargin As Single = 5
        Public Property BottomMargin As Single = 5
        Public Property ShowText As Boolean = True
        Public Property ShowTextOnBottom As Boolean
        Public Property ShowCheckSumChar As Boolean
        Public Property TextFont As Font
        Public Property Code128SetMode As Code128SetMode = Code128SetMode.Auto
        Public Property UseChecksum As CheckSumMode = CheckSumMode.Auto
    End Class

    Public Class BarCodeGenerator
        Private Const BoduNaMilimetr As Single = 96 / 25.4!
        Private ReadOnly _nastaveni As BarcodeSettings

        Public Sub New(settings As BarcodeSettings)
            _nastaveni = settings
        End Sub

        ''' <summary>The barcode of settings.Data, two pixels a module, with the margins around it.</summary>
        Public Function GenerateImage() As Image
            Dim moznosti As New Code128EncodingOptions With {
                .ForceCodesetB = _nastaveni.Code128SetMode = Code128SetMode.CodeB,
                .PureBarcode = Not _nastaveni.ShowText,
                .Margin = 0,
                .Height = CInt(_nastaveni.BarHeight * BoduNaMilimetr)}
            Dim kod = New Code128Writer().encode(_nastaveni.Data, BarcodeFormat.CODE_128, 0, 0, moznosti.Hints)
            moznosti.Width = kod.Width * 2
            Dim kreslic As New BarcodeWriter With {.Format = BarcodeFormat.CODE_128, .Options = moznosti}
            Using cary = kreslic.Write(_nastaveni.Data)
                Dim vlevo = CInt(_nastaveni.LeftMargin * BoduNaMilimetr), nahore = CInt(_nastaveni.TopMargin * BoduNaMilimetr)
                Dim obrazek As New Bitmap(vlevo + cary.Width + CInt(_nastaveni.RightMargin * BoduNaMilimetr),
                                          nahore + cary.Height + CInt(_nastaveni.BottomMargin * BoduNaMilimetr))
                Using g = Graphics.FromImage(obrazek)
                    g.Clear(Color.White)
                    g.DrawImageUnscaled(cary, vlevo, nahore)
                End Using
                Return obrazek
            End Using
        End Function
    End Class

End Namespace

Namespace Global.Spire.Barcode.Forms

    ''' <summary>The barcode control of the designer; the forms use it only to hold its settings and fonts.</summary>
    Public Class BarCodeControl
        Inherits Windows.Forms.Control

        Public Property BorderWidth As Single
        Public Property DpiX As Single
        Public Property DpiY As Single
        Public Property ImageHeight As Single
        Public Property ImageWidth As Single
        Public Property Rotate As Single
        Public Property SupSpace As Single
        Public Property WideNarrowRatio As Single
        Public Property XYRatio As Single
        Public Property Y As Single
        Public Property ShowTextOnBottom As Boolean
        Public Property ShowTopText As Boolean
        Public Property TextFont As Font
        Public Property TopTextFont As Font
        Public Property TopText As String = ""
        Public Property TopTextAligment As StringAlignment
        Public Property UseChecksum As CheckSumMode
    End Class

End Namespace
