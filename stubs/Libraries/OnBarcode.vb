' Stand-in for the OnBarcode barcode library (not served by any registry): only the members MelvoVan
' calls. The symbols are encoded and drawn by ZXing.Net's System.Drawing BarcodeWriter.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports ZXing

Namespace OnBarcode.Barcode

    Public Enum BarcodeType
        CODE128B
    End Enum

    Public Enum QRCodeDataMode
        Auto
    End Enum

    ''' <summary>Linear barcode: X is the narrow bar width and Y the bar height, both in pixels.</summary>
    Public Class Linear
        Public Property Type As BarcodeType = BarcodeType.CODE128B
        Public Property Data As String = ""
        ''' <summary>Code 128 always carries its check character.</summary>
        Public Property AddCheckSum As Boolean = True
        ''' <summary>No tilde escapes are read: the data is encoded as given.</summary>
        Public Property ProcessTilde As Boolean
        Public Property X As Single = 1
        Public Property Y As Single = 60
        Public Property ShowText As Boolean = True
        Public Property Resolution As Integer = 96
        Public Property Format As ImageFormat = ImageFormat.Png

        Public Sub drawBarcode(ByVal fileName As String)
            Dim options As New ZXing.OneD.Code128EncodingOptions With {.ForceCodesetB = True, .PureBarcode = Not ShowText, .Height = CInt(Y), .Margin = 10}
            Dim writer As New BarcodeWriter With {.Format = BarcodeFormat.CODE_128, .Options = options}
            ' nejmensi sirka = jeden pixel na modul, pak X pixelu na modul
            options.Width = writer.Encode(Data).Width * Math.Max(1, CInt(Math.Round(X)))
            Ulozit(writer.Write(Data), Resolution, Format, fileName)
        End Sub

        Friend Shared Sub Ulozit(ByVal obrazek As Bitmap, ByVal resolution As Integer, ByVal format As ImageFormat, ByVal fileName As String)
            Using obrazek
                If resolution > 0 Then obrazek.SetResolution(resolution, resolution)
                ' Through a managed stream: libgdiplus would take the caller's backslash path literally.
                Using soubor = IO.File.Create(fileName)
                    obrazek.Save(soubor, format)
                End Using
            End Using
        End Sub
    End Class

    ''' <summary>QR code, four pixels a module with the standard four-module quiet zone.</summary>
    Public Class QRCode
        Private Const Modul As Integer = 4

        Public Property Data As String = ""
        Public Property Resolution As Integer = 96
        Public Property DataMode As QRCodeDataMode = QRCodeDataMode.Auto
        Public Property ImageFormat As ImageFormat = ImageFormat.Png

        Public Sub drawBarcode(ByVal fileName As String)
            Dim options As New ZXing.QrCode.QrCodeEncodingOptions With {.Margin = 4}
            Dim writer As New BarcodeWriter With {.Format = BarcodeFormat.QR_CODE, .Options = options}
            Dim strana = writer.Encode(Data).Width * Modul
            options.Width = strana
            options.Height = strana
            Linear.Ulozit(writer.Write(Data), Resolution, ImageFormat, fileName)
        End Sub
    End Class

End Namespace
