' Builds single-page A4 PDF forms in the temp folder GCestaTemp from a TypNpPripravPodani record,
' then shows or prints each one. Every public Create…PdfFile method takes the same path: delete
' the previous file with File_Kill, draw labels, boxes, tick marks and dates with PdfFileWriter in
' millimetre units, call CreateFile, then branch on Param.TiskS to open the file through a new
' process, show it in a modal FormPdfView, or print it. Printing runs through Tisk_Pdf and
' DocumentPrinter.PrintFile, and the system default printer is switched to Param.PrintName for the
' job and then switched back. Vertical positions are written as distances from the top and
' converted to the library's bottom-up y axis by ZhoraT1. Errors are logged with
' Zapis_Chyby_do_Tisk_TMP and reported to the caller as a False return.
Imports PdfFileWriter
Imports System.Data.OleDb
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassVyjimky
Imports MelvoVan.Np.ClassNpPripravPodani

Namespace Np
Public Class ClassNpTiskDokl

    ''' <summary>
    ''' A4 page height in millimetres. ZhoraT2 measures from it, so ZhoraT2 distances start at the
    ''' real top edge of the paper.
    ''' </summary>
    Const PageHeight As Double = 297
    ''' <summary>
    ''' A4 page width in millimetres. Right-aligned boxes are placed with PageWidth - sirka - 13.
    ''' For example, with sirka 55 that gives x = 142, so a 55 mm box ends at 197, the right margin
    ''' used by every full-width box in this class.
    ''' </summary>
    Const PageWidth As Double = 210
    Const FrmWidth As Double = 194
    ''' <summary>
    ''' Besides its use as a height, the value 127 also appears as a plain coordinate. It is the x
    ''' position of two labels, and in CreateHolNpPdfFile it is the vertical offset of the first
    ''' address row.
    ''' </summary>
    Const Frm1Height As Double = 127

    ''' <summary>
    ''' PdfFileWriter measures y upward from the bottom edge, while these helpers take a distance
    ''' measured down from a reference line. Here the reference is 283 mm, so ZhoraFl1(10) = 273,
    ''' and a larger argument moves the item down the page.
    ''' </summary>
    Private Shared Function ZhoraFl1(inMm As Double) As Double
        Return 283 - inMm
    End Function

    ''' <summary>
    ''' Same conversion as ZhoraFl1, but from a reference line at 263 mm. ZhoraFl2(10) = 253, which
    ''' is 20 mm lower than ZhoraFl1(10).
    ''' </summary>
    Private Shared Function ZhoraFl2(inMm As Double) As Double
        Return 263 - inMm
    End Function

    ''' <summary>
    ''' Every form in this class positions items through this helper. inMm is the distance down from
    ''' a line at 301 mm, which is 4 mm above the 297 mm A4 top edge. For example, ZhoraT1(22) =
    ''' 279, so a title at 22 sits 18 mm below the paper edge, and ZhoraT1(284.5) = 16.5 is near the
    ''' bottom.
    ''' </summary>
    Private Shared Function ZhoraT1(inMm As Double) As Double
        Return 301 - inMm
    End Function

    ''' <summary>
    ''' Measures from the actual paper top. ZhoraT2(22) = 275, which is 4 mm lower than ZhoraT1(22)
    ''' for the same argument.
    ''' </summary>
    Private Shared Function ZhoraT2(inMm As Double) As Double
        Return PageHeight - inMm
    End Function

    ' ******************************************************************************************************************
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Wraps DocumentPrinter.PrintFile so that any exception it rethrows is logged under the name
    ''' Tisk_Pdf and turned into False. The Create methods rely on this: they restore the default
    ''' printer in both branches of their If, so no exception must escape between the switch and the
    ''' restore.
    ''' </summary>
    Private Shared Function Tisk_Pdf(fileName As String, nazevTiskarny As String) As Boolean
        Try
            If DocumentPrinter.PrintFile(fileName, nazevTiskarny) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "Tisk_Pdf")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hands a file to the shell's Print verb, so the program registered for the file type renders
    ''' and prints it outside this process. The class holds no state; its only member besides the
    ''' empty constructor is the shared PrintFile.
    ''' </summary>
    Public NotInheritable Class DocumentPrinter
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Starts the registered program with the Print verb and the printer name as its argument,
        ''' waits up to 10 seconds, and asks a still-running process to close its main window. Every
        ''' path that ends without an exception sets the result to True, whether or not the window
        ''' closes. Failures reach the caller only as exceptions, which are logged here and
        ''' rethrown.
        ''' </summary>
        Public Shared Function PrintFile(fileName As String, nazevTiskarny As String) As Boolean
            PrintFile = False
            Try
                ' Verb is honoured only when UseShellExecute is True. With shell execution,
                ' CreateNoWindow has no effect and WindowStyle is only a request passed to the
                ' started program. Arguments carries the printer name as a single string, so a
                ' name containing spaces is passed exactly as given.
                Dim startInfo As New System.Diagnostics.ProcessStartInfo With {
                    .Verb = "Print",
                    .Arguments = nazevTiskarny,
                    .FileName = fileName,
                    .UseShellExecute = True,
                    .CreateNoWindow = True,
                    .WindowStyle = ProcessWindowStyle.Hidden
                }

                ' Process.Start can return Nothing when the shell hands the file to an application
                ' instance that is already running. The job has then been sent, so the method
                ' returns True without waiting.
                Using myProcess As Process = System.Diagnostics.Process.Start(startInfo)
                    ' When no Process object comes back there is nothing to wait on or close, so
                    ' the method ends here before WaitForExit could be called on Nothing.
                    If myProcess Is Nothing Then
                        Return True
                    End If
                    ' Waits at most 10 seconds. A print program that stays open after sending the
                    ' job would otherwise hold the calling form until the program exits.
                    myProcess.WaitForExit(10000)

                    ' HasExited tells the timeout case apart from a normal exit. CloseMainWindow
                    ' only sends a close request to the main window and returns whether that
                    ' request could be sent. It does not wait for the program to end and does not
                    ' kill it.
                    If myProcess.HasExited = False Then

                        'pokusí se zavřít sám
                        If myProcess.CloseMainWindow Then
                            'zavřel se
                            PrintFile = True
                        Else
                            'nezavřel se
                            PrintFile = True
                        End If
                    Else
                        'sám se zavřel
                        PrintFile = True
                    End If

                    ' Close releases this object's handle on the process. The external program
                    ' keeps running, and the Using block disposes the same object again when it
                    ' ends.
                    myProcess.Close()

                End Using
            Catch ex As Exception
                ' The message is written to the print log before the rethrow. Tisk_Pdf catches the
                ' exception and logs it again, so one failure produces two entries, named
                ' PrintFile and Tisk_Pdf.
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "PrintFile")
                Throw
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Builds the care-need decision form as Rpop1.pdf for part 1 or Rpop2.pdf for part 2, chosen
    ''' by HlavickaNp.DilNp. Part 1 reports the start of the need, part 2 its end. Part 2 adds an
    ''' end-date column, takes its issue date from Rpop.DatVysUkonRpop instead of HlavickaNp.DatVys,
    ''' and has a notes-only section E. The record is passed ByRef, but this method only reads it.
    ''' </summary>
    Public Function CreateRpopPdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        Try
            ' MyCInt turns the part number text into a number. The file name, subtitle and every
            ' part-specific field below are chosen only for the values 1 and 2.
            If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 Then
                pdfFileName = "Rpop1.pdf"
            ElseIf MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                pdfFileName = "Rpop2.pdf"
            End If

            ' File_Kill removes a previous copy of the output file first. If it reports failure,
            ' the method stops before a PdfDocument is opened on the same path, so an older PDF is
            ' never shown or printed in place of the new one.
            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreateRpopPdfFile")
                Return False
            End If

            ' Opens a portrait A4 document (the False argument means not landscape) in
            ' millimetres, writing to GCestaTemp plus the chosen name. From here on, x is measured
            ' from the left edge and y from the bottom edge, both in millimetres.
            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                ' Each CreatePdfFont call registers one family and style with this document. The
                ' final True asks the library to embed the font, so the output looks the same on
                ' machines where the font is not installed.
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                ' With Debug off, the library writes page contents in compressed form rather than
                ' as readable text, which keeps the file smaller.
                pdfDocument.Debug = False

                ' Default stroke width of 0.25 mm for all boxes. Emphasised date boxes switch to
                ' 0.4 mm, and each such switch is followed by SetLineWidth(pnWidth), because the
                ' width stays in effect for everything drawn later.
                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                ' PdfContents collects the drawing operators for the single page created just
                ' before. The saved state, black stroke colour and line width set here apply to
                ' every rectangle drawn afterwards.
                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                ' Baseline lift for values inside 5 mm boxes. A box drawn at ZhoraT1(41) with
                ' height 5 spans y 260 to 265, and a value drawn at ZhoraT1(41 - 1.2) = 261.2 sits
                ' 1.2 mm above the box bottom, which leaves room for the descenders of a 10 pt
                ' value.
                Dim appenPoloha As Double = 1.2

                ' x = 105 is half the 210 mm page width, so centre justification centres the
                ' title. At ZhoraT1(22) its baseline is 279 mm above the bottom edge.
                pdfContents.DrawText(fontTahomaB, 10, 105, ZhoraT1(22), TextJustify.Center, "Rozhodnutí o potřebě ošetřování/péče")
                '
                If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 Then
                    ' The subtitle is the only heading text that differs between the two parts.
                    ' Any other DilNp value leaves this line empty.
                    pdfContents.DrawText(fontTahomaB, 8, 105, ZhoraT1(26), TextJustify.Center, "Hlášení ošetřujícího lékaře o vzniku potřeby ošetřování/péče")
                ElseIf MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                    pdfContents.DrawText(fontTahomaB, 8, 105, ZhoraT1(26), TextJustify.Center, "Hlášení ošetřujícího lékaře o ukončení potřeby ošetřování/péče")
                End If

                '--- A. Identifikace osoby
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(35), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                ' DrawRectangle takes the lower-left corner, so this box spans x 13 to 83 and y
                ' 260 to 265. Its label at ZhoraT1(35) = 266 sits 1 mm above the box top, and the
                ' value starts 2 mm in from the left edge.
                pdfContents.DrawRectangle(13, ZhoraT1(41), 70, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(41 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)
                '
                pdfContents.DrawText(fontTahomaB, 7, 118, ZhoraT1(35), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(117, ZhoraT1(41), 80, 5, PaintOp.CloseStroke)
                ' The decision number is printed as stored. CreatePtNpPdfFile and
                ' CreateHolNpPdfFile later read its last character and length, but this form only
                ' shows it.
                pdfContents.DrawText(fontTahomaN, 10, 119, ZhoraT1(41 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)
                '
                pdfContents.DrawRectangle(117, ZhoraT1(47), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 126, ZhoraT1(45), TextJustify.Left, "Opravné podání")
                ' Only the text "1" ticks the correction box. The X is centre-justified at 119.5,
                ' the middle of the 5 mm box that starts at 117, so it lands in the box regardless
                ' of glyph width.
                If npPripravPodani.HlavickaNp.OprPod = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 119.5, ZhoraT1(47 - appenPoloha), TextJustify.Center, "X")
                End If

                ' Section A starts 19 mm below the header row. Its labels sit at 59 and its value
                ' boxes at 65, which is the same 6 mm label-to-box step used throughout.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(54), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(59), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(65), 48, 5, PaintOp.CloseStroke)
                ' Surname and first name share a row of two 48 mm boxes (13–61 and 64–112). The
                ' values are printed exactly as stored, without trimming or case changes.
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(65 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(59), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(65), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(65 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(59), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(65), 39, 5, PaintOp.CloseStroke)
                ' The birth date is printed only when Je_Text finds content and Platne_Datum
                ' accepts it. Convert.ToDateTime then parses it with the current culture, and it
                ' is rewritten as dd.MM.yyyy. An empty or invalid value leaves the box blank
                ' instead of aborting the whole form.
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(65 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(59), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(65), 38, 5, PaintOp.CloseStroke)
                ' The birth number is printed as stored, with no formatting or check.
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(65 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 5, 14, ZhoraT1(68), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                ' The contact row gives the e-mail a 99 mm box (13–112) and the telephone an 80 mm
                ' box (117–197). Both values are printed unchanged.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(75), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(80), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(86), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(86 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(80), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(86), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 119, ZhoraT1(86 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                ' Section C holds three tick boxes, one per kind of need, each followed by its
                ' wording at x 22.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(93), TextJustify.Left, "C. Údaj o potřebě ošetřování/péče")
                pdfContents.DrawText(fontTahomaN, 7, 22, ZhoraT1(99), TextJustify.Left, "Potřeba ošetřování výše uvedené osoby, protože tato osoba onemocněla, nebo utrpěla úraz, případně její stav bezprostředně po porodu vyžaduje")
                pdfContents.DrawText(fontTahomaN, 7, 22, ZhoraT1(102), TextJustify.Left, "ošetřování jinou osobou.")
                ' The first box sits at ZhoraT1(102), level with the second line of its two-line
                ' text, and its X at 15.5 is centred on the 13–18 mm box. TypRpop selects one box
                ' with the text "1", "2" or "3"; any other value leaves all three empty.
                pdfContents.DrawRectangle(13, ZhoraT1(102), 5, 5, PaintOp.CloseStroke)
                If npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(102 - appenPoloha), TextJustify.Center, "X")
                End If
                pdfContents.DrawText(fontTahomaN, 7, 22, ZhoraT1(108), TextJustify.Left, "Potřeba péče o dítě mladší 10 let s nařízenou karanténou.")
                pdfContents.DrawRectangle(13, ZhoraT1(110), 5, 5, PaintOp.CloseStroke)
                ' The second kind has a single text line at 108, and its box is placed 2 mm lower
                ' at 110 so the box straddles that line.
                If npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "2" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(110 - appenPoloha), TextJustify.Center, "X")
                End If
                pdfContents.DrawText(fontTahomaN, 7, 22, ZhoraT1(115), TextJustify.Left, "Potřeba péče o dítě mladší 10 let, protože uvedená osoba onemocněla, utrpěla úraz, porodila, byla jí nařízena karanténa, byla přijata k poskytnutí")
                pdfContents.DrawText(fontTahomaN, 7, 22, ZhoraT1(118), TextJustify.Left, "lůžkové péče, nebo byla přijata jako průvodce nezletilého dítěte přijatého do zdravotnického zařízení, anebo jí byla poskytnuta na základě veřejného")
                pdfContents.DrawText(fontTahomaN, 7, 22, ZhoraT1(121), TextJustify.Left, "zdravotního pojištění komplexní lázeňská léčebně rehabilitační péče, a proto nemůže pečovat o dítě, o které jinak pečuje.")
                ' The third box sits at ZhoraT1(118), beside the middle line of the three-line
                ' text at 115, 118 and 121.
                pdfContents.DrawRectangle(13, ZhoraT1(118), 5, 5, PaintOp.CloseStroke)
                If npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "3" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(118 - appenPoloha), TextJustify.Center, "X")
                End If
                '
                pdfContents.DrawText(fontTahomaB, 8, 14, ZhoraT1(128), TextJustify.Left, "Potřeba ošetřování/péče ode dne")
                ' The dates row has the start date on the left and the issue date at x 145. For
                ' part 2 only, an end-date column at x 80 is added between them.
                pdfContents.DrawText(fontTahomaB, 8, 145, ZhoraT1(128), TextJustify.Left, "Vystaveno dne")
                If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                    pdfContents.DrawText(fontTahomaB, 8, 80, ZhoraT1(128), TextJustify.Left, "Potřeba ošetřování/péče do dne")
                End If
                '
                pdfContents.SetLineWidth(0.4)
                ' This start-date box uses the 0.4 mm line set just before it. The thicker line
                ' stays in effect through the issue-date box and is reset to pnWidth after that.
                pdfContents.DrawRectangle(13, ZhoraT1(135), 52, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.Rpop.DatOd) Then
                    If Platne_Datum(npPripravPodani.Rpop.DatOd, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpop.DatOd)
                        pdfContents.DrawText(fontTahomaN, 10, 16, ZhoraT1(135 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                    ' 144 - 65 = 79 places the part-2 end-date box between the start box (13–65)
                    ' and the issue box (144–196). Its text at 144 - 62 = 82 keeps the same 3 mm
                    ' inset that the issue date has at 147.
                    pdfContents.DrawRectangle(144 - 65, ZhoraT1(135), 52, 5, PaintOp.CloseStroke)
                    If Je_Text(npPripravPodani.Rpop.DatDo) Then
                        If Platne_Datum(npPripravPodani.Rpop.DatDo, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpop.DatDo)
                            pdfContents.DrawText(fontTahomaN, 10, 144 - 62, ZhoraT1(135 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                End If
                pdfContents.DrawRectangle(144, ZhoraT1(135), 52, 5, PaintOp.CloseStroke)

                ' The source of the issue date depends on the part: HlavickaNp.DatVys for part 1
                ' and Rpop.DatVysUkonRpop for part 2. Both go through the same presence check,
                ' validation and dd.MM.yyyy reformatting, so a bad value only blanks this one box.
                If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 Then
                    If Je_Text(npPripravPodani.HlavickaNp.DatVys) Then
                        If Platne_Datum(npPripravPodani.HlavickaNp.DatVys, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.HlavickaNp.DatVys)
                            pdfContents.DrawText(fontTahomaN, 10, 147, ZhoraT1(135 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                ElseIf MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                    If Je_Text(npPripravPodani.Rpop.DatVysUkonRpop) Then
                        If Platne_Datum(npPripravPodani.Rpop.DatVysUkonRpop, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpop.DatVysUkonRpop)
                            pdfContents.DrawText(fontTahomaN, 10, 147, ZhoraT1(135 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                End If
                ' Restores the thin default stroke, so the section D boxes match the rest of the
                ' form.
                pdfContents.SetLineWidth(pnWidth)

                '--- D. Identifikace poskytovatele zdravotních služeb
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(142), TextJustify.Left, "D. Identifikace poskytovatele zdravotních služeb")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(148), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                ' This full-width box runs from 13 to 197 (184 mm). Below it, IČO, IČZ and IČPE
                ' split the same width into 59, 59 and 60 mm with 3 mm gaps: 13–72, 75–134 and
                ' 137–197.
                pdfContents.DrawRectangle(13, ZhoraT1(154), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(154 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(159), TextJustify.Left, "IČO")
                pdfContents.DrawRectangle(13, ZhoraT1(165), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(165 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                '
                pdfContents.DrawText(fontTahomaN, 7, 76, ZhoraT1(159), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(75, ZhoraT1(165), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 77, ZhoraT1(165 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                '
                pdfContents.DrawText(fontTahomaN, 7, 138, ZhoraT1(159), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(137, ZhoraT1(165), 60, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 139, ZhoraT1(165 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(170), TextJustify.Left, "Jméno ošetřujícího lékaře")
                ' The doctor's name box is 121 mm wide (13–134), which leaves the right part of
                ' the row for the signature line and caption.
                pdfContents.DrawRectangle(13, ZhoraT1(176), 121, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(176 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)

                ' The 5 pt dotted text starting at x 137 serves as the signature line next to the
                ' doctor's box. The stamp-and-signature caption is placed 3 mm below it at x 158.
                pdfContents.DrawText(fontTahomaN, 5, 137, ZhoraT1(176), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(179), TextJustify.Left, "Razítko a podpis")

                '--- E. Záznamy ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní péče nebo lékaře orgánu
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(185), TextJustify.Left, "E. Záznamy ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní péče nebo lékaře orgánu")
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(189), TextJustify.Left, "nemocenského pojištění")
                ' Section E differs by part. Part 1 has a 40 mm check-up date box plus a 141 mm
                ' notes box beside it, while part 2 has a single notes box across the full 184 mm.
                ' Both print npPripravPodani.Pozn unformatted.
                If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 Then
                    pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(195), TextJustify.Left, "Datum kontroly")
                    pdfContents.DrawRectangle(13, ZhoraT1(201), 40, 5, PaintOp.CloseStroke)
                    ' The check-up date goes through the same presence and validity checks as the
                    ' other dates. A value that fails them leaves the box empty, and the notes are
                    ' still printed.
                    If Je_Text(npPripravPodani.Rpop.DatKontroly) Then
                        If Platne_Datum(npPripravPodani.Rpop.DatKontroly, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpop.DatKontroly)
                            pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(201 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If

                    pdfContents.DrawText(fontTahomaN, 7, 57, ZhoraT1(195), TextJustify.Left, "Poznámky")
                    pdfContents.DrawRectangle(56, ZhoraT1(201), 141, 5, PaintOp.CloseStroke)
                    pdfContents.DrawText(fontTahomaN, 10, 58, ZhoraT1(201 - appenPoloha), TextJustify.Left, npPripravPodani.Pozn)
                ElseIf MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                    pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(195), TextJustify.Left, "Poznámky")
                    pdfContents.DrawRectangle(13, ZhoraT1(201), 184, 5, PaintOp.CloseStroke)
                    pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(201 - appenPoloha), TextJustify.Left, npPripravPodani.Pozn)
                End If

                ' adpsl is a vertical offset added to every line of section F. Both parts set it
                ' to 0, so the heading sits at ZhoraT1(209) and the instruction lines at 215 and
                ' below.
                Dim adpsl As Double
                If MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 Then
                    adpsl = 0
                ElseIf MyCInt(npPripravPodani.HlavickaNp.DilNp) = 2 Then
                    adpsl = 0
                End If
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(adpsl + 209), TextJustify.Left, "F. Poučení")
                ' Each instruction line is a separate 7.3 pt DrawText call, stepping down 3.5 mm
                ' each time. DrawText does not wrap, so the line breaks fall where the strings are
                ' cut, and the eighth line ends at ZhoraT1(243) = 58 mm above the bottom.
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215), TextJustify.Left,
                                     "Nesouhlasí-li pojištěnec s rozhodnutím ošetřujícího lékaře (poskytovatele zdravotních služeb) o vzniku potřeby ošetřování (péče) nebo s rozhodnutím o jejím")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 3.5), TextJustify.Left,
                                     "ukončení, může podat do tří pracovních dnů ode dne doručení rozhodnutí návrh na jeho přezkoumání ošetřujícímu lékaři (poskytovateli zdravotních služeb)")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 7), TextJustify.Left,
                                     "který rozhodnutí vydal. Pokud ošetřující lékař (poskytovatel zdravotních služeb) návrhu na přezkoumání rozhodnutí nevyhoví v plném rozsahu, postoupí do")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 10.5), TextJustify.Left,
                                     "pěti pracovních dnů spis s návrhem na přezkoumání příslušnému krajskému úřadu, který udělil oprávnění k poskytování zdravotních služeb (ust. § 49 zákona")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 14), TextJustify.Left,
                                     "č. 373/2011 Sb., ve znění pozdějších předpisů).")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 17.5), TextJustify.Left,
                                     "Návrh na přezkoumání nemá odkladný účinek.")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 21), TextJustify.Left,
                                     "Byla-li potřeba ošetřování ukončena rozhodnutím Institutu posuzování zdravotního stavu (služebním orgánem) a pojištěnec s ukončením nesouhlasí, může")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 24.5), TextJustify.Left,
                                     "podat do tří dnů ode dne doručení rozhodnutí odvolání k orgánu nemocenského pojištění, který rozhodnutí vydal (ust. § 154 odst. 1 zákona č. 187/2006 Sb.,")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(adpsl + 215 + 28), TextJustify.Left,
                                     "ve znění pozdějších předpisů). Podané odvolání nemá odkladný účinek dle ust. § 152 písm. a) zákona č. 187/2006 Sb., ve znění pozdějších předpisů.")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            ' Output starts only after the Using block has written and closed the file. The nested
            ' Try logs display or printing errors under the same method name and returns False,
            ' while the generated PDF stays on disk.
            Try

                ' Param.TiskS selects the output: "2" opens the file in a separate process, "1"
                ' shows the built-in viewer, and any other value prints directly to
                ' Param.PrintName.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    ' The process is started on the document path itself, so the file association
                    ' decides which program opens it. The method returns without waiting for that
                    ' program.
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    ' FormPdfView receives the folder and file name separately, plus the viewer
                    ' type taken from Param.TypViewer. ShowDialog blocks until the user closes the
                    ' viewer, and the form is disposed afterwards.
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        ' The system default printer is changed only when it differs from the
                        ' requested name, compared without regard to case. PrintFile passes the
                        ' printer name only as a process argument, so the default is switched as
                        ' well for the print job.
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        ' The same case-insensitive comparison decides whether to put the saved
                        ' default back. The restore runs on success and on failure, so a failed
                        ' print does not leave the workstation's default printer changed.
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                ' This handler catches errors from starting the external process, from the viewer,
                ' or from switching printers. The PDF already exists at this point, but the method
                ' still reports False.
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRpopPdfFile")
                Return False
            End Try
            ' The two viewing branches end here, since they have no result of their own to check.
            ' The printing branch always returns earlier.
            Return True
        Catch ex As Exception
            ' The outer handler covers any exception thrown while deleting the old file or
            ' building the PDF. Such an exception is logged under this method's name and ends with
            ' False, and no display or printing is attempted.
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRpopPdfFile")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds PtNp.pdf, which confirms that a care need or a long-term care need still lasts on a
    ''' given day, and adds the next check-up date and the issue date from npPripravPodani.PtNp.
    ''' Which of the two headline boxes is ticked depends only on the last character of
    ''' HlavickaNp.CisloRozh. Setup, deletion and output follow the same steps as CreateRpopPdfFile.
    ''' </summary>
    Public Function CreatePtNpPdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        Try
            ' The file name is fixed, so each call writes over the previous confirmation in
            ' GCestaTemp once File_Kill has removed it.
            pdfFileName = "PtNp.pdf"

            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreatePtNpPdfFile")
                Return False
            End If

            ' The setup from here to appenPoloha is identical in every Create method. A change to
            ' fonts, the default line width or the text lift has to be made in each of them.
            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                pdfDocument.Debug = False

                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                Dim appenPoloha As Double = 1.2

                ' The title uses 12 pt, larger than the 10 pt titles of the decision forms, and is
                ' centred at x 105.
                pdfContents.DrawText(fontTahomaB, 12, 105, ZhoraT1(25), TextJustify.Center, "Potvrzení o trvání potřeby")
                '
                pdfContents.DrawRectangle(13, ZhoraT1(45), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 23, ZhoraT1(43.5), TextJustify.Left, "Ošetřování/péče")
                ' The last character of the decision number picks the tick: "N" marks the care box
                ' at x 13 and "L" the long-term-care box at x 117. ToUpperInvariant makes
                ' lower-case endings count as well, and any other ending ticks neither box.
                If Right(npPripravPodani.HlavickaNp.CisloRozh, 1).ToUpperInvariant = "N" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(45 - appenPoloha), TextJustify.Center, "X")
                End If
                '
                pdfContents.DrawRectangle(117, ZhoraT1(45), 5, 5, PaintOp.CloseStroke)
                ' Frm1Height supplies x = 127 for this label, which places it 5 mm to the right of
                ' the box that ends at 122.
                pdfContents.DrawText(fontTahomaB, 7, Frm1Height, ZhoraT1(43.5), TextJustify.Left, "Dlouhodobé péče")
                If Right(npPripravPodani.HlavickaNp.CisloRozh, 1).ToUpperInvariant = "L" Then
                    pdfContents.DrawText(fontTahomaN, 10, 119.5, ZhoraT1(45 - appenPoloha), TextJustify.Center, "X")
                End If

                '--- A. Identifikace osoby
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(52), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                pdfContents.DrawRectangle(13, ZhoraT1(58), 70, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(58 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)
                '
                pdfContents.DrawText(fontTahomaB, 7, 118, ZhoraT1(52), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(117, ZhoraT1(58), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 119, ZhoraT1(58 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)
                '
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(66), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(71), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(77), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(77 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(71), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(77), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(77 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(71), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(77), 39, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(77 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(71), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(77), 38, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(77 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 6, 14, ZhoraT1(80), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(87), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(92), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(98), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(98 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(92), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(98), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(98 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(105), TextJustify.Left, "C. Potvrzení o trvání potřeby ošetřování/péče nebo dlouhodobé péče")
                ' The heavier 0.4 mm line covers the three date boxes of section C and is reset to
                ' pnWidth before section D.
                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(112), TextJustify.Left, "Potřeba ošetřování/péče nebo dlouhodobé péče ke dni")
                ' This box sits inside the sentence: the label runs from x 14, the box spans
                ' 85–125, and the closing words start at 128. With the box bottom at 113.7, the
                ' value baseline lands at 112.5, almost level with the label at 112, so the row
                ' reads as one line.
                pdfContents.DrawRectangle(85, ZhoraT1(113.7), 40, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.PtNp.DatumKeDni) Then
                    If Platne_Datum(npPripravPodani.PtNp.DatumKeDni, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.PtNp.DatumKeDni)
                        pdfContents.DrawText(fontTahomaN, 10, 87, ZhoraT1(113.7 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                pdfContents.DrawText(fontTahomaB, 7, 128, ZhoraT1(112), TextJustify.Left, "nadále trvá.")
                '
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(120), TextJustify.Left, "Datum příští lékařské kontroly:")
                pdfContents.DrawRectangle(13, ZhoraT1(126), 60, 5, PaintOp.CloseStroke)
                ' The next check-up date is validated and reformatted like the other dates. It is
                ' printed whenever it is valid, whatever the case type, and the italic note beside
                ' it at x 78 is plain text.
                If Je_Text(npPripravPodani.PtNp.KontrolaDatum) Then
                    If Platne_Datum(npPripravPodani.PtNp.KontrolaDatum, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.PtNp.KontrolaDatum)
                        pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(126 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                pdfContents.DrawText(fontArialNI, 8, 78, ZhoraT1(124), TextJustify.Left, "Vyplňuje se pouze pokud jde o případ dlouhodobé péče")
                '
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(130), TextJustify.Left, "Vystaveno dne:")
                pdfContents.DrawRectangle(13, ZhoraT1(136), 60, 5, PaintOp.CloseStroke)
                ' The issue date comes from PtNp.DatVysPtNp, not from HlavickaNp.DatVys, so the
                ' two confirmations and decisions can carry different issue dates for the same
                ' header.
                If Je_Text(npPripravPodani.PtNp.DatVysPtNp) Then
                    If Platne_Datum(npPripravPodani.PtNp.DatVysPtNp, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.PtNp.DatVysPtNp)
                        pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(136 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If

                pdfContents.SetLineWidth(pnWidth)


                '--- D. Identifikace poskytovatele zdravotních služeb
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(142), TextJustify.Left, "D. Identifikace poskytovatele zdravotních služeb")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(148), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(154), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(154 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(159), TextJustify.Left, "IČO")
                pdfContents.DrawRectangle(13, ZhoraT1(165), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(165 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                '
                pdfContents.DrawText(fontTahomaN, 7, 76, ZhoraT1(159), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(75, ZhoraT1(165), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 77, ZhoraT1(165 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                '
                pdfContents.DrawText(fontTahomaN, 7, 138, ZhoraT1(159), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(137, ZhoraT1(165), 60, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 139, ZhoraT1(165 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)
                '
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(170), TextJustify.Left, "Jméno ošetřujícího lékaře")
                pdfContents.DrawRectangle(13, ZhoraT1(176), 121, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(176 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)

                ' The dotted signature line and its caption sit at 176 and 179, the same positions
                ' as on the decision form, which keeps a stamp at the same place on both
                ' printouts.
                pdfContents.DrawText(fontTahomaN, 5, 137, ZhoraT1(176), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(179), TextJustify.Left, "Razítko a podpis")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            Try

                ' The same three-way output choice as in the other Create methods, applied to
                ' PtNp.pdf. Only the "print" branch can make the method return False without an
                ' exception.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePtNpPdfFile")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePtNpPdfFile")
            Return False
        End Try
    End Function

    Public Function CreateHolNpPdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        ' pozice shifts a block vertically, sirka holds the current box width, and pozOdsaz is
        ' either a column gap or a second vertical offset, depending on the block. Each is
        ' reassigned before it is reused.
        Dim pozice, sirka, pozOdsaz As Double
        ' Set only when a hospitalisation start or end date passes validation in section I. It
        ' decides whether that section's tick box gets an X.
        Dim nastPozice As Boolean = False
        ' Set only when the diagnosis change date in section E passes validation, and it decides
        ' that section's tick.
        Dim nastUdaj As Boolean = False
        ' One date variable serves every block. Each block parses into it just before drawing, so
        ' no value carries over between blocks.
        Dim datTmp As Date

        Try
            pdfFileName = "HolNp.pdf"

            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreateHolNpPdfFile")
                Return False
            End If

            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                pdfDocument.Debug = False

                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                Dim appenPoloha As Double = 1.2

                pdfContents.DrawText(fontTahomaB, 12, 105, ZhoraT1(22), TextJustify.Center, "Hlášení ošetřujícího lékaře")
                '
                pozice = 13
                ' With pozice 13, the three tick boxes sit at ZhoraT1(33) = 268, at x 13, 95 and
                ' 170. Each label starts 2 mm after its box and 1.5 mm above the box bottom.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 20), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 8, 20, ZhoraT1(pozice + 18.5), TextJustify.Left, "Nemocenské")
                pdfContents.DrawRectangle(95, ZhoraT1(pozice + 20), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 8, 102, ZhoraT1(pozice + 18.5), TextJustify.Left, "Dlouhodobé ošetřovné")
                pdfContents.DrawRectangle(170, ZhoraT1(pozice + 20), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 8, 177, ZhoraT1(pozice + 18.5), TextJustify.Left, "Ošetřovné")
                ' A tick is drawn only for a decision number of exactly 18 characters. The last
                ' character "L" ticks the box at 95 and "N" the box at 170, each X centred 2.5 mm
                ' into its box. Shorter or longer numbers leave all three boxes empty.
                If Len(npPripravPodani.HlavickaNp.CisloRozh) = 18 Then
                    If Right(npPripravPodani.HlavickaNp.CisloRozh, 1).ToUpperInvariant = "L" Then
                        pdfContents.DrawText(fontTahomaN, 10, 97.5, ZhoraT1(pozice + 20 - appenPoloha), TextJustify.Center, "X")
                    ElseIf Right(npPripravPodani.HlavickaNp.CisloRozh, 1).ToUpperInvariant = "N" Then
                        pdfContents.DrawText(fontTahomaN, 10, 172.5, ZhoraT1(pozice + 20 - appenPoloha), TextJustify.Center, "X")
                    End If
                End If

                '--- A. Identifikace osoby
                sirka = 55
                ' Three 55 mm boxes at x 13, 78 and PageWidth - 55 - 13 = 142 fill the row up to
                ' 197, with labels at 38 and boxes at 44. Values are drawn into the second and
                ' third boxes.
                pozice = 11
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 27), TextJustify.Left, "Orgán nemocenského pojištění")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaB, 7, 79, ZhoraT1(pozice + 27), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                pdfContents.DrawRectangle(78, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 80, ZhoraT1(pozice + 33 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)
                '
                pdfContents.DrawText(fontTahomaB, 7, PageWidth - sirka - 12, ZhoraT1(pozice + 27), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                ' The value starts at 210 - 55 - 11 = 144, 2 mm inside the right-aligned box, just
                ' as the left boxes place their values 2 mm in from 13 and 78.
                pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 11, ZhoraT1(pozice + 33 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)

                ' Section A uses pozice 8, so its heading lands at 49, its labels at 53 and its
                ' boxes at 59, which tightens the gap after the header row.
                pozice = 8
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 41), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 45), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 51), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(pozice + 45), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(pozice + 51), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 45), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 51), 39, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        ' The birth date follows the usual path: presence check, Platne_Datum,
                        ' parse with the current culture, then dd.MM.yyyy. Anything that fails
                        ' leaves the box blank.
                        datTmp = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(pozice + 45), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(pozice + 51), 38, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 6, 14, ZhoraT1(pozice + 54), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                ' Section B with pozice 5 places its heading at 67, its labels at 71 and its boxes
                ' at 77.
                pozice = 5
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 62), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 66), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 72), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 72 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 66), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 72), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 72 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                ' Section C with pozice 3 places its heading at 82 and its two option rows at 89
                ' and 95. The option texts are lifted 1.2 mm, like values, so they read level with
                ' their boxes.
                pozice = 3
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 79), TextJustify.Left, "C. Změna vycházek")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 86), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + 86 - appenPoloha), TextJustify.Left, "Povolení nebo změna vycházek v době dočasné pracovní neschopnosti")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 92), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + 92 - appenPoloha), TextJustify.Left, "Pojištěnec/pojištěnka volí vycházky podle aktuálního zdravotního stavu")
                '
                sirka = 30
                ' Two 30 mm boxes at x 167 (210 - 30 - 13) carry only the Od: and Do: prefixes.
                ' Their caption at x 138 sits on the first of the two rows.
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 86), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 92), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 7, 138, ZhoraT1(pozice + 86 - appenPoloha), TextJustify.Left, "Vycházky jsou povolené")
                pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 12, ZhoraT1(pozice + 86 - appenPoloha), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 12, ZhoraT1(pozice + 92 - appenPoloha), TextJustify.Left, "Do:")
                '
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 96), TextJustify.Left, "Povolený čas vycházek")
                ' Here pozOdsaz is the 2 mm gap between six 29 mm boxes per row: x = 13 + n·31
                ' gives 13, 44, 75, 106, 137 and 168, and the last box ends at 197. Labels use 14
                ' + the same step, so each label sits 1 mm inside its box.
                pozOdsaz = 2
                sirka = 29
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 100), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + pozOdsaz, ZhoraT1(pozice + 100), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + (pozOdsaz * 2), ZhoraT1(pozice + 100), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 3) + (pozOdsaz * 3), ZhoraT1(pozice + 100), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 4) + (pozOdsaz * 4), ZhoraT1(pozice + 100), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 5) + (pozOdsaz * 5), ZhoraT1(pozice + 100), TextJustify.Left, "Do:")

                ' The second label row is 9 mm below the first (112 against 103), matching the 9
                ' mm step between the two box rows.
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 109), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + pozOdsaz, ZhoraT1(pozice + 109), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + (pozOdsaz * 2), ZhoraT1(pozice + 109), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 3) + (pozOdsaz * 3), ZhoraT1(pozice + 109), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 4) + (pozOdsaz * 4), ZhoraT1(pozice + 109), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 5) + (pozOdsaz * 5), ZhoraT1(pozice + 109), TextJustify.Left, "Do:")
                '
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 106), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + sirka + pozOdsaz, ZhoraT1(pozice + 106), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 2) + (pozOdsaz * 2), ZhoraT1(pozice + 106), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 3) + (pozOdsaz * 3), ZhoraT1(pozice + 106), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 4) + (pozOdsaz * 4), ZhoraT1(pozice + 106), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 5) + (pozOdsaz * 5), ZhoraT1(pozice + 106), sirka, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 115), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + sirka + pozOdsaz, ZhoraT1(pozice + 115), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 2) + (pozOdsaz * 2), ZhoraT1(pozice + 115), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 3) + (pozOdsaz * 3), ZhoraT1(pozice + 115), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 4) + (pozOdsaz * 4), ZhoraT1(pozice + 115), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 5) + (pozOdsaz * 5), ZhoraT1(pozice + 115), sirka, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 123), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + 123 - appenPoloha), TextJustify.Left, "Zrušení vycházek v době dočasné pracovní neschopnosti")
                ' sirka is set to 29 again here, which gives the cancellation date box x = 210 -
                ' 29 - 13 = 168, ending at 197. Its caption starts at 133 on the same row.
                sirka = 29
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 123), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 133, ZhoraT1(pozice + 123 - appenPoloha), TextJustify.Left, "Zrušení vycházek ode dne:")

                ' From section D onward pozice stays 14, and each row's own distance goes into
                ' pozOdsaz or the added literal instead.
                pozice = 14
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 117), TextJustify.Left, "D. Změna místa pobytu")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 124), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + 124 - appenPoloha), TextJustify.Left, "Povolení změny místa pobytu v době pracovní neschopnosti")
                '
                pozOdsaz = Frm1Height
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Ulice")
                ' The address row is split into street 13–68, house number 70–85, orientation
                ' number 87–102, town 104–162, postcode 164–179 and state 181–196. The same split
                ' is used by CreateRpdp1PdfFile.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 6), 55, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaN, 7, 71, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Č. p.")
                pdfContents.DrawRectangle(70, ZhoraT1(pozice + pozOdsaz + 6), 15, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 7, 88, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Č. o.")
                pdfContents.DrawRectangle(87, ZhoraT1(pozice + pozOdsaz + 6), 15, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaN, 7, 105, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Obec")
                pdfContents.DrawRectangle(104, ZhoraT1(pozice + pozOdsaz + 6), 58, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaN, 7, 165, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "PSČ")
                pdfContents.DrawRectangle(164, ZhoraT1(pozice + pozOdsaz + 6), 15, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaN, 7, 182, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Stát")
                pdfContents.DrawRectangle(181, ZhoraT1(pozice + pozOdsaz + 6), 15, 5, PaintOp.CloseStroke)

                ' The second address row starts at 150, and its box bottoms at 156. The supplement
                ' box is 119 mm wide (13–132), and the validity boxes are 30 mm each at 134 and
                ' 166.
                pozOdsaz = 136
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Dodatek adresy")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 6), 119, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 7, 135, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Začátek platnosti")
                pdfContents.DrawRectangle(134, ZhoraT1(pozice + pozOdsaz + 6), 30, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 7, 167, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Konec platnosti")
                pdfContents.DrawRectangle(166, ZhoraT1(pozice + pozOdsaz + 6), 30, 5, PaintOp.CloseStroke)

                pozice = 14
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 148), TextJustify.Left, "E. Změna diagnózy")
                ' pozOdsaz 155 plus pozice 14 puts the section E boxes' bottoms at 169. The labels
                ' above the date and code boxes are 6 mm higher at 163, 1 mm over the box tops.
                pozOdsaz = 155
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + pozOdsaz - 1.5), TextJustify.Left, "Změna diagnózy nemoci, která odůvodňuje dočasnou pracovní neschopnost")
                pdfContents.DrawText(fontTahomaN, 7, 168, ZhoraT1(pozice + pozOdsaz - 6), TextJustify.Left, "Kód diagnózy")
                pdfContents.DrawRectangle(167, ZhoraT1(pozice + pozOdsaz), 30, 5, PaintOp.CloseStroke)
                ' The diagnosis code is printed exactly as stored and has no effect on the tick
                ' box.
                pdfContents.DrawText(fontTahomaN, 10, 169, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Left, npPripravPodani.HolNp.KodDiagnozy)

                pdfContents.DrawText(fontTahomaN, 7, 136, ZhoraT1(pozice + pozOdsaz - 6), TextJustify.Left, "Datum změny")
                pdfContents.DrawRectangle(135, ZhoraT1(pozice + pozOdsaz), 30, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.HolNp.DatumZmenyDg) Then
                    If Platne_Datum(npPripravPodani.HolNp.DatumZmenyDg, False, "") Then
                        datTmp = Convert.ToDateTime(npPripravPodani.HolNp.DatumZmenyDg)
                        pdfContents.DrawText(fontTahomaN, 10, 137, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        nastUdaj = True
                    End If
                End If

                ' The E tick depends only on the date. A diagnosis code without a valid change
                ' date leaves the box unticked.
                If nastUdaj Then
                    pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Center, "X")
                End If

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 160), TextJustify.Left, "F. Léčebný režim")
                ' Section F with pozOdsaz 167 places its tick at 181 and the note label and box at
                ' 184 and 190. Both are drawn without values.
                pozOdsaz = 167
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + pozOdsaz - 1.5), TextJustify.Left, "Porušení režimu dočasně práce neschopného pojištěnce")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz + 3), TextJustify.Left, "Poznámka")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 9), 184, 5, PaintOp.CloseStroke)

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 181), TextJustify.Left, "G. Propuštění z péče")
                ' Section G with pozOdsaz 188 puts the release box and its date box at 202, with
                ' the date label 6 mm higher at 196.
                pozOdsaz = 188
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + pozOdsaz - 1.5), TextJustify.Left, "Propuštění dočasně práce neschopného pojištěnce/ošetřované osoby ze své péče")
                ' PrevzetiPredani "2" selects release (G) and "1" selects takeover (H). The X
                ' needs only a non-empty DatumZmeny, while the date itself must also pass
                ' Platne_Datum, so an unparseable date gives a tick next to an empty date box.
                If npPripravPodani.HolNp.PrevzetiPredani = "2" Then
                    If Je_Text(npPripravPodani.HolNp.DatumZmeny) Then
                        pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Center, "X")
                    End If
                End If
                pdfContents.DrawText(fontTahomaN, 7, 168, ZhoraT1(pozice + pozOdsaz - 6), TextJustify.Left, "Datum změny")
                pdfContents.DrawRectangle(167, ZhoraT1(pozice + pozOdsaz), 30, 5, PaintOp.CloseStroke)
                If npPripravPodani.HolNp.PrevzetiPredani = "2" Then
                    If Je_Text(npPripravPodani.HolNp.DatumZmeny) Then
                        If Platne_Datum(npPripravPodani.HolNp.DatumZmeny, False, "") Then
                            datTmp = Convert.ToDateTime(npPripravPodani.HolNp.DatumZmeny)
                            pdfContents.DrawText(fontTahomaN, 10, 169, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                End If

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 193), TextJustify.Left, "H. Převzetí do své péče")
                ' Section H with pozOdsaz 200 places the takeover box at 214, and the details row
                ' labels at 217 with boxes at 223.
                pozOdsaz = 200
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + pozOdsaz - 1.5), TextJustify.Left, "Převzetí dočasně práce neschopného pojištěnce/ošetřované osoby z péče jiného ošetřujícího lékaře do své péče")
                If npPripravPodani.HolNp.PrevzetiPredani = "1" Then
                    If Je_Text(npPripravPodani.HolNp.DatumZmeny) Then
                        pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Center, "X")
                    End If
                End If

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz + 3), TextJustify.Left, "Datum změny")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 9), 30, 5, PaintOp.CloseStroke)
                ' Takeover uses the same DatumZmeny field as release. The value of PrevzetiPredani
                ' alone decides whether the date appears in G or in H, and it never appears in
                ' both.
                If npPripravPodani.HolNp.PrevzetiPredani = "1" Then
                    If Je_Text(npPripravPodani.HolNp.DatumZmeny) Then
                        If Platne_Datum(npPripravPodani.HolNp.DatumZmeny, False, "") Then
                            datTmp = Convert.ToDateTime(npPripravPodani.HolNp.DatumZmeny)
                            pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + pozOdsaz + 9 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                End If

                pdfContents.DrawText(fontTahomaN, 7, 46, ZhoraT1(pozice + pozOdsaz + 3), TextJustify.Left, "Jméno a příjmení lékaře")
                pdfContents.DrawRectangle(45, ZhoraT1(pozice + pozOdsaz + 9), 78, 5, PaintOp.CloseStroke)
                ' The doctor's name and the handing doctor's IČ, IČZ and IČPE appear only for
                ' takeover. For release their boxes stay empty even if the fields hold values.
                If npPripravPodani.HolNp.PrevzetiPredani = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 47, ZhoraT1(pozice + pozOdsaz + 9 - appenPoloha), TextJustify.Left, npPripravPodani.HolNp.JmenoLekare)
                End If

                pdfContents.DrawText(fontTahomaN, 7, 126, ZhoraT1(pozice + pozOdsaz + 3), TextJustify.Left, "IČ předávajícího lékaře")
                pdfContents.DrawRectangle(125, ZhoraT1(pozice + pozOdsaz + 9), 35, 5, PaintOp.CloseStroke)
                If npPripravPodani.HolNp.PrevzetiPredani = "1" Then
                    ' Frm1Height supplies x = 127 here, 2 mm inside the box spanning 125–160.
                    pdfContents.DrawText(fontTahomaN, 10, Frm1Height, ZhoraT1(pozice + pozOdsaz + 9 - appenPoloha), TextJustify.Left, npPripravPodani.HolNp.IcoPzs)
                End If

                pdfContents.DrawText(fontTahomaN, 7, 163, ZhoraT1(pozice + pozOdsaz + 3), TextJustify.Left, "IČZ předávajícího lékaře")
                pdfContents.DrawRectangle(162, ZhoraT1(pozice + pozOdsaz + 9), 35, 5, PaintOp.CloseStroke)
                If npPripravPodani.HolNp.PrevzetiPredani = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 164, ZhoraT1(pozice + pozOdsaz + 9 - appenPoloha), TextJustify.Left, npPripravPodani.HolNp.IczPzs)
                End If

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz + 3 + 9), TextJustify.Left, "IČPE předávajícího lékaře")
                ' The IČPE row sits 9 mm below the other takeover details, with its label at 226
                ' and its box at 232.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 9 + 9), 60, 5, PaintOp.CloseStroke)
                If npPripravPodani.HolNp.PrevzetiPredani = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + pozOdsaz + 9 + 9 - appenPoloha), TextJustify.Left, npPripravPodani.HolNp.IcpE)
                End If

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 223), TextJustify.Left, "I. Změna hospitalizace")
                pozOdsaz = 230
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 20, ZhoraT1(pozice + pozOdsaz - 1.5), TextJustify.Left, "Změna hospitalizace")
                pdfContents.DrawText(fontTahomaN, 7, 168, ZhoraT1(pozice + pozOdsaz - 6), TextJustify.Left, "Konec")
                pdfContents.DrawRectangle(167, ZhoraT1(pozice + pozOdsaz), 30, 5, PaintOp.CloseStroke)
                ' Either hospitalisation date being valid sets nastPozice, so the tick appears
                ' when at least a start or an end date is present. The end box at x 167 is drawn
                ' before the start box at x 135, but both use the row at 244.
                If Je_Text(npPripravPodani.HolNp.HospitalizaceDo) Then
                    If Platne_Datum(npPripravPodani.HolNp.HospitalizaceDo, False, "") Then
                        datTmp = Convert.ToDateTime(npPripravPodani.HolNp.HospitalizaceDo)
                        pdfContents.DrawText(fontTahomaN, 10, 169, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        nastPozice = True
                    End If
                End If
                pdfContents.DrawText(fontTahomaN, 7, 136, ZhoraT1(pozice + pozOdsaz - 6), TextJustify.Left, "Začátek")
                pdfContents.DrawRectangle(135, ZhoraT1(pozice + pozOdsaz), 30, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.HolNp.HospitalizaceOd) Then
                    If Platne_Datum(npPripravPodani.HolNp.HospitalizaceOd, False, "") Then
                        datTmp = Convert.ToDateTime(npPripravPodani.HolNp.HospitalizaceOd)
                        pdfContents.DrawText(fontTahomaN, 10, 137, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        nastPozice = True
                    End If
                End If
                If nastPozice Then
                    pdfContents.DrawText(fontTahomaN, 10, 15.5, ZhoraT1(pozice + pozOdsaz - appenPoloha), TextJustify.Center, "X")
                End If

                pozice = 14
                ' Section J starts at 249. With pozOdsaz 239, its rows fall at 253/259, 262/268
                ' and 271/277, and the signature caption at 281 is the lowest text on this form.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 235), TextJustify.Left, "J. Identifikace poskytovatele zdravotních služeb")
                pozOdsaz = 239
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 6), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + pozOdsaz + 6 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)
                '
                sirka = 60
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz + 9), TextJustify.Left, "IČ")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + pozOdsaz + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + 2, ZhoraT1(pozice + pozOdsaz + 9), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(13 + sirka + 2, ZhoraT1(pozice + pozOdsaz + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15 + sirka + 2, ZhoraT1(pozice + pozOdsaz + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + 4, ZhoraT1(pozice + pozOdsaz + 9), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(13 + (sirka * 2) + 4, ZhoraT1(pozice + pozOdsaz + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 2) + 4, ZhoraT1(pozice + pozOdsaz + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)
                '
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + pozOdsaz + 18), TextJustify.Left, "Jméno ošetřujícího lékaře")
                ' The doctor's name box reuses sirka, so it is 60 mm wide here, which frees the
                ' middle column for the issue-date box.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + pozOdsaz + 24), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + pozOdsaz + 24 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)

                ' The issue-date box and its bold value use the 0.4 mm line, which is reset to
                ' pnWidth before the signature area.
                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawText(fontTahomaB, 7, 14 + sirka + 2, ZhoraT1(pozice + pozOdsaz + 18), TextJustify.Left, "Vystaveno dne:")
                pdfContents.DrawRectangle(13 + sirka + 2, ZhoraT1(pozice + pozOdsaz + 24), sirka, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.HolNp.DatVysHolNp) Then
                    If Platne_Datum(npPripravPodani.HolNp.DatVysHolNp, False, "") Then
                        datTmp = Convert.ToDateTime(npPripravPodani.HolNp.DatVysHolNp)
                        pdfContents.DrawText(fontTahomaB, 10, 15 + sirka + 2, ZhoraT1(pozice + pozOdsaz + 24 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If

                pdfContents.SetLineWidth(pnWidth)

                ' The dotted line starts at x 14 + 120 + 4 = 138, above the IČPE column. The
                ' caption below it at 158 matches the position used on the other forms.
                pdfContents.DrawText(fontTahomaN, 5, 14 + (sirka * 2) + 4, ZhoraT1(pozice + pozOdsaz + 24), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(pozice + pozOdsaz + 28), TextJustify.Left, "Razítko a podpis")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            Try

                ' Output for HolNp.pdf uses the same three-way choice. The viewer branches fall
                ' through to the final Return True, while the print branch returns the print
                ' result itself.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateHolNpPdfFile")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateHolNpPdfFile")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds Rpdp1.pdf, the decision on the start of a long-term care need. Rpdp1.DruhRdpd1 picks
    ''' one of three grounds: "1" hospitalisation, "2" incurable state, "3" continuation of an
    ''' earlier decision. Each ground fills its own tick, dates, diagnosis code and check-up date
    ''' from UkonceniHospitalizace, InkurabilniStav or PredchoziRozhodnuti. Several dates here are
    ''' printed as stored text, while the check-up and birth dates are validated and reformatted.
    ''' </summary>
    Public Function CreateRpdp1PdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        Try
            pdfFileName = "Rpdp1.pdf"

            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreateRpdp1PdfFile")
                Return False
            End If

            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                pdfDocument.Debug = False

                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                Dim appenPoloha As Double = 1.2

                ' pozice 10 plus 12 puts the title at ZhoraT1(22), the same height as on the other
                ' decision forms, with the subtitle 4 mm below.
                Dim pozice As Double = 10
                pdfContents.DrawText(fontTahomaB, 10, 105, ZhoraT1(pozice + 12), TextJustify.Center, "Rozhodnutí o potřebě dlouhodobé péče")
                pdfContents.DrawText(fontTahomaB, 8, 105, ZhoraT1(pozice + 16), TextJustify.Center, "Hlášení ošetřujícího lékaře o vzniku potřeby dlouhodobé péče")
                '--- A. Identifikace osoby
                pozice = 23
                ' With pozice 23 the header labels sit at 38 and the boxes at 44. The correction
                ' box follows at 50, right-aligned under the decision-number box.
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 15), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 21), 70, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 21 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)
                '
                pdfContents.DrawText(fontTahomaB, 7, 118, ZhoraT1(pozice + 15), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 21), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 119, ZhoraT1(pozice + 21 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)
                '
                pdfContents.DrawText(fontTahomaB, 7, 126, ZhoraT1(pozice + 25), TextJustify.Left, "Opravné podání")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 27), 5, 5, PaintOp.CloseStroke)
                ' Only the text "1" ticks the correction box. On this form the X is bold, and it
                ' is centred at 119.5 in the box that starts at 117.
                If npPripravPodani.HlavickaNp.OprPod = "1" Then
                    pdfContents.DrawText(fontTahomaB, 10, 119.5, ZhoraT1(pozice + 27 - appenPoloha), TextJustify.Center, "X")
                End If

                pozice = 30
                ' Section A with pozice 30 has its heading at 55, labels at 58 and boxes at 64.
                ' The label-to-box step stays 6 mm, but the heading gap is only 3 mm.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 25), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 28), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 34), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 34 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(pozice + 28), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(pozice + 34), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(pozice + 34 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 28), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 34), 39, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 34 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(pozice + 28), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(pozice + 34), 38, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(pozice + 34 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 5, 14, ZhoraT1(pozice + 36), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                pozice = 30
                ' The patient's address row follows section A at 70/76, with the same six-column
                ' split as the address block in CreateHolNpPdfFile.
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 40), TextJustify.Left, "Ulice")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 46), 55, 5, PaintOp.CloseStroke)
                ' Street, house numbers, town, postcode and state code come from Rpdp1.Adresa and
                ' are printed unchanged. A long town name is not clipped to its 58 mm box.
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.Adresa.Ulice)
                '
                pdfContents.DrawText(fontTahomaN, 7, 71, ZhoraT1(pozice + 40), TextJustify.Left, "Č. p.")
                pdfContents.DrawRectangle(70, ZhoraT1(pozice + 46), 15, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 72, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.Adresa.CisPop)
                pdfContents.DrawText(fontTahomaN, 7, 88, ZhoraT1(pozice + 40), TextJustify.Left, "Č. o.")
                pdfContents.DrawRectangle(87, ZhoraT1(pozice + 46), 15, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 89, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.Adresa.CisOri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 105, ZhoraT1(pozice + 40), TextJustify.Left, "Obec")
                pdfContents.DrawRectangle(104, ZhoraT1(pozice + 46), 58, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 106, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.Adresa.NazevObce)
                '
                pdfContents.DrawText(fontTahomaN, 7, 165, ZhoraT1(pozice + 40), TextJustify.Left, "PSČ")
                pdfContents.DrawRectangle(164, ZhoraT1(pozice + 46), 15, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 166, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.Adresa.Psc)
                '
                pdfContents.DrawText(fontTahomaN, 7, 182, ZhoraT1(pozice + 40), TextJustify.Left, "Stát")
                pdfContents.DrawRectangle(181, ZhoraT1(pozice + 46), 15, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 183, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.Adresa.KodStatu)

                pozice = 46
                ' Section B with pozice 46 has its heading at 83 and its boxes at 92, 16 mm below
                ' the address boxes.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 37), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 40), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 46), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 40), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 46), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 119, ZhoraT1(pozice + 46 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                '--- C. Údaj o potřebě dlouhodobé péče

                pozice = 49
                ' Section C with pozice 49 has its heading at 99, and the hospitalisation row at
                ' 107.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 50), TextJustify.Left, "C. Údaj o potřebě dlouhodobé péče")
                '
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 58), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 22, ZhoraT1(pozice + 58 - 1.5), TextJustify.Left, "Hospitalizace")
                pdfContents.SetLineWidth(0.4)
                ' The Od and Do boxes span 60–105 and 115–160 with the 0.4 mm line. The prefixes
                ' are printed in every case, and the dates only for ground "1", at x 70 and x 125
                ' after the prefixes.
                pdfContents.DrawRectangle(60, ZhoraT1(pozice + 58), 45, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 10, 62, ZhoraT1(pozice + 58 - appenPoloha), TextJustify.Left, "Od:")
                pdfContents.DrawRectangle(115, ZhoraT1(pozice + 58), 45, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 10, 117, ZhoraT1(pozice + 58 - appenPoloha), TextJustify.Left, "Do:")
                pdfContents.SetLineWidth(pnWidth)
                ' For ground "1" the X and both hospitalisation dates are drawn in bold. The dates
                ' are printed as stored text, so they appear in whatever format the record holds.
                If npPripravPodani.Rpdp1.DruhRdpd1 = "1" Then
                    'hospitalizace v lůžkovém zařízení
                    pdfContents.DrawText(fontTahomaB, 10, 15.5, ZhoraT1(pozice + 58 - appenPoloha), TextJustify.Center, "X")
                    pdfContents.DrawText(fontTahomaB, 10, 70, ZhoraT1(pozice + 58 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.UkonceniHospitalizace.DatumOd)
                    pdfContents.DrawText(fontTahomaB, 10, 125, ZhoraT1(pozice + 58 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.UkonceniHospitalizace.DatumDo)
                End If

                pozice = 51
                ' Three fixed lines of legal text at 111, 114.5 and 118, using the same 7.3 pt
                ' size and 3.5 mm step as the instruction blocks.
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 60), TextJustify.Left,
                                     "Poslední den hospitalizace, který je dnem propuštění z hospitalizace, je dle § 72b odst. 1 zákona č. 187/2006 Sb., ve znění pozdějších předpisů, dnem vzniku")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 60 + 3.5), TextJustify.Left,
                                     "potřeby dlouhodobé péče. Vydáním rozhodnutí o potřebě dlouhodobé péče ošetřující lékař poskytovatele zdravotních služeb lůžkové péče konstatuje")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 60 + 7), TextJustify.Left,
                                     "předpoklad trvání potřeby této péče po dobu alespoň 30 dnů po propuštění z hospitalizace.")

                ' pozice 63 + 9 = 72 gives a 10 mm framed box whose bottom is at ZhoraT1(132) =
                ' 169 and whose top is at 179. It holds two bold lines at 175.2 and 171. The
                ' check-up date is placed at x 46, right after the second line's text and 0.3 mm
                ' below it.
                pozice = 63 + 9
                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 60), 184, 10, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7.5, 15, ZhoraT1(pozice + 55 - appenPoloha), TextJustify.Left,
                                     "Termín kontroly zdravotního stavu a potřeby dlouhodobé péče u ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní")
                pdfContents.DrawText(fontTahomaB, 7.5, 15, ZhoraT1(pozice + 58), TextJustify.Left, "péče nejpozději do:")
                ' The check-up date comes from the sub-record of the chosen ground and is
                ' validated and reformatted. With any other DruhRdpd1 value the space after the
                ' text stays blank.
                If npPripravPodani.Rpdp1.DruhRdpd1 = "1" Then
                    If Je_Text(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum) Then
                        If Platne_Datum(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum)
                            pdfContents.DrawText(fontTahomaB, 9, 46, ZhoraT1(pozice + 58.3), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "2" Then
                    If Je_Text(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum) Then
                        If Platne_Datum(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum)
                            pdfContents.DrawText(fontTahomaB, 9, 46, ZhoraT1(pozice + 58.3), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "3" Then
                    If Je_Text(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum) Then
                        If Platne_Datum(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum)
                            pdfContents.DrawText(fontTahomaB, 9, 46, ZhoraT1(pozice + 58.3), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                End If
                pdfContents.SetLineWidth(pnWidth)

                pozice = 78
                ' Name, seat and IČZ here come from Rpdp1.NazevPzs, SidloPzs and IczPzs. They are
                ' separate from the HlavickaNp provider fields printed in section D.
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 60), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 66), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.NazevPzs)

                pozice = 88
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 60), TextJustify.Left, "se sídlem")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 66), 120, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.SidloPzs)
                pdfContents.DrawText(fontTahomaN, 7, 136, ZhoraT1(pozice + 60), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(135, ZhoraT1(pozice + 66), 62, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 137, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.IczPzs)

                ' inkurabilní stav
                pozice = 104
                ' The incurable-state row sits at 164 (pozice 104 + 60). Its 137 mm bordered box
                ' holds the fixed start-date caption, followed by the value at x 115.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 60), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 22, ZhoraT1(pozice + 60 - 1.5), TextJustify.Left, "Inkurabilní stav")
                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawRectangle(60, ZhoraT1(pozice + 60), 137, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 9, 62, ZhoraT1(pozice + 60 - appenPoloha), TextJustify.Left, "Potřeba dlouhodobé péče ode dne:")
                pdfContents.SetLineWidth(pnWidth)
                ' For ground "2" the X and InkurabilniStav.DatumOd are drawn bold. The date is
                ' printed as stored, without validation.
                If npPripravPodani.Rpdp1.DruhRdpd1 = "2" Then
                    pdfContents.DrawText(fontTahomaB, 10, 15.5, ZhoraT1(pozice + 60 - appenPoloha), TextJustify.Center, "X")
                    pdfContents.DrawText(fontTahomaB, 9, 115, ZhoraT1(pozice + 60 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.InkurabilniStav.DatumOd)
                End If

                pozice = 110
                ' The diagnosis code box (13–98, bottom at 176) shows the code of ground "1" or
                ' "2". Ground "3" carries no code on this form.
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 60), TextJustify.Left, "Kód diagnózy")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 66), 85, 5, PaintOp.CloseStroke)
                If npPripravPodani.Rpdp1.DruhRdpd1 = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.UkonceniHospitalizace.KodDiagnozy)
                ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "2" Then
                    pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.InkurabilniStav.KodDiagnozy)
                End If

                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawText(fontTahomaB, 7, 136, ZhoraT1(pozice + 60), TextJustify.Left, "Vystaveno dne")
                pdfContents.DrawRectangle(135, ZhoraT1(pozice + 66), 62, 5, PaintOp.CloseStroke)
                ' HlavickaNp.DatVys is printed in bold exactly as stored, not parsed and
                ' reformatted as on CreateRpopPdfFile.
                pdfContents.DrawText(fontTahomaB, 10, 137, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.DatVys)
                pdfContents.SetLineWidth(pnWidth)

                ' navazující potřeba dlouhodobé péče
                pozice = 121
                ' The continuation row at 181/187 holds the earlier decision number on the left
                ' and the continuation start date on the right, both filled only for ground "3".
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 60), TextJustify.Left, "Rozhodnutí navazuje na rozhodnutí o potřebě dlouhodobé péče č.")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 66), 85, 5, PaintOp.CloseStroke)
                If npPripravPodani.Rpdp1.DruhRdpd1 = "3" Then
                    ' PredchoziRozhodnuti.CisloRozhodnuti and DatumOd are printed as stored.
                    ' DatumOd is bold in a 0.4 mm box, like the issue date above it.
                    pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.PredchoziRozhodnuti.CisloRozhodnuti)
                End If

                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawText(fontTahomaB, 7, 136, ZhoraT1(pozice + 60), TextJustify.Left, "Navazující potřeba dlouhodobé péče ode dne:")
                pdfContents.DrawRectangle(135, ZhoraT1(pozice + 66), 62, 5, PaintOp.CloseStroke)
                If npPripravPodani.Rpdp1.DruhRdpd1 = "3" Then
                    pdfContents.DrawText(fontTahomaB, 10, 137, ZhoraT1(pozice + 66 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp1.PredchoziRozhodnuti.DatumOd)
                End If

                pdfContents.SetLineWidth(pnWidth)

                '--- D. Identifikace poskytovatele zdravotních služeb
                pozice = 152
                ' Section D with pozice 152 starts at 194 and uses the usual three-column identity
                ' row and signature line, 42 to 73 mm below pozice.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 42), TextJustify.Left, "D. Identifikace poskytovatele zdravotních služeb")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 46), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 52), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 52 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 55), TextJustify.Left, "IČO")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 61), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 61 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                '
                pdfContents.DrawText(fontTahomaN, 7, 76, ZhoraT1(pozice + 55), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(75, ZhoraT1(pozice + 61), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 77, ZhoraT1(pozice + 61 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                '
                pdfContents.DrawText(fontTahomaN, 7, 138, ZhoraT1(pozice + 55), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(137, ZhoraT1(pozice + 61), 60, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 139, ZhoraT1(pozice + 61 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)

                '
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 64), TextJustify.Left, "Jméno ošetřujícího lékaře")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 70), 121, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 70 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)

                pdfContents.DrawText(fontTahomaN, 5, 137, ZhoraT1(pozice + 70), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(pozice + 73), TextJustify.Left, "Razítko a podpis")

                '--- E. Záznamy ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní péče nebo lékaře orgánu
                pozice = 144
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 85), TextJustify.Left, "E. Záznamy ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní péče nebo lékaře orgánu")
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 89), TextJustify.Left, "nemocenského pojištění")

                ' pozice drops from 144 to 142, so section E's date and notes row sits at 237/243,
                ' 2 mm higher than the base used for its heading would give.
                pozice = 142
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 95), TextJustify.Left, "Datum kontroly")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 101), 40, 5, PaintOp.CloseStroke)
                ' Section E repeats the check-up date already shown in the framed box of section
                ' C, taken from the same sub-record and with the same validation.
                If npPripravPodani.Rpdp1.DruhRdpd1 = "1" Then
                    If Je_Text(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum) Then
                        If Platne_Datum(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum)
                            pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 101 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "2" Then
                    If Je_Text(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum) Then
                        If Platne_Datum(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum)
                            pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 101 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "3" Then
                    If Je_Text(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum) Then
                        If Platne_Datum(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum, False, "") Then
                            Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum)
                            pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 101 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                        End If
                    End If
                End If

                pdfContents.DrawText(fontTahomaN, 7, 57, ZhoraT1(pozice + 95), TextJustify.Left, "Poznámky")
                pdfContents.DrawRectangle(56, ZhoraT1(pozice + 101), 141, 5, PaintOp.CloseStroke)
                ' The notes box spans 56–197 beside the 40 mm date box, as on part 1 of
                ' CreateRpopPdfFile.
                pdfContents.DrawText(fontTahomaN, 10, 58, ZhoraT1(pozice + 101 - appenPoloha), TextJustify.Left, npPripravPodani.Pozn)

                pozice = 140
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 109), TextJustify.Left, "F. Poučení")
                ' After the heading at 249, pozice drops by 2, so the nine text lines run from 253
                ' to 284.5. The last baseline is therefore ZhoraT1(284.5) = 16.5 mm above the
                ' paper bottom.
                pozice = pozice - 2
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115), TextJustify.Left,
                                     "Nesouhlasí-li ošetřovaná osoba s rozhodnutím ošetřujícího lékaře (poskytovatele zdravotních služeb) o vzniku potřeby dlouhodobé péče anebo s rozhodnutím")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 3.5), TextJustify.Left,
                                     "o jejím ukončení, může podat do tří pracovních dnů ode dne doručení rozhodnutí návrh na jeho přezkoumání ošetřujícímu lékaři (poskytovateli zdravotních")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 7), TextJustify.Left,
                                     "služeb), který rozhodnutí vydal. Pokud ošetřující lékař (poskytovatel zdravotních služeb) návrhu na přezkoumání rozhodnutí nevyhoví v plném rozsahu,")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 10.5), TextJustify.Left,
                                     "postoupí do pěti pracovních dnů spis s návrhem na přezkoumání příslušnému krajskému úřadu, který udělil oprávnění k poskytování zdravotních služeb (§ 49")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 14), TextJustify.Left,
                                     "zákona č. 373/2011 Sb., ve znění pozdějších předpisů).")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 17.5), TextJustify.Left,
                                     "Návrh na přezkoumání nemá odkladný účinek.")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 21), TextJustify.Left,
                                     "Byla-li potřeba dlouhodobé péče ukončena rozhodnutím Institutu posuzování zdravotního stavu (služebním orgánem) a ošetřovaná osoba s ukončením")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 24.5), TextJustify.Left,
                                     "potřeby dlouhodobé péče nesouhlasí, může podat do tří dnů ode dne doručení rozhodnutí odvolání k orgánu nemocenského pojištění, který rozhodnutí vydal")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 28), TextJustify.Left,
                                     "(§ 154 odst. 1 zákona č. 187/2006 Sb., ve znění pozdějších předpisů). Podané odvolání nemá odkladný účinek dle ustanovení § 152 písm. a) zákona č.")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 31.5), TextJustify.Left,
                                     "187/2006 Sb., ve znění pozdějších předpisů.")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            Try

                ' Output for Rpdp1.pdf follows the shared pattern. The file is complete on disk
                ' before any branch here runs, so a failure here does not remove it.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRpdp1PdfFile")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRpdp1PdfFile")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds Rpdp2.pdf, the decision on the end of a long-term care need, with the end date, final
    ''' diagnosis code and issue date taken from npPripravPodani.Rpdp2. The upper rows use the same
    ''' fixed distances as CreateRpopPdfFile. Sections C to F are placed through pozice, derived
    ''' from 93 so that each offset reads relative to section C's heading.
    ''' </summary>
    Public Function CreateRpdp2PdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        Try
            pdfFileName = "Rpdp2.pdf"

            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreateRpdp2PdfFile")
                Return False
            End If

            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                pdfDocument.Debug = False

                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                Dim appenPoloha As Double = 1.2

                ' Title and subtitle use the fixed distances 22 and 26, as in CreateRpopPdfFile,
                ' rather than a pozice base.
                pdfContents.DrawText(fontTahomaB, 10, 105, ZhoraT1(22), TextJustify.Center, "Rozhodnutí o potřebě dlouhodobé péče")
                '
                pdfContents.DrawText(fontTahomaB, 8, 105, ZhoraT1(26), TextJustify.Center, "Hlášení ošetřujícího lékaře o ukončení potřeby dlouhodobé péče")
                '--- A. Identifikace osoby
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(35), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                pdfContents.DrawRectangle(13, ZhoraT1(41), 70, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(41 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)

                pdfContents.DrawText(fontTahomaB, 7, 118, ZhoraT1(35), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(117, ZhoraT1(41), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 119, ZhoraT1(41 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)

                pdfContents.DrawRectangle(117, ZhoraT1(47), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, 126, ZhoraT1(45), TextJustify.Left, "Opravné podání")
                ' Only the text "1" ticks the correction box, with the same 119.5 centre as on the
                ' part-1 and part-2 care forms.
                If npPripravPodani.HlavickaNp.OprPod = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 119.5, ZhoraT1(47 - appenPoloha), TextJustify.Center, "X")
                End If

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(54), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(59), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(65), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(65 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(59), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(65), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(65 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(59), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(65), 39, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(65 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(59), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(65), 38, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(65 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 5, 14, ZhoraT1(68), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(75), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(80), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(86), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(86 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(80), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(86), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(86 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                '--- C. Údaj o potřebě dlouhodobé péče
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(93), TextJustify.Left, "C. Údaj o potřebě dlouhodobé péče")
                ' pozice 93 - 20 = 73 places the end-of-care row labels at 101 and its boxes at
                ' 108. That leaves 8 mm below the section heading at 93.
                Dim pozice As Double = 93 - 20
                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawText(fontTahomaB, 8, 14, ZhoraT1(pozice + 28), TextJustify.Left, "Potřeba dlouhodobé péče skončila dne")
                ' Three bold-edged boxes at 13–73, 83–135 and 144–196 hold the end date, the final
                ' diagnosis code and the issue date. The two dates are validated and reformatted,
                ' while the code is printed unchanged.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 35), 60, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.Rpdp2.DatumDo) Then
                    If Platne_Datum(npPripravPodani.Rpdp2.DatumDo, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp2.DatumDo)
                        pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 35 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaB, 8, 84, ZhoraT1(pozice + 28), TextJustify.Left, "Kód konečné diagnózy")
                pdfContents.DrawRectangle(83, ZhoraT1(pozice + 35), 52, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 85, ZhoraT1(pozice + 35 - appenPoloha), TextJustify.Left, npPripravPodani.Rpdp2.KodKonecneDiagnozy)
                '
                pdfContents.DrawText(fontTahomaB, 8, 145, ZhoraT1(pozice + 28), TextJustify.Left, "Vystaveno dne")
                pdfContents.DrawRectangle(144, ZhoraT1(pozice + 35), 52, 5, PaintOp.CloseStroke)
                ' The issue date comes from Rpdp2.DatVysUkonRpdp. An invalid value blanks only
                ' this box.
                If Je_Text(npPripravPodani.Rpdp2.DatVysUkonRpdp) Then
                    If Platne_Datum(npPripravPodani.Rpdp2.DatVysUkonRpdp, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.Rpdp2.DatVysUkonRpdp)
                        pdfContents.DrawText(fontTahomaN, 10, 147, ZhoraT1(pozice + 35 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                pdfContents.SetLineWidth(pnWidth)

                '--- D. Identifikace poskytovatele zdravotních služeb
                pozice = 93 - 13
                ' With pozice 80, section D's heading lands at 122 and the provider rows at 128 to
                ' 156, directly under the end-of-care row.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 42), TextJustify.Left, "D. Identifikace poskytovatele zdravotních služeb")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 48), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 54), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 54 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 59), TextJustify.Left, "IČO")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 65), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 65 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                '
                pdfContents.DrawText(fontTahomaN, 7, 76, ZhoraT1(pozice + 59), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(75, ZhoraT1(pozice + 65), 59, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 77, ZhoraT1(pozice + 65 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                '
                pdfContents.DrawText(fontTahomaN, 7, 138, ZhoraT1(pozice + 59), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(137, ZhoraT1(pozice + 65), 60, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 139, ZhoraT1(pozice + 65 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)
                '
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 70), TextJustify.Left, "Jméno ošetřujícího lékaře")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 76), 121, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 76 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)

                pdfContents.DrawText(fontTahomaN, 5, 137, ZhoraT1(pozice + 76), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(pozice + 79), TextJustify.Left, "Razítko a podpis")

                '--- E. Záznamy ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní péče nebo lékaře orgánu
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 85), TextJustify.Left, "E. Záznamy ošetřujícího lékaře poskytovatele zdravotních služeb ambulantní péče nebo lékaře orgánu")
                ' The second line of the section E heading sits 4 mm below the first, because
                ' DrawText cannot wrap the long heading.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 89), TextJustify.Left, "nemocenského pojištění")

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 95), TextJustify.Left, "Poznámky")
                ' Part-2 style notes use the full 184 mm width, since this form has no check-up
                ' date.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 101), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 101 - appenPoloha), TextJustify.Left, npPripravPodani.Pozn)

                ' pozice is set to the same 80 again, so section F starts at 189 and its last text
                ' line ends at 226.5.
                pozice = 93 - 13
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 109), TextJustify.Left, "F. Poučení")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115), TextJustify.Left,
                                     "Nesouhlasí-li ošetřovaná osoba s rozhodnutím ošetřujícího lékaře (poskytovatele zdravotních služeb) o vzniku potřeby dlouhodobé péče anebo s rozhodnutím")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 3.5), TextJustify.Left,
                                     "o jejím ukončení, může podat do tří pracovních dnů ode dne doručení rozhodnutí návrh na jeho přezkoumání ošetřujícímu lékaři (poskytovateli zdravotních")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 7), TextJustify.Left,
                                     "služeb), který rozhodnutí vydal. Pokud ošetřující lékař (poskytovatel zdravotních služeb) návrhu na přezkoumání rozhodnutí nevyhoví v plném rozsahu,")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 10.5), TextJustify.Left,
                                     "postoupí do pěti pracovních dnů spis s návrhem na přezkoumání příslušnému krajskému úřadu, který udělil oprávnění k poskytování zdravotních služeb (§ 49")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 14), TextJustify.Left,
                                     "zákona č. 373/2011 Sb., ve znění pozdějších předpisů).")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 17.5), TextJustify.Left,
                                     "Návrh na přezkoumání nemá odkladný účinek.")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 21), TextJustify.Left,
                                     "Byla-li potřeba dlouhodobé péče ukončena rozhodnutím Institutu posuzování zdravotního stavu (služebním orgánem) a ošetřovaná osoba s ukončením")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 24.5), TextJustify.Left,
                                     "potřeby dlouhodobé péče nesouhlasí, může podat do tří dnů ode dne doručení rozhodnutí odvolání k orgánu nemocenského pojištění, který rozhodnutí vydal")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 28), TextJustify.Left,
                                     "(§ 154 odst. 1 zákona č. 187/2006 Sb., ve znění pozdějších předpisů). Podané odvolání nemá odkladný účinek dle ustanovení § 152 písm. a) zákona č.")
                pdfContents.DrawText(fontTahomaN, 7.3, 14, ZhoraT1(pozice + 115 + 31.5), TextJustify.Left,
                                     "187/2006 Sb., ve znění pozdějších předpisů.")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            Try

                ' Output for Rpdp2.pdf follows the shared pattern. The default-printer switch
                ' happens only in the print branch.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRpdp2PdfFile")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRpdp2PdfFile")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds Pdp.pdf, the confirmation of a birth date. Pdp.TypDatumu decides whether Pdp.Datum is
    ''' printed as the expected date ("0") or the actual date ("1"). The header uses two 75 mm
    ''' boxes, one left-aligned and one right-aligned, and the provider block uses three 60 mm boxes
    ''' computed from sirka.
    ''' </summary>
    Public Function CreatePdpPdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        Try
            pdfFileName = "Pdp.pdf"

            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreatePdpPdfFile")
                Return False
            End If

            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                pdfDocument.Debug = False

                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                Dim appenPoloha As Double = 1.2


                Dim pozice As Double = 22
                ' pozice 22 puts the 12 pt title at ZhoraT1(24), 2 mm lower than the 10 pt titles
                ' on the decision forms.
                pdfContents.DrawText(fontTahomaB, 12, 105, ZhoraT1(pozice + 2), TextJustify.Center, "Potvrzení o datu porodu")
                '--- A. Identifikace osoby
                Dim sirka As Double = 75
                ' With pozice 15 the header labels sit at 42 and the boxes at 48. The left box
                ' spans 13–88 because sirka is 75 here.
                pozice = 15
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 27), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 33 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)

                ' The right-aligned column is derived from sirka: label at 210 - 75 - 12 = 123,
                ' box from 122 to 197, value at 124.
                pdfContents.DrawText(fontTahomaB, 7, PageWidth - sirka - 12, ZhoraT1(pozice + 27), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 11, ZhoraT1(pozice + 33 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)

                ' The correction box shares the left edge 122 of the box above. Its label starts
                ' at 210 - 75 - 5 = 130 and its X is centred at 122 + 2.5 = 124.5.
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 40), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, PageWidth - sirka - 5, ZhoraT1(pozice + 40 - 1.5), TextJustify.Left, "Opravné podání")
                If npPripravPodani.HlavickaNp.OprPod = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 13 + 2.5, ZhoraT1(pozice + 40 - appenPoloha), TextJustify.Center, "X")
                End If

                pozice = 21
                ' pozice 21 puts section A's heading at 61, labels at 66 and boxes at 72.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 40), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 45), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 51), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(pozice + 45), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(pozice + 51), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 45), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 51), 39, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(pozice + 45), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(pozice + 51), 38, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 6, 14, ZhoraT1(pozice + 54), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                pozice = 22
                ' pozice 22 puts section B's heading at 83 and its boxes at 94.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 61), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 66), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 72), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 72 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 66), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 72), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 72 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                pozice = 22
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 79), TextJustify.Left, "C. Potvrzení o datu porodu")
                '
                pdfContents.SetLineWidth(0.4)
                ' Both sentences are drawn 1.2 mm above their box bottoms, on the same baseline as
                ' the values, so each label and its date read as one line.
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 86 - appenPoloha), TextJustify.Left, "Podle mého lékařského vyšetření nastane u jmenované porod pravděpodobně dne:")
                pdfContents.DrawRectangle(137, ZhoraT1(pozice + 86), 60, 5, PaintOp.CloseStroke)
                ' TypDatumu "0" fills the expected-date box (137–197) and "1" the actual-date box
                ' (50–110). Any other value leaves both boxes empty. Pdp.Datum is printed as
                ' stored.
                If npPripravPodani.Pdp.TypDatumu = "0" Then
                    pdfContents.DrawText(fontTahomaN, 10, 139, ZhoraT1(pozice + 86 - appenPoloha), TextJustify.Left, npPripravPodani.Pdp.Datum)
                End If

                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 94 - appenPoloha), TextJustify.Left, "Porod nastal dne:")
                pdfContents.DrawRectangle(50, ZhoraT1(pozice + 94), 60, 5, PaintOp.CloseStroke)
                If npPripravPodani.Pdp.TypDatumu = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, 52, ZhoraT1(pozice + 94 - appenPoloha), TextJustify.Left, npPripravPodani.Pdp.Datum)
                End If

                pdfContents.DrawText(fontArialNI, 6, 14, ZhoraT1(pozice + 97), TextJustify.Left,
                                     "(v případě předčasného porodu před počátkem 6. týdne před pravděpodobným dnem porodu, pokud pojištěnka nepožádala o peněžitou pomoc v mateřství dříve)")

                ' pozice 22 + 79 = 101 places the issue-date label at 125 and its box at 131.
                ' HlavickaNp.DatVys is printed in bold without reformatting.
                pozice = 22 + 79
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 24), TextJustify.Left, "Vystaveno dne:")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 30), 60, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 10, 15, ZhoraT1(pozice + 30 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.DatVys)

                pdfContents.SetLineWidth(pnWidth)
                '--- D. Identifikace poskytovatele zdravotních služeb
                pozice = 133
                ' Section D with pozice 133 starts at 138, and its rows are then tuned by adpsl.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 5), TextJustify.Left, "D. Identifikace poskytovatele zdravotních služeb")
                ' adpsl is a small per-row vertical adjustment here: 10 for the name row, 11 for
                ' the identity row and 12 for the doctor row, so the spacing between rows grows by
                ' 1 mm.
                Dim adpsl As Double = 10
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + adpsl), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + adpsl + 6), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + adpsl + 6 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)

                ' With sirka 60 the identity boxes sit at 13, 75 and 137 and end at 197. Values
                ' start 2 mm inside each box.
                sirka = 60
                adpsl = 11
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + adpsl + 9), TextJustify.Left, "IČ0")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + adpsl + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + adpsl + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + 2, ZhoraT1(pozice + adpsl + 9), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(13 + sirka + 2, ZhoraT1(pozice + adpsl + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15 + sirka + 2, ZhoraT1(pozice + adpsl + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 9), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(13 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)

                adpsl = 12
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + adpsl + 18), TextJustify.Left, "Jméno ošetřujícího lékaře")
                ' The doctor's name box is 122 mm wide (13–135) and sits at 169, below the
                ' identity row at 159.
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + adpsl + 24), 122, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + adpsl + 24 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)


                ' The dotted signature line starts at x 138 and sits at 179, with its caption 4 mm
                ' lower at 183. That is 10 mm below the doctor's box rather than level with it.
                pdfContents.DrawText(fontTahomaN, 5, 14 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 34), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(pozice + adpsl + 38), TextJustify.Left, "Razítko a podpis")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            Try

                ' Output for Pdp.pdf follows the shared pattern. A viewer that is still open does
                ' not block the method in the "2" branch, but does in the "1" branch.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePdpPdfFile")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePdpPdfFile")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds Phdzd.pdf, the confirmation of a child's hospitalisation. It lists up to six stay
    ''' periods from Phdzd.HospitDite(1) to HospitDite(6) in two rows of three Od/Do pairs. The
    ''' header, person, contact and provider blocks repeat the layout of CreatePdpPdfFile, and the
    ''' periods and issue date are printed as stored text.
    ''' </summary>
    Public Function CreatePhdzdPdfFile(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim pdfFileName As String = ""
        Try
            pdfFileName = "Phdzd.pdf"

            If File_Kill(GCestaTemp & pdfFileName) = False Then
                Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreatePhdzdPdfFile")
                Return False
            End If

            Using pdfDocument As New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, GCestaTemp & pdfFileName)
                'musí být před vytvořením formuláře
                Dim fontN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Regular, True)
                Dim fontB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Bold, True)
                Dim fontI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Calibri", FontStyle.Italic, True)
                '
                Dim fontArialN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Regular, True)
                Dim fontArialB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Bold, True)
                Dim fontArialItalicB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Consolas", FontStyle.Bold, True)
                '
                Dim fontVerdanaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Verdana", FontStyle.Bold, True)
                Dim fontTahomaB As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Bold, True)
                Dim fontTahomaN As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Regular, True)
                Dim fontTahomaI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Tahoma", FontStyle.Italic, True)
                Dim fontArialNI As PdfFont = PdfFont.CreatePdfFont(pdfDocument, "Arial", FontStyle.Italic, True)

                pdfDocument.Debug = False

                Dim pnWidth As Double = 0.25

                'nová stránka musí byt vytvořena před tím než se použije v konstruktoru PdfContents

                Dim pdfPage As New PdfPage(pdfDocument)

                Dim pdfContents As New PdfContents(pdfPage)
                pdfContents.SaveGraphicsState()
                pdfContents.SetColorStroking(Color.Black)
                pdfContents.SetLineWidth(pnWidth)

                Dim appenPoloha As Double = 1.2


                Dim pozice As Double = 22
                ' The title is too long for one line, so it is split into two centred 12 pt lines
                ' at 24 and 30.
                pdfContents.DrawText(fontTahomaB, 12, 105, ZhoraT1(pozice + 2), TextJustify.Center, "Potvrzení o hospitalizaci dítěte ze zdravotních důvodů na straně dítěte nebo matky")
                pdfContents.DrawText(fontTahomaB, 12, 105, ZhoraT1(pozice + 8), TextJustify.Center, "dítětě")
                '--- A. Identifikace osoby
                Dim sirka As Double = 75
                pozice = 15
                ' With pozice 15 and sirka 75, the header is identical to the one in
                ' CreatePdpPdfFile: left box 13–88, right box 122–197, and the correction box
                ' below the right one.
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 27), TextJustify.Left, "Pracoviště ÚSSZ (OSSZ, PSSZ, MSSZ Brno)")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 33 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PracOssz)

                pdfContents.DrawText(fontTahomaB, 7, PageWidth - sirka - 12, ZhoraT1(pozice + 27), TextJustify.Left, "Číslo rozhodnutí (identifikátor)")
                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 33), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 11, ZhoraT1(pozice + 33 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.CisloRozh)

                pdfContents.DrawRectangle(PageWidth - sirka - 13, ZhoraT1(pozice + 40), 5, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 7, PageWidth - sirka - 5, ZhoraT1(pozice + 40 - 1.5), TextJustify.Left, "Opravné podání")
                ' Only the text "1" ticks the correction box, centred at 124.5 as on the
                ' birth-date form.
                If npPripravPodani.HlavickaNp.OprPod = "1" Then
                    pdfContents.DrawText(fontTahomaN, 10, PageWidth - sirka - 13 + 2.5, ZhoraT1(pozice + 40 - appenPoloha), TextJustify.Center, "X")
                End If

                pozice = 21
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 40), TextJustify.Left, "A. Identifikace osoby")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 45), TextJustify.Left, "Příjmení")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 51), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Pri)
                '
                pdfContents.DrawText(fontTahomaN, 7, 65, ZhoraT1(pozice + 45), TextJustify.Left, "Jméno")
                pdfContents.DrawRectangle(64, ZhoraT1(pozice + 51), 48, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 65, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Jme)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 45), TextJustify.Left, "Datum narození")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 51), 39, 5, PaintOp.CloseStroke)
                If Je_Text(npPripravPodani.OsetrovanaOsoba.DatNar) Then
                    If Platne_Datum(npPripravPodani.OsetrovanaOsoba.DatNar, False, "") Then
                        Dim datTmp As Date = Convert.ToDateTime(npPripravPodani.OsetrovanaOsoba.DatNar)
                        pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, datTmp.ToString("dd.MM.yyyy"))
                    End If
                End If
                '
                pdfContents.DrawText(fontTahomaN, 7, 160, ZhoraT1(pozice + 45), TextJustify.Left, "Rodné číslo/EČP1")
                pdfContents.DrawRectangle(159, ZhoraT1(pozice + 51), 38, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 160, ZhoraT1(pozice + 51 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Rc)
                '
                pdfContents.DrawText(fontArialNI, 6, 14, ZhoraT1(pozice + 54), TextJustify.Left, "Není-li přiděleno rodné číslo, uvede se evidenční číslo pojištěnce nebo datum narození")

                pozice = 22
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 61), TextJustify.Left, "B. Kontaktní údaje")
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 66), TextJustify.Left, "E-mailová adresa")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 72), 99, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 14, ZhoraT1(pozice + 72 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Email)
                '
                pdfContents.DrawText(fontTahomaN, 7, 118, ZhoraT1(pozice + 66), TextJustify.Left, "Telefon")
                pdfContents.DrawRectangle(117, ZhoraT1(pozice + 72), 80, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 118, ZhoraT1(pozice + 72 - appenPoloha), TextJustify.Left, npPripravPodani.OsetrovanaOsoba.Tel)

                '--- C. Potvrzení o hospitalizaci dítěte ze zdravotních důvodů na straně dítěte nebo matky dítěte
                pozice = 22
                ' The section C heading is shorter than the full title. The following sentence at
                ' 107 introduces the period boxes.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 79), TextJustify.Left, "C. Potvrzení o hospitalizaci")
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 85), TextJustify.Left,
                                     "Potvrzuji, že výše uvedené dítě bylo hospitalizováno ze zdravotních důvodů na straně dítěte nebo matky dítěte po dobu:")
                '     druhy dva sloupce
                Dim adpsl As Double = 2
                ' adpsl is the 2 mm gap here. Six 29 mm boxes per row start at 13, 44, 75, 106,
                ' 137 and 168, so pair n of a row uses boxes 2n-1 and 2n.
                sirka = 29
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 90), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + adpsl, ZhoraT1(pozice + 90), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + (adpsl * 2), ZhoraT1(pozice + 90), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 3) + (adpsl * 3), ZhoraT1(pozice + 90), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 4) + (adpsl * 4), ZhoraT1(pozice + 90), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 5) + (adpsl * 5), ZhoraT1(pozice + 90), TextJustify.Left, "Do:")

                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + 99), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + adpsl, ZhoraT1(pozice + 99), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + (adpsl * 2), ZhoraT1(pozice + 99), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 3) + (adpsl * 3), ZhoraT1(pozice + 99), TextJustify.Left, "Do:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 4) + (adpsl * 4), ZhoraT1(pozice + 99), TextJustify.Left, "Od:")
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 5) + (adpsl * 5), ZhoraT1(pozice + 99), TextJustify.Left, "Do:")
                '
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 96), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + sirka + adpsl, ZhoraT1(pozice + 96), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 2) + (adpsl * 2), ZhoraT1(pozice + 96), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 3) + (adpsl * 3), ZhoraT1(pozice + 96), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 4) + (adpsl * 4), ZhoraT1(pozice + 96), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 5) + (adpsl * 5), ZhoraT1(pozice + 96), sirka, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 96 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(1).DatumOd)
                pdfContents.DrawText(fontTahomaN, 10, 15 + sirka + adpsl, ZhoraT1(pozice + 96 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(1).DatumDo)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 2) + (adpsl * 2), ZhoraT1(pozice + 96 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(2).DatumOd)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 3) + (adpsl * 3), ZhoraT1(pozice + 96 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(2).DatumDo)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 4) + (adpsl * 4), ZhoraT1(pozice + 96 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(3).DatumOd)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 5) + (adpsl * 5), ZhoraT1(pozice + 96 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(3).DatumDo)
                '
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 105), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + sirka + adpsl, ZhoraT1(pozice + 105), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 2) + (adpsl * 2), ZhoraT1(pozice + 105), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 3) + (adpsl * 3), ZhoraT1(pozice + 105), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 4) + (adpsl * 4), ZhoraT1(pozice + 105), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawRectangle(13 + (sirka * 5) + (adpsl * 5), ZhoraT1(pozice + 105), sirka, 5, PaintOp.CloseStroke)
                '
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + 105 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(4).DatumOd)
                pdfContents.DrawText(fontTahomaN, 10, 15 + sirka + adpsl, ZhoraT1(pozice + 105 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(4).DatumDo)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 2) + (adpsl * 2), ZhoraT1(pozice + 105 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(5).DatumOd)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 3) + (adpsl * 3), ZhoraT1(pozice + 105 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(5).DatumDo)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 4) + (adpsl * 4), ZhoraT1(pozice + 105 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(6).DatumOd)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 5) + (adpsl * 5), ZhoraT1(pozice + 105 - appenPoloha), TextJustify.Left, npPripravPodani.Phdzd.HospitDite(6).DatumDo)

                ' pozice 110 puts the issue-date label at 134 and its 0.4 mm box at 140.
                ' HlavickaNp.DatVys is printed in bold, unchanged.
                pozice = 110
                pdfContents.SetLineWidth(0.4)
                pdfContents.DrawText(fontTahomaB, 7, 14, ZhoraT1(pozice + 24), TextJustify.Left, "Vystaveno dne:")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + 30), 60, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaB, 10, 15, ZhoraT1(pozice + 30 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.DatVys)

                pdfContents.SetLineWidth(pnWidth)
                '--- D. Identifikace poskytovatele zdravotních služeb
                pozice = 142
                ' Section D with pozice 142 starts at 147, 9 mm lower than on the birth-date form,
                ' and uses the same adpsl steps of 10, 11 and 12.
                pdfContents.DrawText(fontTahomaB, 9, 14, ZhoraT1(pozice + 5), TextJustify.Left, "D. Identifikace poskytovatele zdravotních služeb")
                adpsl = 10
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + adpsl), TextJustify.Left, "Název poskytovatele zdravotních služeb")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + adpsl + 6), 184, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + adpsl + 6 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.NazOrd)

                sirka = 60
                adpsl = 11
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + adpsl + 9), TextJustify.Left, "IČ0")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + adpsl + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + adpsl + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Ico)
                pdfContents.DrawText(fontTahomaN, 7, 14 + sirka + 2, ZhoraT1(pozice + adpsl + 9), TextJustify.Left, "IČZ")
                pdfContents.DrawRectangle(13 + sirka + 2, ZhoraT1(pozice + adpsl + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15 + sirka + 2, ZhoraT1(pozice + adpsl + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.Icz)
                pdfContents.DrawText(fontTahomaN, 7, 14 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 9), TextJustify.Left, "IČPE")
                pdfContents.DrawRectangle(13 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 15), sirka, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 15 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.IcpE)

                adpsl = 12
                pdfContents.DrawText(fontTahomaN, 7, 14, ZhoraT1(pozice + adpsl + 18), TextJustify.Left, "Jméno ošetřujícího lékaře")
                pdfContents.DrawRectangle(13, ZhoraT1(pozice + adpsl + 24), 122, 5, PaintOp.CloseStroke)
                pdfContents.DrawText(fontTahomaN, 10, 15, ZhoraT1(pozice + adpsl + 24 - appenPoloha), TextJustify.Left, npPripravPodani.HlavickaNp.PriJmeLek)


                ' The signature line at x 138 sits at 188 and the caption at 192, which makes it
                ' the lowest text on this form.
                pdfContents.DrawText(fontTahomaN, 5, 14 + (sirka * 2) + 4, ZhoraT1(pozice + adpsl + 34), TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                pdfContents.DrawText(fontTahomaN, 7, 158, ZhoraT1(pozice + adpsl + 38), TextJustify.Left, "Razítko a podpis")

                'vytvoření souboru, to musí být až po sklonovaní celého dokumentu
                pdfDocument.CreateFile()
            End Using           'PdfDocument

            Try

                ' Output for Phdzd.pdf follows the shared pattern, and both viewing branches fall
                ' through to the final Return True.
                If npPripravPodani.Param.TiskS = "2" Then
                    ' externí Acrobat Reader
                    Dim myProcess As New System.Diagnostics.Process()
                    myProcess.StartInfo = New System.Diagnostics.ProcessStartInfo(GCestaTemp & pdfFileName)
                    myProcess.Start()
                ElseIf npPripravPodani.Param.TiskS = "1" Then
                    Dim frmPdfView As New Dpn.FormPdfView(GCestaTemp, pdfFileName, MyCInt(npPripravPodani.Param.TypViewer))
                    frmPdfView.FormInit()
                    frmPdfView.ShowDialog()
                    frmPdfView.Dispose()
                Else
                    ' vybraná inicializovaná tiskárna
                    Dim defPrinter As String = MyGetDefaultPrinter()
                    '
                    If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                        MySetDefaultPrinter(npPripravPodani.Param.PrintName)
                    End If
                    '
                    If Tisk_Pdf(GCestaTemp & pdfFileName, npPripravPodani.Param.PrintName) Then
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return True
                    Else
                        If UCase(defPrinter) <> UCase(npPripravPodani.Param.PrintName) Then
                            MySetDefaultPrinter(defPrinter)
                        End If
                        Return False
                    End If
                End If

            Catch ex As Exception
                Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePhdzdPdfFile")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePhdzdPdfFile")
            Return False
        End Try
    End Function

End Class
End Namespace
