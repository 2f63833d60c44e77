' Prints a cytology sample request form by placing text at fixed millimetre positions on a
' pre-printed A4 sheet, with a separate layout for each of three labs. The public entry point
' clears Answer.tmp and obtains TiskCytolPruv.tmp, writing sample data into it unless
' GlobalParams.ZVb6 is set. It then reads that file line by line into the shared _cytolPruv
' record, and Kontrola_Naplneni_CytolPruv reformats the record in place and expands its bit-mask
' fields into the shared _ihg, _ster, _hpv and _odber arrays. Printing goes through the WithEvents
' PrintDoc, whose PrintPage handler redraws that shared state once per copy. The outcome goes back
' to the caller through Answer.tmp: NOERRORS on success, or text from the Zapis_Chyby helpers on
' failure.
Imports System.Drawing
Imports System.IO
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce

Namespace Cytol
Public Class ClassCytol
    Private Shared ReadOnly Logger As Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' One form's worth of input, all kept as strings. The reader and the writer both use the field
    ''' order declared here as the line order of the temp file, so adding or moving a field means
    ''' changing both in the same way.
    ''' </summary>
    Public Structure TypCytolPruv
        Dim Laborka As String
        Dim Rc As String
        Dim Jmeno As String
        Dim Prijmeni As String
        Dim Ulice As String
        Dim Cp As String
        Dim Misto As String
        Dim Psc As String
        Dim Poj As String
        Dim Sklo As String
        Dim Zad As String
        Dim Typ As String
        Dim Dodb As String
        Dim Dpm As String
        Dim Dmin As String
        Dim Ihg As String
        Dim Ster As String
        Dim Vys As String
        Dim Kolpo As String
        Dim Dg1 As String
        Dim Dg2 As String
        Dim Menop As String
        Dim Vysl As String
        Dim Icpz As String
        Dim TydGrav As String
        Dim Hpv As String
        Dim RokHpv As String
        Dim Samoplat As String
        Dim Odber As String
        Dim ZLeva As String
        Dim ZHora As String
        Dim PocKop As String
        Dim Tiskarna As String
    End Structure
    ''' <summary>
    ''' The single record shared by every method. It is filled by the reader, rewritten in place by
    ''' the validator, and read by the page handler, so printing depends on the validator having
    ''' already run on it.
    ''' </summary>
    Private Shared _cytolPruv As TypCytolPruv
    ''' <summary>
    ''' Upper bound 10 gives eleven slots, one per bit 0..10 of Ihg. Each slot holds "X" when its
    ''' bit is set and "" otherwise.
    ''' </summary>
    Private Shared ReadOnly _ihg(10) As String
    ''' <summary>
    ''' Four slots for bits 0..3 of Ster, filled the same way as _ihg.
    ''' </summary>
    Private Shared ReadOnly _ster(3) As String
    ''' <summary>
    ''' Five slots for bits 0..4 of Hpv.
    ''' </summary>
    Private Shared ReadOnly _hpv(4) As String
    ''' <summary>
    ''' Four slots for bits 0..3 of Odber.
    ''' </summary>
    Private Shared ReadOnly _odber(3) As String

    ''' <summary>
    ''' Because of WithEvents, assigning a new document to this field attaches the Handles handlers
    ''' below to it. Tisk_CytolPruv does this before calling Print.
    ''' </summary>
    Private Shared WithEvents PrintDoc As Printing.PrintDocument
    ''' <summary>
    ''' Copies still to print. It is set from PocKop before printing and decremented once per page.
    ''' </summary>
    Private Shared _mPage As Integer
    Private Shared Sub PrintDoc_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDoc.BeginPrint
    End Sub
    Private Shared Sub PrintDoc_EndPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDoc.EndPrint
    End Sub

    ''' <summary>
    ''' Offsets in millimetres that are added to every X and Y coordinate, which lets the whole
    ''' layout be shifted to fit the paper. They come from ZLeva and ZHora in the validator.
    ''' </summary>
    Private Shared _zleva As Single, _shora As Single
    ''' <summary>
    ''' Draws one copy of the form. It is called once per page until HasMorePages is left False, and
    ''' every page gets identical content from the shared record and arrays.
    ''' </summary>
    Private Shared Sub PrintDoc_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        Dim radaX As Single
        Dim radaY As Single
        Dim myDelta As Single

        Dim myRegular As New Font("Arial", 10, FontStyle.Regular)
        Dim myBolder As New Font("Arial", 10, FontStyle.Bold)
        Dim myPen As New Pen(Drawing.Color.Black, 0.5F)
        Try
            ' All coordinates below are millimetres measured from the margin origin set in
            ' PreparePrintDocument.
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            With _cytolPruv
                ' Only the three labs accepted by the validator reach this point, because the
                ' printer is used only after loading and validation both succeed. The comparison
                ' is case-insensitive on both sides.
                Select Case .Laborka.ToUpperInvariant

                    Case "Labin".ToUpperInvariant
                        ' Rc and Dodb were already spaced out character by character in the
                        ' validator, so each character falls into its own pre-printed box.
                        e.Graphics.DrawString(.Rc, myBolder, Brushes.Black, _zleva + 99, _shora + 15)
                        e.Graphics.DrawString(.Dodb, myBolder, Brushes.Black, _zleva + 180, _shora + 15)
                        e.Graphics.DrawString(.Jmeno, myBolder, Brushes.Black, _zleva + 94, _shora + 22)
                        e.Graphics.DrawString(.Prijmeni, myBolder, Brushes.Black, _zleva + 94, _shora + 29)
                        e.Graphics.DrawString(.Ulice & " " & .Cp, myRegular, Brushes.Black, _zleva + 93, _shora + 35)
                        e.Graphics.DrawString(.Misto, myRegular, Brushes.Black, _zleva + 81, _shora + 40)
                        e.Graphics.DrawString(.Psc, myRegular, Brushes.Black, _zleva + 130, _shora + 41)
                        e.Graphics.DrawString(.Dg1, myRegular, Brushes.Black, _zleva + 97, _shora + 48)
                        e.Graphics.DrawString(.Poj, myRegular, Brushes.Black, _zleva + 140, _shora + 48)
                        e.Graphics.DrawString(.Dpm, myRegular, Brushes.Black, _zleva + 87, _shora + 55)
                        e.Graphics.DrawString(.Samoplat, myBolder, Brushes.Black, _zleva + 147.5, _shora + 55)
                        e.Graphics.DrawString(.Dmin, myBolder, Brushes.Black, _zleva + 10, _shora + 70)
                        ' Ihg bits 8, 9 and 10 make a column of ticks spaced 4.5 mm apart.
                        e.Graphics.DrawString(_ihg(8), myBolder, Brushes.Black, _zleva + 69.5, _shora + 62.5)
                        e.Graphics.DrawString(_ihg(9), myBolder, Brushes.Black, _zleva + 69.5, _shora + 67)
                        e.Graphics.DrawString(_ihg(10), myBolder, Brushes.Black, _zleva + 69.5, _shora + 71.5)
                        e.Graphics.DrawString(_ster(0), myBolder, Brushes.Black, _zleva + 95.5, _shora + 67)
                        e.Graphics.DrawString(_ster(1), myBolder, Brushes.Black, _zleva + 115, _shora + 67)
                        e.Graphics.DrawString(_ster(2), myBolder, Brushes.Black, _zleva + 136, _shora + 67)
                        e.Graphics.DrawString(_ster(3), myBolder, Brushes.Black, _zleva + 151, _shora + 67)
                        e.Graphics.DrawString(.Sklo, myBolder, Brushes.Black, _zleva + 107, _shora + 78)
                        ' Exactly one of the two boxes is always crossed, depending on whether HPV
                        ' bit 0 was set.
                        If _hpv(0).ToUpperInvariant = "X" Then
                            e.Graphics.DrawString("X", myBolder, Brushes.Black, _zleva + 5, _shora + 83.5)
                        Else
                            e.Graphics.DrawString("X", myBolder, Brushes.Black, _zleva + 22.5, _shora + 83.5)
                        End If
                        e.Graphics.DrawString(_hpv(1), myBolder, Brushes.Black, _zleva + 58.5, _shora + 78.5)
                        e.Graphics.DrawString(_hpv(2), myBolder, Brushes.Black, _zleva + 58.5, _shora + 83.5)
                        e.Graphics.DrawString(_hpv(3), myBolder, Brushes.Black, _zleva + 58.5, _shora + 88)
                        e.Graphics.DrawString(.RokHpv, myRegular, Brushes.Black, _zleva + 33, _shora + 87.5)
                        e.Graphics.DrawString(_odber(1), myBolder, Brushes.Black, _zleva + 82.5, _shora + 86)
                        e.Graphics.DrawString(_odber(2), myBolder, Brushes.Black, _zleva + 121.5, _shora + 86)
                        e.Graphics.DrawString(_odber(3), myBolder, Brushes.Black, _zleva + 82.5, _shora + 94)
                        ' Ihg bits 0..6 fill a grid of three columns. Bits 3 and 4 are placed
                        ' crosswise between the first two rows, so the bit order here does not
                        ' follow screen order.
                        e.Graphics.DrawString(_ihg(0), myBolder, Brushes.Black, _zleva + 10, _shora + 95)
                        e.Graphics.DrawString(_ihg(1), myBolder, Brushes.Black, _zleva + 10, _shora + 99.5)
                        e.Graphics.DrawString(_ihg(2), myBolder, Brushes.Black, _zleva + 10, _shora + 104)
                        e.Graphics.DrawString(_ihg(4), myBolder, Brushes.Black, _zleva + 35.5, _shora + 95)
                        e.Graphics.DrawString(_ihg(3), myBolder, Brushes.Black, _zleva + 35.5, _shora + 99.5)
                        e.Graphics.DrawString(_ihg(5), myBolder, Brushes.Black, _zleva + 35.5, _shora + 104)
                        e.Graphics.DrawString(_ihg(6), myBolder, Brushes.Black, _zleva + 60.5, _shora + 95)
                        e.Graphics.DrawString(.Menop, myRegular, Brushes.Black, _zleva + 53, _shora + 104)
                        e.Graphics.DrawString(.Kolpo, myRegular, Brushes.Black, _zleva + 160, _shora + 70)
                    ' This layout relies on Rc, Poj, Psc and Dodb having been widened with three
                    ' spaces per character, matching this form's boxes.
                    Case "BioPlabPlzen".ToUpperInvariant
                        e.Graphics.DrawString(.Prijmeni & " " & .Jmeno, myRegular, Brushes.Black, _zleva + 6, _shora + 54)
                        e.Graphics.DrawString(.Rc, myBolder, Brushes.Black, _zleva + 6, _shora + 74)
                        e.Graphics.DrawString(.Poj, myBolder, Brushes.Black, _zleva + 20, _shora + 86)
                        e.Graphics.DrawString(.Psc, myBolder, Brushes.Black, _zleva + 58, _shora + 86)
                        ' Samoplat was reduced to "X" or "" in the validator, so one of the two
                        ' boxes is always crossed.
                        If .Samoplat.ToUpperInvariant = "X" Then
                            e.Graphics.DrawString("X", myBolder, Brushes.Black, _zleva + 66, _shora + 128)
                        Else
                            e.Graphics.DrawString("X", myBolder, Brushes.Black, _zleva + 43, _shora + 128)
                        End If
                        e.Graphics.DrawString(.Dodb, myBolder, Brushes.Black, _zleva + 87, _shora + 127)
                        e.Graphics.DrawString(_odber(0), myBolder, Brushes.Black, _zleva + 6, _shora + 139)
                        e.Graphics.DrawString(_odber(1), myBolder, Brushes.Black, _zleva + 45, _shora + 139)
                        e.Graphics.DrawString(.Sklo, myBolder, Brushes.Black, _zleva + 112, _shora + 139)

                        ' A grid with rows 7.5 mm apart, starting 148 mm down. For example, row 4
                        ' lands at 148 + 7.5 * 4 = 178 mm.
                        radaX = 36
                        radaY = 148
                        myDelta = 7.5
                        e.Graphics.DrawString(_ihg(0), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY)
                        e.Graphics.DrawString(_ihg(7), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 1)
                        e.Graphics.DrawString(_ihg(2), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 2)
                        e.Graphics.DrawString(_ihg(4), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 3)
                        e.Graphics.DrawString(_ihg(3), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 4)

                        radaX = 89
                        e.Graphics.DrawString(_ihg(8), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY)
                        e.Graphics.DrawString(_ihg(9), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 1)
                        e.Graphics.DrawString(_ihg(10), myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 2)
                        ' For diagnosis Z014, a tick goes in this row and the diagnosis slot below
                        ' shows Dg2 instead of Dg1.
                        If .Dg1.ToUpperInvariant = "Z014" Then
                            e.Graphics.DrawString("X", myBolder, Brushes.Black, _zleva + radaX, _shora + radaY + myDelta * 3)
                        End If
                        ' Drawn at 86 rather than radaX, so it sits 3 mm left of the tick column.
                        e.Graphics.DrawString(.TydGrav, myBolder, Brushes.Black, _zleva + 86, _shora + radaY + myDelta * 4)

                        e.Graphics.DrawString(_hpv(0), myBolder, Brushes.Black, _zleva + 141, _shora + radaY)
                        e.Graphics.DrawString(.RokHpv, myBolder, Brushes.Black, _zleva + 132, _shora + radaY + myDelta * 1)
                        e.Graphics.DrawString(_hpv(3), myBolder, Brushes.Black, _zleva + 122, _shora + radaY + myDelta * 2)
                        e.Graphics.DrawString(_hpv(2), myBolder, Brushes.Black, _zleva + 141, _shora + radaY + myDelta * 2)
                        e.Graphics.DrawString(_hpv(4), myBolder, Brushes.Black, _zleva + 130, _shora + radaY + myDelta * 3)
                        ' Same Z014 rule as above: the second diagnosis replaces the first in the
                        ' diagnosis box.
                        If .Dg1.ToUpperInvariant = "Z014" Then
                            e.Graphics.DrawString(.Dg2, myBolder, Brushes.Black, _zleva + 125, _shora + radaY + myDelta * 4)
                        Else
                            e.Graphics.DrawString(.Dg1, myBolder, Brushes.Black, _zleva + 125, _shora + radaY + myDelta * 4)
                        End If
                        e.Graphics.DrawString(_odber(2), myBolder, Brushes.Black, _zleva + 6, _shora + 192)

                    ' Each radaY is a nominal row height with a 1 mm correction applied. For
                    ' example, 17 - 1 places the first row at 16 mm.
                    Case "Medima".ToUpperInvariant
                        radaY = 17 - 1
                        e.Graphics.DrawString(.Prijmeni & " " & .Jmeno, myBolder, Brushes.Black, _zleva + 15, _shora + radaY)
                        e.Graphics.DrawString(.Psc, myBolder, Brushes.Black, _zleva + 95, _shora + radaY)
                        e.Graphics.DrawString(.Poj, myBolder, Brushes.Black, _zleva + 133, _shora + radaY)
                        e.Graphics.DrawString(.Rc, myBolder, Brushes.Black, _zleva + 155, _shora + radaY)

                        radaY = 25 + 1
                        e.Graphics.DrawString(_ihg(0), myBolder, Brushes.Black, _zleva + 15, _shora + radaY)
                        ' Several values get an extra ±1 mm so they line up with the form's boxes.
                        e.Graphics.DrawString(_ihg(7), myBolder, Brushes.Black, _zleva + 33, _shora + radaY + 1)
                        e.Graphics.DrawString(_ihg(2), myBolder, Brushes.Black, _zleva + 50, _shora + radaY)
                        e.Graphics.DrawString(_ihg(4), myBolder, Brushes.Black, _zleva + 64, _shora + radaY)
                        e.Graphics.DrawString(_ihg(3), myBolder, Brushes.Black, _zleva + 78, _shora + radaY)
                        e.Graphics.DrawString(.Kolpo, myRegular, Brushes.Black, _zleva + 86, _shora + 25)

                        radaY = 33 + 1
                        e.Graphics.DrawString(_ihg(8), myBolder, Brushes.Black, _zleva + 30, _shora + radaY)
                        e.Graphics.DrawString(.Sklo, myBolder, Brushes.Black, _zleva + 52, _shora + radaY + 1)

                        radaY = 40 + 1
                        e.Graphics.DrawString(_ihg(9), myBolder, Brushes.Black, _zleva + 30, _shora + radaY)
                        ' Z014 again adds a tick at 100 mm and prints Dg2 in place of Dg1.
                        If .Dg1.ToUpperInvariant = "Z014" Then
                            e.Graphics.DrawString("X", myBolder, Brushes.Black, _zleva + 100, _shora + radaY)
                            e.Graphics.DrawString(.Dg2, myBolder, Brushes.Black, _zleva + 124, _shora + radaY - 1)
                        Else
                            e.Graphics.DrawString(.Dg1, myBolder, Brushes.Black, _zleva + 124, _shora + radaY - 1)
                        End If

                        radaY = 47 + 1
                        e.Graphics.DrawString(_ihg(10), myBolder, Brushes.Black, _zleva + 30, _shora + radaY)
                        e.Graphics.DrawString(.Dodb, myBolder, Brushes.Black, _zleva + 105, _shora + radaY - 1)
                        ' Instead of writing an X, this layout circles one of two options 9 mm
                        ' apart, using a 7 x 5 mm ellipse.
                        If _hpv(0).ToUpperInvariant = "X" Then
                            e.Graphics.DrawEllipse(myPen, _zleva + 65, _shora + 55, 7, 5)
                        Else
                            e.Graphics.DrawEllipse(myPen, _zleva + 65 + 9, _shora + 55, 7, 5)
                        End If
                        e.Graphics.DrawString(.RokHpv, myBolder, Brushes.Black, _zleva + 120, _shora + 56 - 1)
                        e.Graphics.DrawString(_hpv(1), myBolder, Brushes.Black, _zleva + 120 + 45, _shora + 56)
                        e.Graphics.DrawString(_hpv(2), myBolder, Brushes.Black, _zleva + 120 + 45 + 15, _shora + 56)
                End Select
            End With
            ' Decides whether another copy follows. With PocKop 3, page one sees 3 and continues,
            ' page two sees 2 and continues, and page three sees 1 and stops, giving three
            ' identical pages.
            If _mPage > 1 Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
            _mPage = _mPage - 1
        Catch exception As Exception
            If GlobalParams.HlaAll Then MsgBox(exception.Message, vbCritical, "Print_PrintPage ...")
        Finally
            myBolder.Dispose()
            myRegular.Dispose()
            myPen.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a document bound to the printer named in Tiskarna. The caller validates the printer
    ''' and paper before printing.
    ''' </summary>
    Private Shared Function PreparePrintDocument() As Printing.PrintDocument
        Dim setPrinter As New Printing.PrinterSettings()
        Dim setDocument As New Printing.PrintDocument
        setPrinter.PrinterName = _cytolPruv.Tiskarna
        setDocument.PrinterSettings = setPrinter
        ' With OriginAtMargins, the graphics origin sits at the margin corner, so every drawn
        ' coordinate is offset by these margins. Margins are in hundredths of an inch, so 10 is
        ' about 2.5 mm.
        setDocument.OriginAtMargins = True
        setDocument.DefaultPageSettings.Margins = New Printing.Margins(10, 10, 10, 10)
        ' The standard controller prints without showing the page-progress dialog.
        setDocument.PrintController = New Printing.StandardPrintController
        Return setDocument
    End Function
    ''' <summary>
    ''' Prints the already validated record. It returns False when the printer is unusable or lacks
    ''' A4.
    ''' </summary>
    Private Shared Function Tisk_CytolPruv() As Boolean
        Try
            'nastavim pocet stranek se kterym se bude tisknout
            _mPage = MyCInt(MyStr(_cytolPruv.PocKop, True))
            ' Assigning through the WithEvents field is what connects PrintDocument events to the
            ' handlers above.
            PrintDoc = PreparePrintDocument()
            'first check that a valid printer has been selected
            If Not CheckPrinterIsValid(PrintDoc.PrinterSettings) Then
                Zapis_Chyby_do_Answer_TMP("Zvolená tiskárna není dostupná ...", "Tisk_CytolPruv")
                Return False
            End If
            'now check that paper size "A4" is available on the printer
            If Not CheckPrinterPaperSize(PrintDoc.PrinterSettings, Printing.PaperKind.A4) Then
                Zapis_Chyby_do_Answer_TMP("U zvolené tiskárny nebyl nalezen správný formát papíru(A4) ...", "Tisk_CytolPruv")
                Return False
            End If
            ' Print raises BeginPrint, PrintPage (once per copy) and EndPrint on this document.
            PrintDoc.Print()
            PrintDoc.Dispose()
            Return True
        Catch exception As Exception
            ' Exceptions here are reported through Zapis_Chyby_do_Tisk_TMP, whereas the printer
            ' and paper checks above report through Zapis_Chyby_do_Answer_TMP.
            Logger.Error(exception)
            Zapis_Chyby_do_Tisk_TMP(exception.Message, "Tisk_CytolPruv")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets every field of the shared record to an empty string so that no value from a previous
    ''' form carries over.
    ''' </summary>
    Private Shared Sub Vynulovani_CytolPruv()
        With _cytolPruv
            .Laborka = ""
            .Rc = ""
            .Jmeno = ""
            .Prijmeni = ""
            .Ulice = ""
            .Cp = ""
            .Misto = ""
            .Psc = ""
            .Poj = ""
            .Sklo = ""
            .Zad = ""
            .Typ = ""
            .Dodb = ""
            .Dpm = ""
            .Dmin = ""
            .Ihg = ""
            .Ster = ""
            .Vys = ""
            .Kolpo = ""
            .Dg1 = ""
            .Dg2 = ""
            .Menop = ""
            .Vysl = ""
            .Icpz = ""
            .TydGrav = ""
            .Hpv = ""
            .RokHpv = ""
            .Samoplat = ""
            .Odber = ""
            .ZLeva = ""
            .ZHora = ""
            .PocKop = ""
            .Tiskarna = ""
        End With
    End Sub
    ''' <summary>
    ''' Fills the shared record with sample values so the rest of the pipeline has something to
    ''' print when no external input file is used.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_CytolPruv() As Boolean
        Try
            Vynulovani_CytolPruv()
            With _cytolPruv
                .Laborka = "labin"
                ' This second assignment replaces the first, so the sample data uses the medima
                ' layout.
                .Laborka = "medima"
                .Rc = "000101/0000"
                .Jmeno = "Jana"
                .Prijmeni = "Vzorová"
                .Ulice = "Hlavní"
                .Cp = "100"
                .Misto = "MĚSTO"
                .Psc = "11000"
                .Poj = "111"
                .Sklo = "ABC123"
                .Zad = "M44556666L"
                .Typ = ""
                ' Today's date in dd.MM.yyyy is ten characters long, the length the bioplabplzen
                ' reformatting expects.
                .Dodb = Format(Now(), "dd.MM.yyyy")
                .Dpm = "15.10.1999"
                .Dmin = "05.05.2021"
                ' 2047 sets bits 0..10, so every Ihg tick is printed. Likewise, 15 and 31 below
                ' set all bits of Ster, Hpv and Odber.
                .Ihg = "2047"
                .Ster = "15"
                .Vys = "7"
                .Kolpo = "Kolposkopie"
                .Dg1 = "Z014"
                .Dg2 = "A000"
                .Menop = "2010"
                .Vysl = ""
                .Icpz = "57111000"
                .TydGrav = "24"
                .Hpv = "31"
                .RokHpv = "2015"
                .Samoplat = "1"
                .Odber = "15"
                .ZLeva = ""
                .ZHora = ""
                .PocKop = "1"
                ' The sample prints to whatever MyGetDefaultPrinter returns.
                .Tiskarna = MyGetDefaultPrinter()
            End With
            Vzorove_Naplneni_CytolPruv = True
        Catch exception As Exception
            Logger.Error(exception)
            If GlobalParams.HlaAll Then MsgBox(exception.Message, vbCritical)
            Vzorove_Naplneni_CytolPruv = False
        End Try
    End Function
    ''' <summary>
    ''' Writes each field of the shared record as one line, in declaration order, which is the order
    ''' Nacteni_CytolPruv reads back.
    ''' </summary>
    Private Shared Function Zapis_CytolPruv_do_TMP(ByVal celaCesta As String) As Boolean
        Try
            ' False overwrites any existing file. Encoding.Default matches the encoding the reader
            ' uses.
            Using cestaSW As New StreamWriter(celaCesta, False, System.Text.Encoding.Default)
                With _cytolPruv
                    cestaSW.WriteLine(.Laborka)
                    cestaSW.WriteLine(.Rc)
                    cestaSW.WriteLine(.Jmeno)
                    cestaSW.WriteLine(.Prijmeni)
                    cestaSW.WriteLine(.Ulice)
                    cestaSW.WriteLine(.Cp)
                    cestaSW.WriteLine(.Misto)
                    cestaSW.WriteLine(.Psc)
                    cestaSW.WriteLine(.Poj)
                    cestaSW.WriteLine(.Sklo)
                    cestaSW.WriteLine(.Zad)
                    cestaSW.WriteLine(.Typ)
                    cestaSW.WriteLine(.Dodb)
                    cestaSW.WriteLine(.Dpm)
                    cestaSW.WriteLine(.Dmin)
                    cestaSW.WriteLine(.Ihg)
                    cestaSW.WriteLine(.Ster)
                    cestaSW.WriteLine(.Vys)
                    cestaSW.WriteLine(.Kolpo)
                    cestaSW.WriteLine(.Dg1)
                    cestaSW.WriteLine(.Dg2)
                    cestaSW.WriteLine(.Menop)
                    cestaSW.WriteLine(.Vysl)
                    cestaSW.WriteLine(.Icpz)
                    cestaSW.WriteLine(.TydGrav)
                    cestaSW.WriteLine(.Hpv)
                    cestaSW.WriteLine(.RokHpv)
                    cestaSW.WriteLine(.Samoplat)
                    cestaSW.WriteLine(.Odber)
                    cestaSW.WriteLine(.ZLeva)
                    cestaSW.WriteLine(.ZHora)
                    cestaSW.WriteLine(.PocKop)
                    cestaSW.WriteLine(.Tiskarna)
                End With
                cestaSW.Close()
            End Using
            Return True
        Catch exception As Exception
            Logger.Error(exception)
            Zapis_Chyby_do_Answer_TMP(exception.Message, "Zapis_CytolPruv_do_TMP")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Makes sure the input file exists before it is read.
    ''' </summary>
    Private Shared Function Generace_CytolPruv(ByVal celaCesta As String) As Boolean
        Try
            ' When ZVb6 is set, nothing is written and the file must already exist. The caller
            ' checks for it right after this returns.
            If GlobalParams.ZVb6 Then
                Return True
            Else
                If Vzorove_Naplneni_CytolPruv() Then
                    ' A failure in either step returns False. Each step has already reported its
                    ' own error.
                    If Zapis_CytolPruv_do_TMP(celaCesta) Then Return True
                End If
                Return False
            End If
        Catch exception As Exception
            Logger.Error(exception)
            Zapis_Chyby_do_Answer_TMP(exception.Message, "Generace_CytolPruv")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns "X" when any bit of rad is set in testovaneCislo. For example, 5 with rad 4 gives
    ''' "X", and 5 with rad 2 gives "".
    ''' </summary>
    Private Shared Function Dej_X_AND(ByVal testovaneCislo As Long, ByVal rad As Integer) As String
        If (testovaneCislo And rad) <> 0 Then Return "X" Else Return ""
    End Function
    ''' <summary>
    ''' Checks and rewrites the freshly loaded record in place for the chosen lab's layout, then
    ''' derives the tick arrays, the copy count and the offsets. Any error text in myErrStr is
    ''' written out in Finally.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_CytolPruv() As Boolean
        Dim myErrStr As String = ""
        Dim i As Integer
        Dim pom As String
        Try
            With _cytolPruv
                ' Other labs are rejected here, and the Finally block still writes myErrStr even
                ' though the Return sits inside Try.
                If _cytolPruv.Laborka.ToUpperInvariant <> "labin".ToUpperInvariant And _
                        .Laborka.ToUpperInvariant <> "bioplabplzen".ToUpperInvariant And _
                        .Laborka.ToUpperInvariant <> "medima".ToUpperInvariant Then
                    myErrStr = "Pro tuto laboratoř ještě není připraven tisk průvodky !"
                    Return False
                End If
                ' Labin: the slash becomes a space and every character gets three trailing spaces.
                ' For example, "000101/0000" becomes "0   0   0   1   0   1       0   0   0   0
                ' ".
                If _cytolPruv.Laborka.ToUpperInvariant = "labin".ToUpperInvariant Then
                    .Rc = Replace(.Rc, "/", " ")
                    pom = ""
                    If _cytolPruv.Rc.Length > 0 Then
                        For i = 0 To _cytolPruv.Rc.Length - 1
                            pom = pom & _cytolPruv.Rc.Substring(i, 1) & "   "
                        Next
                    End If
                    _cytolPruv.Rc = pom
                End If
                ' bioplabplzen: the slash in Rc becomes two spaces, giving a wider gap. Poj and
                ' Psc also get three spaces per character, and Psc has its own spaces removed
                ' first.
                If .Laborka.ToUpperInvariant = "bioplabplzen".ToUpperInvariant Then
                    .Rc = Replace(.Rc, "/", "  ")
                    pom = ""
                    If _cytolPruv.Rc.Length > 0 Then
                        For i = 0 To _cytolPruv.Rc.Length - 1
                            pom = pom & _cytolPruv.Rc.Substring(i, 1) & "   "
                        Next
                    End If
                    _cytolPruv.Rc = pom
                    pom = ""
                    If _cytolPruv.Poj.Length > 0 Then
                        For i = 0 To _cytolPruv.Poj.Length - 1
                            pom = pom & _cytolPruv.Poj.Substring(i, 1) & "   "
                        Next
                    End If
                    _cytolPruv.Poj = pom
                    _cytolPruv.Psc = Replace(_cytolPruv.Psc, " ", "")
                    pom = ""
                    If _cytolPruv.Psc.Length > 0 Then
                        For i = 0 To _cytolPruv.Psc.Length - 1
                            pom = pom & _cytolPruv.Psc.Substring(i, 1) & "   "
                        Next
                    End If
                    _cytolPruv.Psc = pom
                    ' Only a ten-character date is reformatted. For example, dd.MM.yyyy becomes
                    ' ddMMyyyy (eight characters), then "dd MM yyyy", then each character is
                    ' followed by three spaces. Any other length is left as read.
                    If _cytolPruv.Dodb.Length = 10 Then
                        _cytolPruv.Dodb = Replace(_cytolPruv.Dodb, ".", "")
                        If _cytolPruv.Dodb.Length = 8 Then
                            _cytolPruv.Dodb = _cytolPruv.Dodb.Substring(0, 2) & " " & _cytolPruv.Dodb.Substring(2, 2) & " " & _cytolPruv.Dodb.Substring(4)
                            pom = ""
                            If _cytolPruv.Dodb.Length > 0 Then
                                For i = 0 To _cytolPruv.Dodb.Length - 1
                                    pom = pom & _cytolPruv.Dodb.Substring(i, 1) & "   "
                                Next
                            End If
                            _cytolPruv.Dodb = pom
                        End If
                    End If
                End If
                ' medima uses narrower boxes, so each character gets two spaces. For example, Psc
                ' "12 345" becomes "1  2  3  4  5  ". The slash in Rc is dropped entirely.
                If .Laborka.ToUpperInvariant = "medima".ToUpperInvariant Then
                    _cytolPruv.Psc = Replace(_cytolPruv.Psc, " ", "")
                    pom = ""
                    If _cytolPruv.Psc.Length > 0 Then
                        For i = 0 To _cytolPruv.Psc.Length - 1
                            pom = pom & _cytolPruv.Psc.Substring(i, 1) & "  "
                        Next
                    End If
                    _cytolPruv.Psc = pom
                    pom = ""
                    If _cytolPruv.Poj.Length > 0 Then
                        For i = 0 To _cytolPruv.Poj.Length - 1
                            pom = pom & _cytolPruv.Poj.Substring(i, 1) & "  "
                        Next
                    End If
                    _cytolPruv.Poj = pom
                    .Rc = Replace(.Rc, "/", "")
                    pom = ""
                    If _cytolPruv.Rc.Length > 0 Then
                        For i = 0 To _cytolPruv.Rc.Length - 1
                            pom = pom & _cytolPruv.Rc.Substring(i, 1) & "  "
                        Next
                    End If
                    _cytolPruv.Rc = pom
                End If

                ' The spacing loops leave an empty Rc empty, so this check sees the same emptiness
                ' as before reformatting.
                If Not Je_Text(.Rc) Then myErrStr = "Schází rodné číslo pacientky !" : Return False

                ' Expands each numeric field into its array, one slot per bit. For example, Ihg
                ' "5" sets _ihg(0) and _ihg(2) to "X" and all other slots to "". 2 ^ i is a Double
                ' that is converted to the Integer parameter.
                For i = 0 To _ihg.Count - 1
                    _ihg(i) = Dej_X_AND(MyCLng(.Ihg), 2 ^ i)
                Next
                For i = 0 To _ster.Count - 1
                    _ster(i) = Dej_X_AND(MyCLng(.Ster), 2 ^ i)
                Next
                For i = 0 To _hpv.Count - 1
                    _hpv(i) = Dej_X_AND(MyCLng(.Hpv), 2 ^ i)
                Next
                For i = 0 To _odber.Count - 1
                    _odber(i) = Dej_X_AND(MyCLng(.Odber), 2 ^ i)
                Next
                ' Only a value that normalises to "1" counts as self-paying. Anything else becomes
                ' "", and the layouts then cross the other box.
                .Samoplat = MyStr(.Samoplat, True)
                If .Samoplat = "1" Then
                    .Samoplat = "X"
                Else
                    .Samoplat = ""
                End If
                ' An empty or zero copy count, or one above five, falls back to one copy.
                If Not Je_Text(.PocKop) Then .PocKop = "1"
                If MyCInt(MyStr(.PocKop, True)) = 0 Then .PocKop = "1"
                If MyCInt(MyStr(.PocKop, True)) > 5 Then .PocKop = "1"

                ' Printing offsets in millimetres, read from ZLeva and ZHora.
                _zleva = MyCSng(MyStr(.ZLeva, True))
                _shora = MyCSng(MyStr(.ZHora, True))
                Return True
            End With
        Catch exception As Exception
            Logger.Error(exception)
            myErrStr = exception.Message
            Return False
        Finally
            ' Runs on every exit from this method, so any failure that set myErrStr, including a
            ' caught exception, is reported once through Answer.tmp.
            If Je_Text(myErrStr) Then
                Zapis_Chyby_do_Answer_TMP(myErrStr, "Kontrola_Naplneni_CytolPruv")
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads the record from the temp file and returns True only if validation also passes.
    ''' </summary>
    Private Shared Function Nacteni_CytolPruv(ByVal celaCesta As String) As Boolean
        Try
            Using cestaSR As New StreamReader(celaCesta, System.Text.Encoding.Default)
                With _cytolPruv
                    ' Each field is read only while the stream still has data. If the file is
                    ' shorter, the remaining fields are not assigned and keep whatever the shared
                    ' record already held.
                    If cestaSR.Peek >= 0 Then .Laborka = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Rc = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Jmeno = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Prijmeni = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Ulice = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Cp = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Misto = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Psc = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Poj = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Sklo = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Zad = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Typ = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Dodb = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Dpm = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Dmin = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Ihg = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Ster = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Vys = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Kolpo = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Dg1 = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Dg2 = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Menop = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Vysl = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Icpz = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .TydGrav = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Hpv = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .RokHpv = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Samoplat = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Odber = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .ZLeva = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .ZHora = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .PocKop = cestaSR.ReadLine()
                    If cestaSR.Peek >= 0 Then .Tiskarna = cestaSR.ReadLine()
                End With
                cestaSR.Close()
                ' Validation reports its own errors, so a False here needs no further message.
                If Kontrola_Naplneni_CytolPruv() Then Return True
            End Using
            Return False
        Catch exception As Exception
            Logger.Error(exception)
            Zapis_Chyby_do_Answer_TMP(exception.Message, "Nacteni_CytolPruv")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Public entry point. It runs clear, generate, check, load and validate, then print, stopping
    ''' at the first failing step. The caller reads the result from Answer.tmp.
    ''' </summary>
    Public Shared Sub Tisk_Cytologicke_Pruvodky()
        Try
            ' Answer.tmp is removed first so a result left from an earlier run cannot be taken for
            ' this one.
            If Not File_Kill(ClassDekl.GCestaTemp & "Answer.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Tisk_Cytologicke_Pruvodky")
                Exit Sub
            End If

            ' Each step that returns False has already reported its error, so this just exits.
            If Not Generace_CytolPruv(ClassDekl.GCestaTemp & "TiskCytolPruv.tmp") Then Exit Sub
            If Not File_Exists(ClassDekl.GCestaTemp & "TiskCytolPruv.tmp") Then 'kontrola na vstupní soubory ...
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'TiskCytolPruv.tmp' !", "Tisk_Cytologicke_Pruvodky")
                Exit Sub
            End If

            ' On success the shared record and tick arrays are ready for the page handler.
            If Not Nacteni_CytolPruv(ClassDekl.GCestaTemp & "TiskCytolPruv.tmp") Then Exit Sub

            ' NOERRORS is written only when printing returns True. Every other path leaves error
            ' text or no answer at all.
            If Tisk_CytolPruv() Then
                Using objsw As New System.IO.StreamWriter((ClassDekl.GCestaTemp & "Answer.tmp"), False, System.Text.Encoding.Default)
                    With objsw
                        Pis_Answer(objsw, "NOERRORS")
                    End With
                    objsw.Close()
                End Using
            End If

        Catch exception As Exception
            Logger.Error(exception)
            Zapis_Chyby_do_Answer_TMP(exception.Message, "Tisk_Cytologicke_Pruvodky")
        End Try
    End Sub
End Class
End Namespace
