' Stand-in for the PdfFileWriter library (not served by any registry): only the members MelvoVan
' calls. Drawing is handed on to PDFsharp 6, QR code and Code 39 bars are computed by ZXing.Net.
' Units as the callers use them: mm, y measured upward from the bottom of the page, font sizes in points.
Imports System.Drawing
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Namespace PdfFileWriter

    Public Enum PaperType
        A4
    End Enum

    Public Enum UnitOfMeasure
        mm
    End Enum

    Public Enum TextJustify
        Left
        Center
        Right
    End Enum

    Public Enum PaintOp
        CloseStroke
    End Enum

    Public Enum Permission
        All
    End Enum

    Public Enum ErrorCorrection
        H
    End Enum

    Public Class PdfDocument
        Implements IDisposable

        Friend ReadOnly Doc As New PdfSharp.Pdf.PdfDocument
        Friend ReadOnly Pages As New List(Of PdfPage)
        Friend ReadOnly PageWidth As Double
        Friend ReadOnly PageHeight As Double
        ' body na jednotku (mm)
        Friend Const ScaleFactor As Double = 72.0 / 25.4
        Private ReadOnly _fileName As String

        ''' <summary>Uncompressed content streams, readable when debugging a layout.</summary>
        Public Property Debug As Boolean

        ''' <summary>
        ''' Neither paper nor unit is read here: the page is always 210 by 297 mm, swapped in
        ''' landscape, and every coordinate is taken as mm. PdfFileWriter sizes the page from the
        ''' paper type and scales coordinates by the chosen unit.
        ''' </summary>
        Public Sub New(ByVal paper As PaperType, ByVal landscape As Boolean, ByVal unit As UnitOfMeasure, ByVal fileName As String)
            PageWidth = 210
            PageHeight = 297
            If landscape Then
                PageWidth = 297
                PageHeight = 210
            End If
            _fileName = fileName
            InstalledFonts.Register()
        End Sub

        ''' <summary>Opening password; every permission stays granted.</summary>
        Public Sub SetEncryption(ByVal userPassword As String, ByVal permissions As Permission)
            Doc.SecuritySettings.UserPassword = userPassword
            Doc.SecuritySettings.OwnerPassword = userPassword
        End Sub

        Public Sub CreateFile()
            For Each page In Pages
                page.CloseGraphics()
            Next
            Doc.Options.NoCompression = Debug
            Doc.Options.CompressContentStreams = Not Debug
            Doc.Save(_fileName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Doc.Dispose()
        End Sub
    End Class

    Public Class PdfPage
        Friend ReadOnly Document As PdfDocument
        Friend ReadOnly Page As PdfSharp.Pdf.PdfPage
        Private _gfx As XGraphics

        Public Sub New(ByVal document As PdfDocument)
            Me.Document = document
            Page = document.Doc.AddPage()
            Page.Width = XUnit.FromMillimeter(document.PageWidth)
            Page.Height = XUnit.FromMillimeter(document.PageHeight)
            document.Pages.Add(Me)
        End Sub

        Friend ReadOnly Property Graphics As XGraphics
            Get
                If _gfx Is Nothing Then _gfx = XGraphics.FromPdfPage(Page)
                Return _gfx
            End Get
        End Property

        Friend Sub CloseGraphics()
            If _gfx IsNot Nothing Then _gfx.Dispose()
            _gfx = Nothing
        End Sub

        ''' <summary>Clickable area (corners in mm from the bottom left) opening the url.</summary>
        Public Sub AddWebLink(ByVal leftX As Double, ByVal bottomY As Double, ByVal rightX As Double, ByVal topY As Double, ByVal url As String)
            Dim k = PdfDocument.ScaleFactor
            Page.AddWebLink(New PdfSharp.Pdf.PdfRectangle(New XPoint(leftX * k, bottomY * k), New XPoint(rightX * k, topY * k)), url)
        End Sub
    End Class

    Public Class PdfFont
        Friend Family As String
        Friend Style As XFontStyleEx
        Private ReadOnly _sizes As New Dictionary(Of Double, XFont)

        ''' <summary>Fonts are always embedded (Unicode), so Czech letters print as written.</summary>
        Public Shared Function CreatePdfFont(ByVal document As PdfDocument, ByVal fontFamilyName As String, ByVal fontStyle As FontStyle, ByVal embed As Boolean) As PdfFont
            Dim font As New PdfFont With {.Family = fontFamilyName, .Style = XFontStyleEx.Regular}
            If (fontStyle And FontStyle.Bold) <> 0 Then font.Style = font.Style Or XFontStyleEx.Bold
            If (fontStyle And FontStyle.Italic) <> 0 Then font.Style = font.Style Or XFontStyleEx.Italic
            Return font
        End Function

        Friend Function Velikost(ByVal fontSize As Double) As XFont
            If Not _sizes.ContainsKey(fontSize) Then
                _sizes(fontSize) = New XFont(Family, fontSize, Style, New XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode))
            End If
            Return _sizes(fontSize)
        End Function
    End Class

    ''' <summary>QR code symbol of the text; the quiet zone (in modules) is part of the drawn square.</summary>
    Public Class PdfQRCode
        Friend ReadOnly Matrix As ZXing.QrCode.Internal.ByteMatrix
        Friend ReadOnly QuietZone As Integer

        Public Sub New(ByVal document As PdfDocument, ByVal dataString As String, ByVal errorCorrection As ErrorCorrection, ByVal quietZone As Integer)
            ' The errorCorrection argument is not read, and level H is always used. PdfFileWriter
            ' encodes with the level it is given.
            Matrix = ZXing.QrCode.Internal.Encoder.encode(dataString, ZXing.QrCode.Internal.ErrorCorrectionLevel.H).Matrix
            Me.QuietZone = quietZone
        End Sub
    End Class

    ''' <summary>Code 39 bars of the text (start and stop characters included).</summary>
    Public Class Barcode39
        Friend ReadOnly Text As String
        Friend ReadOnly Bars As Boolean()

        Public Sub New(ByVal text As String)
            Me.Text = text
            Bars = New ZXing.OneD.Code39Writer().encode(text)
        End Sub
    End Class

    Public Class PdfContents
        Private Class Stav
            Public Barva As XColor
            Public Sirka As Double
            Public Carkovani As Double()
            Public Posun As Double
        End Class

        Private ReadOnly _page As PdfPage
        Private _stav As New Stav With {.Barva = XColors.Black, .Sirka = 25.4 / 72}
        Private ReadOnly _ulozene As New Stack(Of Stav)

        Public Sub New(ByVal page As PdfPage)
            _page = page
        End Sub

        Private ReadOnly Property Gfx As XGraphics
            Get
                Return _page.Graphics
            End Get
        End Property

        Private Shared Function Pt(ByVal mm As Double) As Double
            Return mm * PdfDocument.ScaleFactor
        End Function

        ' y od spodu stranky (mm) -> y od horniho okraje (body)
        Private Function PtY(ByVal mm As Double) As Double
            Return Pt(_page.Document.PageHeight - mm)
        End Function

        Private Function Pero(ByVal sirka As Double) As XPen
            Dim pen As New XPen(_stav.Barva, Pt(sirka))
            If _stav.Carkovani IsNot Nothing AndAlso _stav.Carkovani.Length > 0 AndAlso sirka > 0 Then
                ' PDFsharp counts the dash pattern in line widths
                pen.DashStyle = XDashStyle.Custom
                pen.DashPattern = _stav.Carkovani.Select(Function(d) d / sirka).ToArray()
                pen.DashOffset = _stav.Posun / sirka
            End If
            Return pen
        End Function

        Public Sub SaveGraphicsState()
            _ulozene.Push(New Stav With {.Barva = _stav.Barva, .Sirka = _stav.Sirka, .Carkovani = _stav.Carkovani, .Posun = _stav.Posun})
        End Sub

        Public Sub RestoreGraphicsState()
            If _ulozene.Count > 0 Then _stav = _ulozene.Pop()
        End Sub

        Public Sub SetColorStroking(ByVal color As Color)
            _stav.Barva = XColor.FromArgb(color.A, color.R, color.G, color.B)
        End Sub

        Public Sub SetLineWidth(ByVal width As Double)
            _stav.Sirka = width
        End Sub

        ''' <summary>Dash and gap lengths in mm; Nothing gives a solid line again.</summary>
        Public Sub SetDashLine(ByVal dashArray As Double(), ByVal dashPhase As Double)
            _stav.Carkovani = dashArray
            _stav.Posun = dashPhase
        End Sub

        Public Sub DrawLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            DrawLine(x1, y1, x2, y2, _stav.Sirka)
        End Sub

        ''' <summary>One line with its own width; the current width stays.</summary>
        Public Sub DrawLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal lineWidth As Double)
            Gfx.DrawLine(Pero(lineWidth), Pt(x1), PtY(y1), Pt(x2), PtY(y2))
        End Sub

        ''' <summary>Rectangle from its lower-left corner.</summary>
        Public Sub DrawRectangle(ByVal originX As Double, ByVal originY As Double, ByVal width As Double, ByVal height As Double, ByVal paintOperator As PaintOp)
            ' The paintOperator argument is not read, so the rectangle is only ever outlined with
            ' the current pen. PdfFileWriter applies the given paint operator, which may fill the
            ' rectangle as well as or instead of stroking it.
            Gfx.DrawRectangle(Pero(_stav.Sirka), Pt(Math.Min(originX, originX + width)), PtY(Math.Max(originY, originY + height)), Pt(Math.Abs(width)), Pt(Math.Abs(height)))
        End Sub

        ''' <summary>Text on its baseline at (posX, posY); returns its width in mm.</summary>
        Public Function DrawText(ByVal font As PdfFont, ByVal fontSize As Double, ByVal posX As Double, ByVal posY As Double, ByVal justify As TextJustify, ByVal text As String) As Double
            If String.IsNullOrEmpty(text) Then Return 0
            Dim xfont = font.Velikost(fontSize)
            Dim format = XStringFormats.BaseLineLeft
            If justify = TextJustify.Center Then format = XStringFormats.BaseLineCenter
            If justify = TextJustify.Right Then format = XStringFormats.BaseLineRight
            Gfx.DrawString(text, xfont, XBrushes.Black, Pt(posX), PtY(posY), format)
            Return Gfx.MeasureString(text, xfont).Width / PdfDocument.ScaleFactor
        End Function

        ''' <summary>QR square of the given side with its lower-left corner at (originX, originY).</summary>
        Public Sub DrawQRCode(ByVal qrCode As PdfQRCode, ByVal originX As Double, ByVal originY As Double, ByVal size As Double)
            Dim m = qrCode.Matrix
            Dim modul = size / (m.Width + 2 * qrCode.QuietZone)
            Dim levo = originX + qrCode.QuietZone * modul
            Dim vrch = originY + size - qrCode.QuietZone * modul
            For row = 0 To m.Height - 1
                Dim col = 0
                While col < m.Width
                    If m(col, row) = 1 Then
                        Dim start = col
                        While col < m.Width AndAlso m(col, row) = 1
                            col += 1
                        End While
                        Gfx.DrawRectangle(XBrushes.Black, Pt(levo + start * modul), PtY(vrch - row * modul), Pt((col - start) * modul), Pt(modul))
                    Else
                        col += 1
                    End If
                End While
            Next
        End Sub

        ''' <summary>Bars of barHeight standing on posY, justified on posX; the text goes under them
        ''' when a font size above zero is given. Returns the width of the bars in mm.</summary>
        Public Function DrawBarcode(ByVal posX As Double, ByVal posY As Double, ByVal justify As TextJustify, ByVal barWidth As Double, ByVal barHeight As Double, ByVal barcode As Barcode39, ByVal textFont As PdfFont, ByVal fontSize As Double) As Double
            Dim sirka = barcode.Bars.Length * barWidth
            Dim levo = posX
            If justify = TextJustify.Center Then levo = posX - sirka / 2
            If justify = TextJustify.Right Then levo = posX - sirka
            For i = 0 To barcode.Bars.Length - 1
                If barcode.Bars(i) Then
                    Gfx.DrawRectangle(XBrushes.Black, Pt(levo + i * barWidth), PtY(posY + barHeight), Pt(barWidth), Pt(barHeight))
                End If
            Next
            If textFont IsNot Nothing AndAlso fontSize > 0 Then
                DrawText(textFont, fontSize, levo + sirka / 2, posY - fontSize * 25.4 / 72, TextJustify.Center, barcode.Text)
            End If
            Return sirka
        End Function
    End Class

    ''' <summary>Maps the Windows font families the callers name to the TrueType files installed
    ''' here: Calibri to Carlito (fonts-crosextra-carlito, same widths) or else Liberation Sans, Arial
    ''' to Liberation Sans, Consolas to Liberation Mono, Verdana and Tahoma to DejaVu Sans.</summary>
    Friend Class InstalledFonts
        Implements IFontResolver

        Private Shared _registered As Boolean
        Private Shared ReadOnly Slozky As String() = {"/usr/share/fonts", Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}

        ' rodina -> soubory: obycejny, tucny, kurziva, tucna kurziva
        Private Shared ReadOnly Carlito As String() = {"Carlito-Regular.ttf", "Carlito-Bold.ttf", "Carlito-Italic.ttf", "Carlito-BoldItalic.ttf"}
        Private Shared ReadOnly Liberation As String() = {"LiberationSans-Regular.ttf", "LiberationSans-Bold.ttf", "LiberationSans-Italic.ttf", "LiberationSans-BoldItalic.ttf"}
        Private Shared ReadOnly Mono As String() = {"LiberationMono-Regular.ttf", "LiberationMono-Bold.ttf", "LiberationMono-Italic.ttf", "LiberationMono-BoldItalic.ttf"}
        Private Shared ReadOnly DejaVu As String() = {"DejaVuSans.ttf", "DejaVuSans-Bold.ttf", "DejaVuSans-Oblique.ttf", "DejaVuSans-BoldOblique.ttf"}

        Friend Shared Sub Register()
            If _registered Then Return
            _registered = True
            GlobalFontSettings.FontResolver = New InstalledFonts
        End Sub

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim soubory = Liberation
            Select Case familyName.ToLowerInvariant()
                Case "calibri"
                    If Najdi(Carlito(0)) IsNot Nothing Then soubory = Carlito
                Case "consolas"
                    soubory = Mono
                Case "verdana", "tahoma"
                    soubory = DejaVu
            End Select
            Return New FontResolverInfo(soubory(If(bold, 1, 0) + If(italic, 2, 0)))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Dim soubor = Najdi(faceName)
            If soubor Is Nothing Then Throw New FileNotFoundException("Font " & faceName & " is not installed (fonts-liberation, fonts-dejavu).")
            Return File.ReadAllBytes(soubor)
        End Function

        Private Shared Function Najdi(ByVal faceName As String) As String
            For Each slozka In Slozky
                If String.IsNullOrEmpty(slozka) OrElse Not Directory.Exists(slozka) Then Continue For
                Dim nalez = Directory.GetFiles(slozka, faceName, SearchOption.AllDirectories)
                If nalez.Length > 0 Then Return nalez(0)
            Next
            Return Nothing
        End Function
    End Class

End Namespace
