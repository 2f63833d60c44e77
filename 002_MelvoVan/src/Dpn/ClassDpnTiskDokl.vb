' Builds two one-page A4 PDF forms from a ClassDpnPripravPodani.TypDpnPripravPodani record, then
' shows, opens or prints each one. The two Create methods follow the same order. They delete the
' previous file in ClassDekl.GCestaTemp, draw the record's values, draw the static frame, labels
' and fixed texts, write the file with CreateFile, and then act on Param.TiskS. All positions are
' in millimetres, and the Zhora helpers turn distances measured downward from a reference line
' into PDF y coordinates. The print path goes through Tisk_Pdf and DocumentPrinter.PrintFile and
' swaps the system default printer around the call. Every failure is logged through
' Zapis_Chyby_do_Tisk_TMP and reported to the caller as False.
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce

Namespace Dpn
''' <summary>
''' The Shared helpers and the nested DocumentPrinter keep no state of their own. The methods share
''' only the constants below, the temp folder path in ClassDekl.GCestaTemp and the system default
''' printer, which the print path changes and then restores.
''' </summary>
Public Class ClassDpnTiskDokl

    ' Vyska stranky
    Const PageHeight = 297
    'Sirka formularu
    Const FrmWidth = 194
    ' Vyska 1. formulare
    Const Frm1Height = 127

    'Tohle se da pouzit do PDF
    Private Shared Function ZhoraFl1(ByVal inMm As Double) As Double
        ' ZhoraFl1 serves the frame, boxes and rules of the first form and measures from y = 283
        ' mm downward. ZhoraFl1(0) = 283 is the top edge of the outer frame, and ZhoraFl1(127) =
        ' 156 is its bottom edge.
        ZhoraFl1 = 283 - inMm
    End Function
    ''' <summary>
    ''' ZhoraFl2 does the same job for the second form from y = 263 mm. ZhoraFl2(100) = 163 is
    ''' therefore the bottom of the 100 mm high frame whose top edge is 263.
    ''' </summary>
    Private Shared Function ZhoraFl2(ByVal inMm As Double) As Double
        ZhoraFl2 = 263 - inMm
    End Function
    ''' <summary>
    ''' Text baselines on the first form measure from 301 mm, which is 18 mm above ZhoraFl1's
    ''' reference, so ZhoraT1(d + 18) equals ZhoraFl1(d). For example, the label at ZhoraT1(76.5) =
    ''' 224.5 lands on the checkbox drawn from ZhoraFl1(59) = 224.
    ''' </summary>
    Private Shared Function ZhoraT1(ByVal inMm As Double) As Double
        ZhoraT1 = 301 - inMm
    End Function

    ''' <summary>
    ''' Measures from the full page height. ZhoraT2(30.2) = 297 − 30.2 = 266.8 mm, which falls
    ''' inside the number box that spans 264.5 to 271.5 mm.
    ''' </summary>
    Private Shared Function ZhoraT2(ByVal inMm As Double) As Double
        ZhoraT2 = PageHeight - inMm
    End Function


    ''' <summary>
    ''' Only the Shared PrintFile is used here; the empty Shared and instance constructors perform
    ''' no setup.
    ''' </summary>
    Public NotInheritable Class DocumentPrinter
        Shared Sub New()
        End Sub

        Public Sub New()
        End Sub


        ''' <summary>
        ''' Hands fileName to the shell Print verb with nazevTiskarny as the argument string and
        ''' waits a bounded time for the started process. Every normal exit returns True: when the
        ''' process ended, when it is still running, and when no process was started at all. Only an
        ''' exception from starting or waiting reaches the Catch, which logs it and rethrows it to
        ''' Tisk_Pdf.
        ''' </summary>
        Public Shared Function PrintFile(ByVal fileName As String,
                                         nazevTiskarny As String) As Boolean

            PrintFile = False

            Try


                ' Verb is honoured only because UseShellExecute is True. The shell resolves the
                ' Print action registered for the file's extension, so the program that prints and
                ' the way it reads Arguments both depend on that association.
                Dim info As ProcessStartInfo = New ProcessStartInfo With {
                    .Verb = "Print",
                    .Arguments = nazevTiskarny,
                    .FileName = fileName,
                    .UseShellExecute = True,
                    .CreateNoWindow = True,
                    .WindowStyle = ProcessWindowStyle.Hidden
                }

                ' The Using block disposes the Process object on every exit, the early Return
                ' below included.
                Using printProcess As Process = Process.Start(info)

                    ' An application that is already running takes the job without a new process.
                    If printProcess Is Nothing Then
                        Return True
                    End If

                    ' Blocks the calling thread for at most 10 000 ms and returns earlier as soon
                    ' as the printing program exits.
                    printProcess.WaitForExit(10000)

                    ' A program still running after the wait is asked to close its main window.
                    ' Both outcomes of that request set True, so a True result means the job was
                    ' handed over, not that the page has printed.
                    If printProcess.HasExited = False Then

                        If printProcess.CloseMainWindow() = True Then
                            PrintFile = True
                        Else
                            PrintFile = True
                        End If
                    Else
                        PrintFile = True
                    End If


                    ' Releases the resources held by the Process object; it does not end the
                    ' external program.
                    printProcess.Close()

                End Using
            Catch ex As Exception
                ' The exception is logged under the name PrintFile and then rethrown unchanged, so
                ' Tisk_Pdf logs the same message a second time under its own name.
                Call Zapis_Chyby_do_Tisk_TMP(ex.Message, "PrintFile")
                Throw
            End Try

        End Function
    End Class


    ''' <summary>
    ''' Turns DocumentPrinter.PrintFile into a plain flag: True passes straight through, and any
    ''' exception rethrown by PrintFile is logged again here and becomes False. Because of this, the
    ''' print branches of the Create methods only test a Boolean and can restore the default printer
    ''' on both outcomes without a Try of their own.
    ''' </summary>
    Private Shared Function Tisk_Pdf(ByVal fileName As String, nazevTiskarny As String) As Boolean

        Try
            If DocumentPrinter.PrintFile(fileName, nazevTiskarny) Then
                Tisk_Pdf = True
            Else
                Tisk_Pdf = False
            End If

        Catch ex As Exception
            Call Zapis_Chyby_do_Tisk_TMP(ex.Message, "Tisk_Pdf")
            Tisk_Pdf = False
        End Try
    End Function

    ''' <summary>
    ''' Writes Rdpn2.pdf as one A4 page in millimetres. It first places the record's values, then
    ''' draws the part II frame, its sections A–H and the fixed wording, calls CreateFile, and
    ''' finally acts on Param.TiskS. It returns False when the old file cannot be removed, when
    ''' drawing or writing throws, or when printing fails; the record is only read.
    ''' </summary>
    Public Function CreateRdpn2PdfFile(ByRef dpnPripravPodani As ClassDpnPripravPodani.TypDpnPripravPodani) As Boolean

        ' One variable is reused for every date and time below: each value is parsed into it just
        ' before it is formatted and drawn.
        Dim datP As DateTime

        Try

            Dim cestaPdf As String
            ' The file name is fixed, so every call overwrites the same file, and the output step
            ' after the Using block reopens it by this same path.
            cestaPdf = ClassDekl.GCestaTemp + "Rdpn2.pdf"

            ' File_Kill must return True before anything is drawn. When it returns False, no
            ' document is created and the Else branch at the end logs and returns False.
            If File_Kill(cestaPdf) Then

                ' The document is set to A4 with millimetre units, so every coordinate below is in
                ' mm from the page's bottom-left corner with y growing upward, as in PDF; this is
                ' why the Zhora helpers exist. The Using block ends right after CreateFile, so the
                ' document is released before the output step touches the file.
                Using pdfDoc As New PdfFileWriter.PdfDocument(PdfFileWriter.PaperType.A4, False, PdfFileWriter.UnitOfMeasure.mm, cestaPdf)

                    ' Fonts are created per document. normalFont carries the record values and the
                    ' small labels, boldFont carries the section headings, and datovy carries the
                    ' title lines and the number caption.
                    Dim normalFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Calibri", System.Drawing.FontStyle.Regular, True)
                    Dim boldFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Calibri", System.Drawing.FontStyle.Bold, True)
                    Dim italicFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Calibri", System.Drawing.FontStyle.Italic, True)

                    Dim serifNormalFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Arial", System.Drawing.FontStyle.Regular, True)
                    Dim serifBoldFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Arial", System.Drawing.FontStyle.Bold, True)

                    Dim condensedBoldFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Consolas", System.Drawing.FontStyle.Bold, True)

                    Dim aTinyFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Verdana", System.Drawing.FontStyle.Bold, True)

                    Dim datovy As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Tahoma", System.Drawing.FontStyle.Bold, True)
                    Dim italic As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Arial", System.Drawing.FontStyle.Italic, True)

                    pdfDoc.Debug = False ' Outputs layout grid by default

                    ' 0.18 mm is the default stroke width. Heavier widths are set further down
                    ' only around particular boxes and are reset to this value right afterwards.
                    Dim PenThinLine As Double = 0.18

                    ' Tisk druheho dilu DPN
                    Dim pdfPage2 As PdfFileWriter.PdfPage = New PdfFileWriter.PdfPage(pdfDoc)
                    ' The page's content object; every DrawText, DrawLine and DrawRectangle in
                    ' this method writes to it.
                    Dim pdfPage2Cont As PdfFileWriter.PdfContents = New PdfFileWriter.PdfContents(pdfPage2)

                    ' Stores the initial graphics state before the stroke colour and line width
                    ' are changed below.
                    pdfPage2Cont.SaveGraphicsState()

                    pdfPage2Cont.SetColorStroking(Color.Black)
                    pdfPage2Cont.SetLineWidth(PenThinLine)

                    'hlavicka
                    With dpnPripravPodani.HlavickaDpn
                        ' The decision number sits at x 149 mm on baseline ZhoraT1(13.5) = 287.5
                        ' mm, inside the box drawn later from 145 to 182 mm by 285.5 to 291.5 mm.
                        pdfPage2Cont.DrawText(boldFont, 9, 149, ZhoraT1(13.5), PdfFileWriter.TextJustify.Left, .CisloRozh)
                    End With

                    With dpnPripravPodani.Pojistenec
                        ' All identity values share baseline ZhoraT1(26.9) = 274.1 mm, inside the
                        ' 4 mm boxes from ZhoraFl1(10) = 273 mm. Each value starts just right of
                        ' its box's left edge. Pri, Jme and Tit pass through Orez with 20, 15 and
                        ' 5, while DatNar and Rc are drawn exactly as stored.
                        pdfPage2Cont.DrawText(normalFont, 8, 9.5, ZhoraT1(26.9), PdfFileWriter.TextJustify.Left, Orez(.Pri, 20, True))
                        pdfPage2Cont.DrawText(normalFont, 8, 38.5, ZhoraT1(26.9), PdfFileWriter.TextJustify.Left, Orez(.Jme, 15, True))
                        pdfPage2Cont.DrawText(normalFont, 8, 59.5, ZhoraT1(26.9), PdfFileWriter.TextJustify.Left, Orez(.Tit, 5, True))
                        pdfPage2Cont.DrawText(normalFont, 8, 68.5, ZhoraT1(26.9), PdfFileWriter.TextJustify.Left, .DatNar)
                        pdfPage2Cont.DrawText(normalFont, 8, 87.0, ZhoraT1(26.9), PdfFileWriter.TextJustify.Left, .Rc)
                        ' Tel goes on the first address row at x 82.5 mm, the column of the
                        ' Telefonní číslo label, not on the identity row.
                        pdfPage2Cont.DrawText(normalFont, 8, 82.5, ZhoraT1(37.5), PdfFileWriter.TextJustify.Left, .Tel)
                    End With

                    With dpnPripravPodani.AdresaMistaPobytu
                        ' The six address values fill two rows, at ZhoraT1(37.5) = 263.5 mm and
                        ' ZhoraT1(44.5) = 256.5 mm. Each lands inside the 4 mm boxes from
                        ' ZhoraFl1(20.5) = 262.5 mm and ZhoraFl1(27.5) = 255.5 mm, at x positions
                        ' just right of the box edges 8.5, 47 and 62.5 mm.
                        pdfPage2Cont.DrawText(normalFont, 8, 10.0, ZhoraT1(37.6), PdfFileWriter.TextJustify.Left, .Uli)
                        pdfPage2Cont.DrawText(normalFont, 8, 48.5, ZhoraT1(37.5), PdfFileWriter.TextJustify.Left, .CisPop)
                        pdfPage2Cont.DrawText(normalFont, 8, 63.5, ZhoraT1(37.5), PdfFileWriter.TextJustify.Left, .Dodat)
                        pdfPage2Cont.DrawText(normalFont, 8, 10.0, ZhoraT1(44.5), PdfFileWriter.TextJustify.Left, .NazObce)
                        pdfPage2Cont.DrawText(normalFont, 8, 48.5, ZhoraT1(44.5), PdfFileWriter.TextJustify.Left, .Psc)
                        pdfPage2Cont.DrawText(normalFont, 8, 64.0, ZhoraT1(44.5), PdfFileWriter.TextJustify.Left, .KodStatu)
                    End With

                    With dpnPripravPodani.Zamestnani
                        ' Section C uses two rows. Nazev and Profese sit at ZhoraT1(54.9) = 246.1
                        ' mm inside the boxes from ZhoraFl1(38) = 245 mm. The nested Adresa values
                        ' sit at ZhoraT1(62.3) = 238.7 mm, one per box of the five-box row from
                        ' ZhoraFl1(45.4) = 237.6 mm.
                        pdfPage2Cont.DrawText(normalFont, 8, 10.0, ZhoraT1(54.9), PdfFileWriter.TextJustify.Left, .Nazev)
                        pdfPage2Cont.DrawText(normalFont, 8, 68.0, ZhoraT1(54.9), PdfFileWriter.TextJustify.Left, .Profese)
                        With .Adresa
                            pdfPage2Cont.DrawText(normalFont, 8, 10.0, ZhoraT1(62.3), PdfFileWriter.TextJustify.Left, .Uli)
                            pdfPage2Cont.DrawText(normalFont, 8, 34, ZhoraT1(62.3), PdfFileWriter.TextJustify.Left, .CisPop)
                            pdfPage2Cont.DrawText(normalFont, 8, 44, ZhoraT1(62.3), PdfFileWriter.TextJustify.Left, .NazObce)
                            pdfPage2Cont.DrawText(normalFont, 8, 73, ZhoraT1(62.3), PdfFileWriter.TextJustify.Left, .Psc)
                            pdfPage2Cont.DrawText(normalFont, 8, 83, ZhoraT1(62.3), PdfFileWriter.TextJustify.Left, .KodStatu)
                        End With

                    End With

                    ' Vkladani udaju o DPN

                    Select Case MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn)

                        ' MyCInt(DilDpn) decides which record parts supply the part D dates. Only
                        ' 1, 3 and 4 are handled, so any other value leaves all four date boxes
                        ' empty. Cases 1 and 4 take the start pair from PracovniNeschopnostZacatek
                        ' and the end pair from PracovniNeschopnostUkonceni.
                        Case 1
                            ' zacatek DPN
                            With dpnPripravPodani.PracovniNeschopnostZacatek
                                ' A date is drawn only when both Je_Text and Platne_Datum accept
                                ' it. An empty or rejected value is skipped without an error, so
                                ' its box stays blank and the rest of the page is still built.
                                If Je_Text(.DatNesOd) Then
                                    If Platne_Datum(.DatNesOd, False, "") Then
                                        ' Convert.ToDateTime parses with the current culture;
                                        ' whatever form the stored value uses, the page always
                                        ' shows it as dd.MM.yyyy.
                                        datP = Convert.ToDateTime(.DatNesOd)
                                        ' Start dates go on baseline ZhoraT1(70) = 231 mm, at x 33
                                        ' and x 72. These land inside the boxes 31–51 mm and 70–90
                                        ' mm, which span ZhoraFl1(53.5) = 229.5 to 234 mm.
                                        pdfPage2Cont.DrawText(normalFont, 8, 33, ZhoraT1(70), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatVys) Then
                                    If (Platne_Datum(.DatVys, False, "")) Then
                                        datP = Convert.ToDateTime(.DatVys)
                                        pdfPage2Cont.DrawText(normalFont, 8, 72, ZhoraT1(70), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If
                            End With

                            ' konec DPN karantena
                            With dpnPripravPodani.PracovniNeschopnostUkonceni
                                If Je_Text(.DatNesDo) Then
                                    If Platne_Datum(.DatNesDo, False, "") Then
                                        datP = Convert.ToDateTime(.DatNesDo)
                                        ' End dates go on baseline ZhoraT1(112.1) = 188.9 mm,
                                        ' inside the boxes from ZhoraFl1(95.5) = 187.5 to 192 mm,
                                        ' again at x 33 and 72.
                                        pdfPage2Cont.DrawText(normalFont, 8, 33.0, ZhoraT1(112.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatVysUkon) Then
                                    If (Platne_Datum(.DatVysUkon, False, "")) Then
                                        datP = Convert.ToDateTime(.DatVysUkon)
                                        pdfPage2Cont.DrawText(normalFont, 8, 72.0, ZhoraT1(112.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If
                            End With

                        ' Case 3 reads all four dates, both start and end, from
                        ' PracovniNeschopnostUkonceni and places them exactly where cases 1 and 4
                        ' do.
                        Case 3

                            ' zacatek DPN
                            With dpnPripravPodani.PracovniNeschopnostUkonceni
                                If Je_Text(.DatNesOd) Then
                                    If Platne_Datum(.DatNesOd, False, "") Then
                                        datP = Convert.ToDateTime(.DatNesOd)
                                        pdfPage2Cont.DrawText(normalFont, 8, 33, ZhoraT1(70), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatVys) Then
                                    If Platne_Datum(.DatVys, False, "") Then
                                        datP = Convert.ToDateTime(.DatVys)
                                        pdfPage2Cont.DrawText(normalFont, 8, 72, ZhoraT1(70), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatNesDo) Then
                                    If Platne_Datum(.DatNesDo, False, "") Then
                                        datP = Convert.ToDateTime(.DatNesDo)
                                        pdfPage2Cont.DrawText(normalFont, 8, 33.0, ZhoraT1(112.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatVysUkon) Then
                                    If Platne_Datum(.DatVysUkon, False, "") Then
                                        datP = Convert.ToDateTime(.DatVysUkon)
                                        pdfPage2Cont.DrawText(normalFont, 8, 72.0, ZhoraT1(112.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If
                            End With

                        ' Draws the same fields at the same positions as case 1.
                        Case 4
                            ' zacatek DPN
                            With dpnPripravPodani.PracovniNeschopnostZacatek
                                If Je_Text(.DatNesOd) Then
                                    If Platne_Datum(.DatNesOd, False, "") Then
                                        datP = Convert.ToDateTime(.DatNesOd)
                                        pdfPage2Cont.DrawText(normalFont, 8, 33, ZhoraT1(70), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatVys) Then
                                    If Platne_Datum(.DatVys, False, "") Then
                                        datP = Convert.ToDateTime(.DatVys)
                                        pdfPage2Cont.DrawText(normalFont, 8, 72, ZhoraT1(70), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If
                            End With
                            With dpnPripravPodani.PracovniNeschopnostUkonceni
                                If Je_Text(.DatNesDo) Then
                                    If Platne_Datum(.DatNesDo, False, "") Then
                                        datP = Convert.ToDateTime(.DatNesDo)
                                        pdfPage2Cont.DrawText(normalFont, 8, 33.0, ZhoraT1(112.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If

                                If Je_Text(.DatVysUkon) Then
                                    If Platne_Datum(.DatVysUkon, False, "") Then
                                        datP = Convert.ToDateTime(.DatVysUkon)
                                        pdfPage2Cont.DrawText(normalFont, 8, 72.0, ZhoraT1(112.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                                    End If
                                End If
                            End With
                    End Select

                    ' Each flag that matches draws an X from two diagonals across a 3 mm checkbox.
                    ' NemUrz must equal the exact string URZ and the other three flags the string
                    ' 1; any other content, empty included, leaves the box unmarked.
                    With dpnPripravPodani.PracovniNeschopnostZacatek.UpresneniNeschopnosti
                        If .NemUrz = "URZ" Then
                            ' ZhoraFl1(59) = 224 and ZhoraFl1(56) = 227, so the two lines run from
                            ' (9, 224) to (12, 227) and from (9, 227) to (12, 224). These are the
                            ' diagonals of the 3 by 3 box drawn later at (9, 224).
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(59), 12, ZhoraFl1(56), PenThinLine)
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(56), 12, ZhoraFl1(59), PenThinLine)
                        End If

                        ' The remaining crosses use ZhoraFl1(66), (70) and (74), that is 217, 213
                        ' and 209 mm. These are the bottoms of the boxes drawn beside the Pracovní
                        ' úraz, jinou osobou and alkohol labels.
                        If .PracUraz = "1" Then
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(66), 12, ZhoraFl1(63), PenThinLine)
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(63), 12, ZhoraFl1(66), PenThinLine)
                        End If

                        If .UrazJOs = "1" Then
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(70), 12, ZhoraFl1(67), PenThinLine)
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(67), 12, ZhoraFl1(70), PenThinLine)
                        End If

                        If .AlkOma = "1" Then
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(74), 12, ZhoraFl1(71), PenThinLine)
                            pdfPage2Cont.DrawLine(9, ZhoraFl1(71), 12, ZhoraFl1(74), PenThinLine)
                        End If
                    End With

                    ' The section E start date gets the same double check as part D. The ten time
                    ' values below are only checked with Je_Text before Convert.ToDateTime, so
                    ' non-empty text that cannot be parsed throws; the outer Catch then returns
                    ' False before CreateFile is reached.
                    With dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky
                        If Je_Text(.DatVychOd) Then
                            If Platne_Datum(.DatVychOd, False, "") Then
                                datP = Convert.ToDateTime(.DatVychOd)
                                ' Drawn at x 20 mm on baseline ZhoraT1(143.1) = 157.9 mm, inside
                                ' the Ode dne box from x 18 to 35 mm and from ZhoraFl1(126) = 157
                                ' to 160.5 mm.
                                pdfPage2Cont.DrawText(normalFont, 8, 20, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                            End If
                        End If

                        ' Times print as HH:mm on the same baseline. Od_(k) lands at x 45 + 32k
                        ' and Do_(k) at x 61 + 32k, so k = 2 gives 109 and 125 mm, inside the
                        ' boxes starting at 106.5 and 122.5 mm.
                        If Je_Text(.VychDen.Od_(0)) Then
                            datP = Convert.ToDateTime(.VychDen.Od_(0))
                            pdfPage2Cont.DrawText(normalFont, 8, 45, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Do_(0)) Then
                            datP = Convert.ToDateTime(.VychDen.Do_(0))
                            pdfPage2Cont.DrawText(normalFont, 8, 61, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Od_(1)) Then
                            datP = Convert.ToDateTime(.VychDen.Od_(1))
                            pdfPage2Cont.DrawText(normalFont, 8, 77, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Do_(1)) Then
                            datP = Convert.ToDateTime(.VychDen.Do_(1))
                            pdfPage2Cont.DrawText(normalFont, 8, 93, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Od_(2)) Then
                            datP = Convert.ToDateTime(.VychDen.Od_(2))
                            pdfPage2Cont.DrawText(normalFont, 8, 109, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Do_(2)) Then
                            datP = Convert.ToDateTime(.VychDen.Do_(2))
                            pdfPage2Cont.DrawText(normalFont, 8, 125, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Od_(3)) Then
                            datP = Convert.ToDateTime(.VychDen.Od_(3))
                            pdfPage2Cont.DrawText(normalFont, 8, 141, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Do_(3)) Then
                            datP = Convert.ToDateTime(.VychDen.Do_(3))
                            pdfPage2Cont.DrawText(normalFont, 8, 157, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Od_(4)) Then
                            datP = Convert.ToDateTime(.VychDen.Od_(4))
                            pdfPage2Cont.DrawText(normalFont, 8, 173, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If

                        If Je_Text(.VychDen.Do_(4)) Then
                            datP = Convert.ToDateTime(.VychDen.Do_(4))
                            pdfPage2Cont.DrawText(normalFont, 8, 189, ZhoraT1(143.1), PdfFileWriter.TextJustify.Left, datP.ToString("HH:mm"))
                        End If
                    End With

                    ' The section F table has seven rows, i = 0 to 6, each placed nasO = i × 4.48
                    ' mm below ZhoraT1(28.4). Row 0 lands at 272.6 mm and row 6 at 301 − 55.28 =
                    ' 245.72 mm, one row inside each gap between the rules drawn later.
                    With dpnPripravPodani.Param
                        Dim nasO As Double

                        For i = 0 To 6
                            ' As with the section E times, DatKon and DatPris are only checked
                            ' with Je_Text before parsing, while TrvDpn is drawn as stored text.
                            If Je_Text(.DatKon(i)) Then
                                nasO = i * 4.48
                                datP = Convert.ToDateTime(.DatKon(i))
                                ' The date of check is drawn at x 108 mm, just right of the
                                ' table's left edge at 106 mm.
                                pdfPage2Cont.DrawText(normalFont, 8, 108, ZhoraT1(28.4 + nasO), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                            End If
                        Next

                        For i = 0 To 6
                            If Je_Text(.TrvDpn(i)) Then
                                nasO = i * 4.48
                                ' Frm1Height serves as the x position here: 127 mm, in the second
                                ' column between the rules at 124 and 143.5 mm.
                                pdfPage2Cont.DrawText(normalFont, 8, Frm1Height, ZhoraT1(28.4 + nasO), PdfFileWriter.TextJustify.Left, .TrvDpn(i))
                            End If
                        Next

                        For i = 0 To 6
                            If Je_Text(.DatPris(i)) Then
                                nasO = i * 4.48
                                datP = Convert.ToDateTime(.DatPris(i))
                                ' Next-check dates go at x 147 mm, in the third column between the
                                ' rules at 143.5 and 163 mm.
                                pdfPage2Cont.DrawText(normalFont, 8, 147, ZhoraT1(28.4 + nasO), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                            End If
                        Next
                    End With

                    ' Vykresleni formulare 1.dilu DPN
                    pdfPage2Cont.DrawRectangle(8, ZhoraFl1(Frm1Height), FrmWidth, Frm1Height, PdfFileWriter.PaintOp.CloseStroke)

                    'vykresleni 1. radku
                    pdfPage2Cont.DrawLine(105, ZhoraFl1(119), 105, ZhoraFl1(0), PenThinLine)
                    ' The outer frame just above spans x 8–202 mm and y 156–283 mm. The vertical
                    ' rule at x 105 splits off the right-hand sections down to ZhoraFl1(119) = 164
                    ' mm. The left-hand rules at ZhoraFl1(10.5), (28), (46) and (89) separate
                    ' sections A, B, C and D.
                    pdfPage2Cont.DrawLine(8, ZhoraFl1(10.5), 105, ZhoraFl1(10.5), PenThinLine)

                    pdfPage2Cont.DrawLine(8, ZhoraFl1(28), 105, ZhoraFl1(28), PenThinLine)

                    pdfPage2Cont.DrawLine(8, ZhoraFl1(46), 105, ZhoraFl1(46), PenThinLine)
                    pdfPage2Cont.DrawLine(8, ZhoraFl1(89), 105, ZhoraFl1(89), PenThinLine)

                    ' This full-width rule at 164 mm closes both halves and leaves the strip from
                    ' 156 to 164 mm for section E across the whole width.
                    pdfPage2Cont.DrawLine(8, ZhoraFl1(119), 202, ZhoraFl1(119), PenThinLine)


                    'Zahlavi
                    pdfPage2Cont.DrawText(datovy, 10, 10, ZhoraT1(13), PdfFileWriter.TextJustify.Left, "Rozhodnutí o dočasné pracovní neschopnosti (DPN)")
                    ' The two title lines sit at ZhoraT1(13) = 288 mm and ZhoraT1(16.5) = 284.5
                    ' mm, above the frame's top edge at 283 mm.
                    pdfPage2Cont.DrawText(datovy, 8, 24, ZhoraT1(16.5), PdfFileWriter.TextJustify.Left, "II. díl - Průkaz práce neschopného pojištěnce")

                    'cislo DPN od
                    pdfPage2Cont.DrawText(datovy, 8, 109, ZhoraT1(14), PdfFileWriter.TextJustify.Left, "Číslo rozhodnutí o DPN")
                    ' The number box is stroked at 0.28 mm and placed in absolute coordinates
                    ' (145, 285.5, 37 by 6) rather than through a helper. The width returns to
                    ' thin straight away because SetLineWidth affects everything stroked after it.
                    pdfPage2Cont.SetLineWidth(0.28)

                    pdfPage2Cont.DrawRectangle(145, 285.5, 37, 6, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.SetLineWidth(PenThinLine)


                    ' A. Identifikace pojisteného
                    pdfPage2Cont.DrawText(boldFont, 8, 9, ZhoraT1(21), PdfFileWriter.TextJustify.Left, "A. Identifikace pojištěnce")
                    pdfPage2Cont.DrawText(boldFont, 8, 9, ZhoraT1(21), PdfFileWriter.TextJustify.Left, "A. Identifikace pojištěnce")
                    pdfPage2Cont.DrawText(boldFont, 8, 9, ZhoraT1(21), PdfFileWriter.TextJustify.Left, "A. Identifikace pojištěnce")
                    ' Labels are size 6 on ZhoraT1(23.5) = 277.5 mm, just above the value boxes
                    ' that span ZhoraFl1(10) = 273 to 277 mm.
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(23.5), PdfFileWriter.TextJustify.Left, "Příjmení")
                    pdfPage2Cont.DrawText(normalFont, 6, 38, ZhoraT1(23.5), PdfFileWriter.TextJustify.Left, "Jméno")
                    pdfPage2Cont.DrawText(normalFont, 6, 59.5, ZhoraT1(23.5), PdfFileWriter.TextJustify.Left, "Titul")

                    pdfPage2Cont.DrawText(normalFont, 6, 67.5, ZhoraT1(23.5), PdfFileWriter.TextJustify.Left, "Datum narození")
                    pdfPage2Cont.DrawText(normalFont, 6, 86, ZhoraT1(23.5), PdfFileWriter.TextJustify.Left, "Rodné číslo")

                    ' rámečky A. Identifikace pojištěnce
                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(10), 28.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    ' The five boxes run left to right with 0.5 mm gaps: 8.5 + 28.5 = 37, so the
                    ' next box starts at 37.5. The last one ends at 85.5 + 19 = 104.5, inside the
                    ' x = 105 rule.
                    pdfPage2Cont.DrawRectangle(37.5, ZhoraFl1(10), 21, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(59, ZhoraFl1(10), 7.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(67, ZhoraFl1(10), 18, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(85.5, ZhoraFl1(10), 19, 4, PdfFileWriter.PaintOp.CloseStroke)


                    'B.Adresa mista pobytu
                    pdfPage2Cont.DrawText(boldFont, 8, 9.0, ZhoraT1(31), PdfFileWriter.TextJustify.Left, "B. Přesná adresa místa pobytu v době DPN (včetně poschodí)")
                    ' Labels at ZhoraT1(34) = 267 mm sit above the first address row of boxes,
                    ' which spans 262.5 to 266.5 mm.
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(34), PdfFileWriter.TextJustify.Left, "Ulice")
                    pdfPage2Cont.DrawText(normalFont, 6, 47.5, ZhoraT1(34), PdfFileWriter.TextJustify.Left, "Číslo domu")
                    pdfPage2Cont.DrawText(normalFont, 6, 63, ZhoraT1(34), PdfFileWriter.TextJustify.Left, "Dod.(např.poschodí)")
                    pdfPage2Cont.DrawText(normalFont, 6, 82, ZhoraT1(34), PdfFileWriter.TextJustify.Left, "Telefonní číslo")

                    ' rámečky B.Adresa mista pobytu
                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(20.5), 38, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(47, ZhoraFl1(20.5), 15, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(62.5, ZhoraFl1(20.5), 18.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(81.5, ZhoraFl1(20.5), 23, 4, PdfFileWriter.PaintOp.CloseStroke)


                    ' Labels at ZhoraT1(41) = 260 mm sit above the second address row of boxes,
                    ' which spans ZhoraFl1(27.5) = 255.5 to 259.5 mm.
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(41), PdfFileWriter.TextJustify.Left, "Obec")
                    pdfPage2Cont.DrawText(normalFont, 6, 47.5, ZhoraT1(41), PdfFileWriter.TextJustify.Left, "PSČ")
                    pdfPage2Cont.DrawText(normalFont, 6, 63, ZhoraT1(41), PdfFileWriter.TextJustify.Left, "Stát")

                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(27.5), 38, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(47, ZhoraFl1(27.5), 15, 4, PdfFileWriter.PaintOp.CloseStroke)
                    ' The state box is 42 mm wide and reaches 104.5 mm, filling the row up to the
                    ' section divider.
                    pdfPage2Cont.DrawRectangle(62.5, ZhoraFl1(27.5), 42, 4, PdfFileWriter.PaintOp.CloseStroke)


                    'C. Název a adresa zaměstnavatele
                    pdfPage2Cont.DrawText(boldFont, 8, 9.0, ZhoraT1(48.5), PdfFileWriter.TextJustify.Left, "C. Název a adresa zaměstnavatele")
                    ' Labels at ZhoraT1(51.2) = 249.8 mm sit above the boxes from ZhoraFl1(38) =
                    ' 245 to 249 mm.
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(51.2), PdfFileWriter.TextJustify.Left, "Název zaměstnavatele")
                    pdfPage2Cont.DrawText(normalFont, 6, 67, ZhoraT1(51.2), PdfFileWriter.TextJustify.Left, "Profese")

                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(38), 57.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(66.5, ZhoraFl1(38), 38, 4, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(58.8), PdfFileWriter.TextJustify.Left, "Ulice")
                    pdfPage2Cont.DrawText(normalFont, 6, 33.5, ZhoraT1(58.8), PdfFileWriter.TextJustify.Left, "Č. domu")
                    pdfPage2Cont.DrawText(normalFont, 6, 43.5, ZhoraT1(58.8), PdfFileWriter.TextJustify.Left, "Obec")
                    pdfPage2Cont.DrawText(normalFont, 6, 72.5, ZhoraT1(58.8), PdfFileWriter.TextJustify.Left, "PSČ")
                    pdfPage2Cont.DrawText(normalFont, 6, 82.5, ZhoraT1(58.8), PdfFileWriter.TextJustify.Left, "Stát")

                    ' Five boxes from ZhoraFl1(45.4) = 237.6 mm, 4 mm high, with x edges matching
                    ' the Ulice, Č. domu, Obec, PSČ and Stát labels drawn just above at 241.2 mm.
                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(45.4), 24, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(33, ZhoraFl1(45.4), 9.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(43, ZhoraFl1(45.4), 28.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(72, ZhoraFl1(45.4), 9.5, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(82, ZhoraFl1(45.4), 22.4, 4, PdfFileWriter.PaintOp.CloseStroke)

                    'D.Údaje o DPN
                    pdfPage2Cont.DrawText(boldFont, 8, 9.0, ZhoraT1(66.5), PdfFileWriter.TextJustify.Left, "D. Údaje o DPN")
                    pdfPage2Cont.DrawText(boldFont, 6.5, 9, ZhoraT1(70), PdfFileWriter.TextJustify.Left, "Neschopen práce od")
                    ' Only the Neschopen práce od box gets the 0.28 mm border. The thin width is
                    ' restored before the Vystaveno dne box, because the width applies to every
                    ' later stroke.
                    pdfPage2Cont.SetLineWidth(0.28)
                    pdfPage2Cont.DrawRectangle(31, ZhoraFl1(53.5), 20, 4.5, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage2Cont.DrawText(normalFont, 6, 55, ZhoraT1(70), PdfFileWriter.TextJustify.Left, "Vystaveno dne")
                    pdfPage2Cont.SetLineWidth(PenThinLine)
                    pdfPage2Cont.DrawRectangle(70, ZhoraFl1(53.5), 20, 4.5, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage2Cont.DrawText(normalFont, 6, 13, ZhoraT1(76.5), PdfFileWriter.TextJustify.Left, "Úraz")
                    ' The four 3 mm checkboxes at ZhoraFl1(59), (66), (70) and (74) are the ones
                    ' the flag crosses above mark.
                    pdfPage2Cont.DrawRectangle(9, ZhoraFl1(59), 3, 3, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(79.7), PdfFileWriter.TextJustify.Left, "Pojištěnec uvádí/Podezření")
                    pdfPage2Cont.DrawText(normalFont, 6, 13, ZhoraT1(83.5), PdfFileWriter.TextJustify.Left, "Pracovní úraz")

                    pdfPage2Cont.DrawRectangle(9, ZhoraFl1(66), 3, 3, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 13, ZhoraT1(87.5), PdfFileWriter.TextJustify.Left, "Úraz zaviněný jinou osobou")

                    pdfPage2Cont.DrawRectangle(9, ZhoraFl1(70), 3, 3, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 13, ZhoraT1(90.2), PdfFileWriter.TextJustify.Left, "Požití alkoholu nebo zneužití omamných nebo")
                    pdfPage2Cont.DrawText(normalFont, 6, 13, ZhoraT1(92.0), PdfFileWriter.TextJustify.Left, "psychotropních látek")

                    pdfPage2Cont.DrawRectangle(9, ZhoraFl1(74), 3, 3, PdfFileWriter.PaintOp.CloseStroke)

                    ' The dotted text line and its caption at ZhoraT1(97) = 204 and ZhoraT1(99) =
                    ' 202 mm mark the area for a stamp and signature; nothing from the record is
                    ' drawn here.
                    pdfPage2Cont.DrawText(normalFont, 5, 54, ZhoraT1(97), PdfFileWriter.TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                    pdfPage2Cont.DrawText(normalFont, 5, 55, ZhoraT1(99), PdfFileWriter.TextJustify.Left, "Razítko poskytovatele zdravotních služeb, podpis ošetřujícho lékaře")


                    pdfPage2Cont.DrawText(normalFont, 5.5, 9, ZhoraT1(101.5), PdfFileWriter.TextJustify.Left, "Písemný souhlas k uznání DPN za více než tři kalendářní dny přede dnem zjištění vydala OSSZ (služební orgán) dne")
                    ' The consent row has two 4 mm boxes from ZhoraFl1(88.4) = 194.6 mm, split at
                    ' x 77. Neither receives a value from the record, and both sit just above the
                    ' section D rule at ZhoraFl1(89) = 194 mm.
                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(88.4), 68, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(77, ZhoraFl1(88.4), 27.5, 4, PdfFileWriter.PaintOp.CloseStroke)

                    'ÚKON DPN

                    pdfPage2Cont.DrawText(boldFont, 6.5, 9, ZhoraT1(112), PdfFileWriter.TextJustify.Left, "Neschopen práce do")

                    ' The same 0.28 mm emphasis applies to the Neschopen práce do box, whose span
                    ' of 187.5 to 192 mm holds the end date drawn earlier at 188.9 mm. The width
                    ' is reset before the Rozhodnuto dne box.
                    pdfPage2Cont.SetLineWidth(0.28)
                    pdfPage2Cont.DrawRectangle(31, ZhoraFl1(95.5), 20, 4.5, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage2Cont.DrawText(normalFont, 6, 54, ZhoraT1(112), PdfFileWriter.TextJustify.Left, "Rozhodnuto dne")
                    pdfPage2Cont.SetLineWidth(PenThinLine)
                    pdfPage2Cont.DrawRectangle(70, ZhoraFl1(95.5), 20, 4.5, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage2Cont.DrawText(normalFont, 5, 54, ZhoraT1(127.3), PdfFileWriter.TextJustify.Left, ". . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . . .")
                    pdfPage2Cont.DrawText(normalFont, 5, 55, ZhoraT1(129.3), PdfFileWriter.TextJustify.Left, "Razítko poskytovatele zdravotních služeb, podpis ošetřujícho lékaře")

                    'Ukončení DPN
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(131.8), PdfFileWriter.TextJustify.Left, "DPN byla ukončena rozhodnutím OSSZ (služebního orgánu)")
                    ' The labels sit above three empty boxes from ZhoraFl1(118.4) = 164.6 mm,
                    ' split at x 70 and 87.5. Their bottoms lie 0.6 mm above the full-width rule
                    ' at 164 mm.
                    pdfPage2Cont.DrawText(normalFont, 6, 70.5, ZhoraT1(131.8), PdfFileWriter.TextJustify.Left, "Ke dni")
                    pdfPage2Cont.DrawText(normalFont, 6, 88, ZhoraT1(131.8), PdfFileWriter.TextJustify.Left, "Rozhodnuto dne")

                    pdfPage2Cont.DrawRectangle(8.5, ZhoraFl1(118.4), 61, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(70, ZhoraFl1(118.4), 17, 4, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawRectangle(87.5, ZhoraFl1(118.4), 17, 4, PdfFileWriter.PaintOp.CloseStroke)

                    ' 0.27 mm stays in force for all eleven section E boxes and is reset to
                    ' PenThinLine after the last one.
                    pdfPage2Cont.SetLineWidth(0.27)

                    'E. Povolené vycházky
                    pdfPage2Cont.DrawText(boldFont, 8, 9.0, ZhoraT1(139.4), PdfFileWriter.TextJustify.Left, "E. Povolené vycházky")
                    pdfPage2Cont.DrawText(normalFont, 6, 9, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Ode dne")
                    ' The Ode dne box spans x 18 to 35 mm and holds the date drawn earlier at x
                    ' 20.
                    pdfPage2Cont.DrawRectangle(18, ZhoraFl1(126), 17, 3.5, PdfFileWriter.PaintOp.CloseStroke)

                    ' Labels and boxes repeat every 16 mm, labels starting at x 39 and boxes at
                    ' 42.5. Each Od_ or Do_ box is 11.5 mm wide, except the Do_ box at 90.5, which
                    ' is 11.
                    pdfPage2Cont.DrawText(normalFont, 6, 39, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Od_")
                    pdfPage2Cont.DrawRectangle(42.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 55, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Do_")
                    pdfPage2Cont.DrawRectangle(58.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 71, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Od_")
                    pdfPage2Cont.DrawRectangle(74.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 87, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Do_")
                    pdfPage2Cont.DrawRectangle(90.5, ZhoraFl1(126), 11, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 103, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Od_")
                    pdfPage2Cont.DrawRectangle(106.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 119, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Do_")
                    pdfPage2Cont.DrawRectangle(122.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 135, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Od_")
                    pdfPage2Cont.DrawRectangle(138.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 151, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Do_")
                    pdfPage2Cont.DrawRectangle(154.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 167, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Od_")
                    pdfPage2Cont.DrawRectangle(170.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 183, ZhoraT1(143), PdfFileWriter.TextJustify.Left, "Do_")
                    pdfPage2Cont.DrawRectangle(186.5, ZhoraFl1(126), 11.5, 3.5, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage2Cont.SetLineWidth(PenThinLine)


                    'Potvrzení ošetřujícího lékaře o trvání DPN
                    pdfPage2Cont.DrawText(boldFont, 7, 106, ZhoraT1(21), PdfFileWriter.TextJustify.Left, "F. Potvrzení ošetřujícího lékaře o trvání DPN")
                    ' The column captions at ZhoraT1(24.5) = 276.5 mm fill the header row between
                    ' the table top at 278.8 mm and the first rule at ZhoraFl1(7.5) = 275.5 mm.
                    pdfPage2Cont.DrawText(normalFont, 6, 108, ZhoraT1(24.5), PdfFileWriter.TextJustify.Left, "Datum kontroly")
                    pdfPage2Cont.DrawText(normalFont, 6, 125.5, ZhoraT1(24.5), PdfFileWriter.TextJustify.Left, "Trvání DPN ke dni")
                    pdfPage2Cont.DrawText(normalFont, 6, 145, ZhoraT1(24.5), PdfFileWriter.TextJustify.Left, "Příští kontrola dne")
                    pdfPage2Cont.DrawText(normalFont, 6, 170, ZhoraT1(24.5), PdfFileWriter.TextJustify.Left, "Podpis ošetřujícího lékaře")


                    ' The table rectangle spans ZhoraFl1(38.7) = 244.3 mm to 278.8 mm. The seven
                    ' rules from 275.5 down to ZhoraFl1(34) = 249 mm leave one header row and
                    ' seven data rows, which the three loops above fill.
                    pdfPage2Cont.DrawRectangle(106, ZhoraFl1(38.7), 95, 34.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(7.5), 201, ZhoraFl1(7.5), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(11.5), 201, ZhoraFl1(11.5), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(16), 201, ZhoraFl1(16), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(20.5), 201, ZhoraFl1(20.5), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(25), 201, ZhoraFl1(25), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(29.5), 201, ZhoraFl1(29.5), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(34), 201, ZhoraFl1(34), PenThinLine)

                    ' Column rules at 124, 143.5 and 163 mm run the full table height. The loop
                    ' texts at x 108, 127 and 147 fall into the first three columns, and the
                    ' signature column stays empty.
                    pdfPage2Cont.DrawLine(124, ZhoraFl1(38.7), 124, ZhoraFl1(4.2), PenThinLine)
                    pdfPage2Cont.DrawLine(143.5, ZhoraFl1(38.7), 143.5, ZhoraFl1(4.2), PenThinLine)
                    pdfPage2Cont.DrawLine(163, ZhoraFl1(38.7), 163, ZhoraFl1(4.2), PenThinLine)

                    ' This rule covers only the right half, 105 to 202 mm, at ZhoraFl1(40) = 243
                    ' mm, and separates section F from section G.
                    pdfPage2Cont.DrawLine(105, ZhoraFl1(40), 202, ZhoraFl1(40), PenThinLine)

                    ' G. Zaznamy lékare a pracovníka OSSZ
                    pdfPage2Cont.DrawText(boldFont, 7, 106, ZhoraT1(61), PdfFileWriter.TextJustify.Left, "G. Záznamy lékaře a pracovníka OSSZ (služebního orgánu)")
                    ' Captions at ZhoraT1(64.7) = 236.3 mm sit in the top row of the table that
                    ' follows.
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(64.7), PdfFileWriter.TextJustify.Left, "Datum kontroly")
                    pdfPage2Cont.DrawText(normalFont, 6, 123.5, ZhoraT1(64.7), PdfFileWriter.TextJustify.Left, "Příští kontrola dne")
                    pdfPage2Cont.DrawText(normalFont, 6, 141, ZhoraT1(64.7), PdfFileWriter.TextJustify.Left, "Podpis lékaře nebo pracovníka OSSZ")
                    pdfPage2Cont.DrawText(normalFont, 6, 182, ZhoraT1(64.7), PdfFileWriter.TextJustify.Left, "Poznámka")

                    ' The G table spans ZhoraFl1(57) = 226 to 238.5 mm. Rules at 235 and 230.5 mm
                    ' and columns at 122.5, 140.5 and 172.5 mm split it into a header row and two
                    ' empty rows; the closing rule at ZhoraFl1(58.3) = 224.7 mm starts section H.
                    pdfPage2Cont.DrawRectangle(106, ZhoraFl1(57), 95, 12.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(48), 201, ZhoraFl1(48), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(52.5), 201, ZhoraFl1(52.5), PenThinLine)
                    pdfPage2Cont.DrawLine(122.5, ZhoraFl1(57), 122.5, ZhoraFl1(44.5), PenThinLine)
                    pdfPage2Cont.DrawLine(140.5, ZhoraFl1(57), 140.5, ZhoraFl1(44.5), PenThinLine)
                    pdfPage2Cont.DrawLine(172.5, ZhoraFl1(57), 172.5, ZhoraFl1(44.5), PenThinLine)
                    pdfPage2Cont.DrawLine(105, ZhoraFl1(58.3), 202, ZhoraFl1(58.3), PenThinLine)

                    ' H. Zaznamy ošetřujících lékaru a poskytovatelu zdravotní péče
                    pdfPage2Cont.DrawText(boldFont, 7, 106, ZhoraT1(79.5), PdfFileWriter.TextJustify.Left, "H. Záznamy ošetřujících lékařů a poskytovatelů zdravotní péče")
                    ' The two-line captions use baselines ZhoraT1(83) = 218 and ZhoraT1(85) = 216
                    ' mm, inside the header row of the table drawn below.
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(83), PdfFileWriter.TextJustify.Left, "Den propuštění")
                    pdfPage2Cont.DrawText(normalFont, 6, 106.5, ZhoraT1(85), PdfFileWriter.TextJustify.Left, "pojištěnce z péče")
                    pdfPage2Cont.DrawText(normalFont, 6, 124.5, ZhoraT1(83), PdfFileWriter.TextJustify.Left, "Předán do dalšího")
                    pdfPage2Cont.DrawText(normalFont, 6, 125, ZhoraT1(85), PdfFileWriter.TextJustify.Left, "ošetřování lékaři")
                    pdfPage2Cont.DrawText(normalFont, 6, 142.3, ZhoraT1(83), PdfFileWriter.TextJustify.Left, "Podpis ošetřujícího")
                    pdfPage2Cont.DrawText(normalFont, 6, 148, ZhoraT1(85), PdfFileWriter.TextJustify.Left, "lékaře")
                    pdfPage2Cont.DrawText(normalFont, 6, 163, ZhoraT1(83), PdfFileWriter.TextJustify.Left, "Den převzetí")
                    pdfPage2Cont.DrawText(normalFont, 6, 160, ZhoraT1(85), PdfFileWriter.TextJustify.Left, "pojištěnce do péče")
                    pdfPage2Cont.DrawText(normalFont, 6, 177.6, ZhoraT1(83), PdfFileWriter.TextJustify.Left, "Podpis ošetřujícího lékaře,")
                    pdfPage2Cont.DrawText(normalFont, 6, 182, ZhoraT1(85), PdfFileWriter.TextJustify.Left, "který převzal péči")

                    ' The first H table spans ZhoraFl1(77.5) = 205.5 to 220 mm, with rules at 215
                    ' and 210.5 mm and four column rules that match the five captions.
                    pdfPage2Cont.DrawRectangle(106, ZhoraFl1(77.5), 95, 14.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(68), 201, ZhoraFl1(68), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(72.5), 201, ZhoraFl1(72.5), PenThinLine)
                    pdfPage2Cont.DrawLine(122.5, ZhoraFl1(77.5), 122.5, ZhoraFl1(63), PenThinLine)
                    pdfPage2Cont.DrawLine(142, ZhoraFl1(77.5), 142, ZhoraFl1(63), PenThinLine)
                    pdfPage2Cont.DrawLine(159, ZhoraFl1(77.5), 159, ZhoraFl1(63), PenThinLine)
                    pdfPage2Cont.DrawLine(177, ZhoraFl1(77.5), 177, ZhoraFl1(63), PenThinLine)
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(98.7), PdfFileWriter.TextJustify.Left, "Lůžková péče od")
                    ' Here too the x position is Frm1Height, 127 mm, the start of the second
                    ' column of the bed-care table.
                    pdfPage2Cont.DrawText(normalFont, 6, Frm1Height, ZhoraT1(98.7), PdfFileWriter.TextJustify.Left, "Podpis ošetřujícího lékaře")
                    pdfPage2Cont.DrawText(normalFont, 6, 154.5, ZhoraT1(98.7), PdfFileWriter.TextJustify.Left, "Lůžková péče do")
                    pdfPage2Cont.DrawText(normalFont, 6, 174.5, ZhoraT1(98.7), PdfFileWriter.TextJustify.Left, "Podpis ošetřujícího lékaře")

                    ' The second H table spans ZhoraFl1(90.5) = 192.5 to 204.5 mm, with its
                    ' captions drawn just above at 202.3 mm and three column rules.
                    pdfPage2Cont.DrawRectangle(106, ZhoraFl1(90.5), 95, 12, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(81.8), 201, ZhoraFl1(81.8), PenThinLine)
                    pdfPage2Cont.DrawLine(106, ZhoraFl1(86), 201, ZhoraFl1(86), PenThinLine)
                    pdfPage2Cont.DrawLine(122.5, ZhoraFl1(90.5), 122.5, ZhoraFl1(78.5), PenThinLine)
                    pdfPage2Cont.DrawLine(152.5, ZhoraFl1(90.5), 152.5, ZhoraFl1(78.5), PenThinLine)
                    pdfPage2Cont.DrawLine(170, ZhoraFl1(90.5), 170, ZhoraFl1(78.5), PenThinLine)

                    ' The box for the place of stay after discharge spans x 131.5 to 201 mm and
                    ' ZhoraFl1(99) = 184 to 191.5 mm. Its two-line label sits at x 106, and the
                    ' rule at ZhoraFl1(100) = 183 mm closes section H.
                    pdfPage2Cont.DrawRectangle(131.5, ZhoraFl1(99), 69.5, 7.5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage2Cont.DrawText(normalFont, 6, 106, ZhoraT1(113), PdfFileWriter.TextJustify.Left, "Místo pobytu pojištěnce po")
                    pdfPage2Cont.DrawText(normalFont, 6, 106, ZhoraT1(115), PdfFileWriter.TextJustify.Left, "propuštění z lůžkové péče")
                    pdfPage2Cont.DrawLine(105, ZhoraFl1(100), 202, ZhoraFl1(100), PenThinLine)


                    pdfPage2Cont.DrawText(boldFont, 6, 107, ZhoraT1(120), PdfFileWriter.TextJustify.Left, "Poučení")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(122), PdfFileWriter.TextJustify.Left, "Nesouhlasí-li pojištěnec s rozhodnutím o vzniku nebo o ukončení DPN, má možnost podat do tří dnů ode")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(124), PdfFileWriter.TextJustify.Left, "dne doručení rozhodnutí návrh na jeho přezkoumání ošetřujícímu lékaři (OL), který rozhodnutí vydal.")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(126), PdfFileWriter.TextJustify.Left, "Pokud OL (poskytovatel zdravotních služeb) návrhu na přezkoumání nevyhoví, předá do pěti pracovních")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(128), PdfFileWriter.TextJustify.Left, "dnů spis s návrhem na přezkoumání příslušnému krajskému úřadu (§ 49 zákona č. 373/2011 Sb., ve")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(130), PdfFileWriter.TextJustify.Left, "znění pozdějších předpisů). Pojištěnec je povinen oznámit příslušné OSSZ (služebnímu orgánu či útvaru)")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(132), PdfFileWriter.TextJustify.Left, "všechny rozhodné skutečnosti, které by měly vliv na poskytování nebo zánik nároku na nemocenské")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(134), PdfFileWriter.TextJustify.Left, "nebo jeho výplatu, a to do 8 dnů ode dne, kdy se o těchto skutečnostech dozvěděl (§ 103 odst. 1 písm.")
                    pdfPage2Cont.DrawText(normalFont, 6, 107, ZhoraT1(136), PdfFileWriter.TextJustify.Left, "b) zákona č. 187/2006 Sb., ve znění pozdějších předpisů).")

                    ' CreateFile writes the finished page to cestaPdf. It runs inside the Using
                    ' block, so the output step after End Using finds a complete file.
                    pdfDoc.CreateFile()

                End Using


                ' A separate Try covers only the output step: a failure while showing, opening or
                ' printing is logged under this method's name and reported as False, even though
                ' the file was written.
                Try

                    ' TiskS 2 starts a process whose file name is the PDF path, then continues
                    ' without waiting, to the Return True after this block.
                    If dpnPripravPodani.Param.TiskS = "2" Then
                        Dim p As New Process
                        p.StartInfo = New ProcessStartInfo(ClassDekl.GCestaTemp + "Rdpn2.pdf")
                        p.Start()
                    ElseIf dpnPripravPodani.Param.TiskS = "1" Then

                        ' TiskS 1 passes the folder, the file name and MyCInt(TypViewer) to
                        ' FormPdfView. ShowDialog blocks until the form is closed, and then Return
                        ' True follows.
                        Dim ZZpravyZiskani As New FormPdfView(ClassDekl.GCestaTemp, "Rdpn2.pdf", MyCInt(dpnPripravPodani.Param.TypViewer))

                        ZZpravyZiskani.FormInit()
                        ZZpravyZiskani.ShowDialog()


                    Else

                        ' Any other TiskS value prints. The current default printer is remembered,
                        ' replaced by Param.PrintName when the names differ, and put back on both
                        ' the success and the failure path below.
                        Dim defaultPrinter As String = MyGetDefaultPrinter()
                        ' UCase on both sides makes the comparison ignore letter case, so a name
                        ' that differs only in case causes no switch and no restore.
                        If UCase(defaultPrinter) <> UCase(dpnPripravPodani.Param.PrintName) Then
                            ' nastavime defaultni tiskarnu
                            Call MySetDefaultPrinter(dpnPripravPodani.Param.PrintName)
                        End If
                        ' Tisk_Pdf reports failure as False rather than by throwing, which is why
                        ' each branch carries its own restore before returning.
                        If Tisk_Pdf(ClassDekl.GCestaTemp + "Rdpn2.pdf", dpnPripravPodani.Param.PrintName) Then
                            ' vratime defaultni tiskarnu zpet
                            If UCase(defaultPrinter) <> UCase(dpnPripravPodani.Param.PrintName) Then
                                ' nastavime defaultni tiskarnu
                                Call MySetDefaultPrinter(defaultPrinter)
                            End If
                            ' The print path leaves the method here, so the Return True after this
                            ' Try is reached only by TiskS 1 and 2.
                            Return True
                        Else
                            ' vratime defaultni tiskarnu zpet
                            If UCase(defaultPrinter) <> UCase(dpnPripravPodani.Param.PrintName) Then
                                ' nastavime defaultni tiskarnu
                                Call MySetDefaultPrinter(defaultPrinter)
                            End If
                            Return False
                        End If

                    End If


                Catch ex As Exception
                    ' Exceptions from any output mode end here, including those from
                    ' MySetDefaultPrinter, FormPdfView and the process start.
                    Call Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRdpn2PdfFile")
                    Return False
                End Try

                ' Reached only after a TiskS 1 or 2 output step finishes without an exception.
                Return True

            Else
                ' The previous file could not be removed, so nothing was drawn or written; the
                ' fixed message is logged under this method's name.
                Call Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreateRdpn2PdfFile")
                Return False

            End If

        Catch ex As Exception
            ' The outer Catch covers fonts, drawing and CreateFile. A parse error from
            ' Convert.ToDateTime or any exception from the PDF library is logged and becomes False
            ' here.
            Call Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreateRdpn2PdfFile")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Writes Ptdpn.pdf, a one-page confirmation that incapacity is continuing, using the same
    ''' sequence as CreateRdpn2PdfFile: remove the old file, draw values, draw the frame, call
    ''' CreateFile, then act on Param.TiskS. Positions use ZhoraT2 for text and ZhoraFl2 or absolute
    ''' values for the frame. Each of the three dates drawn here passes both Je_Text and
    ''' Platne_Datum first.
    ''' </summary>
    Public Function CreatePtdpnPdfFile(ByRef dpnPripravPodani As ClassDpnPripravPodani.TypDpnPripravPodani) As Boolean

        Dim datP As DateTime

        Try


            Dim cestaPdf As String
            ' This file has its own fixed name, so it does not overwrite the file written by the
            ' other method.
            cestaPdf = ClassDekl.GCestaTemp + "Ptdpn.pdf"

            ' The same precondition applies: File_Kill must return True, otherwise the Else branch
            ' at the end logs and returns False before anything is drawn.
            If File_Kill(cestaPdf) Then


                Using pdfDoc As New PdfFileWriter.PdfDocument(PdfFileWriter.PaperType.A4, False, PdfFileWriter.UnitOfMeasure.mm, cestaPdf)

                    Dim normalFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Calibri", System.Drawing.FontStyle.Regular, True)
                    Dim boldFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Calibri", System.Drawing.FontStyle.Bold, True)
                    Dim italicFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Calibri", System.Drawing.FontStyle.Italic, True)

                    Dim serifNormalFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Arial", System.Drawing.FontStyle.Regular, True)
                    Dim serifBoldFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Arial", System.Drawing.FontStyle.Bold, True)

                    Dim condensedBoldFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Consolas", System.Drawing.FontStyle.Bold, True)

                    Dim aTinyFont As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Verdana", System.Drawing.FontStyle.Bold, True)

                    Dim datovy As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Tahoma", System.Drawing.FontStyle.Bold, True)
                    ' hlavicka is the regular-weight companion of datovy. It carries the field
                    ' labels and footnotes, while datovy carries the title, the section headings
                    ' and the ČR and EU marks.
                    Dim hlavicka As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Tahoma", System.Drawing.FontStyle.Regular, True)
                    Dim italic As PdfFileWriter.PdfFont = PdfFileWriter.PdfFont.CreatePdfFont(pdfDoc, "Arial", System.Drawing.FontStyle.Italic, True)

                    pdfDoc.Debug = False ' Outputs layout grid by default

                    Dim PenThinLine As Double = 0.18

                    Dim pdfPage15 As PdfFileWriter.PdfPage = New PdfFileWriter.PdfPage(pdfDoc)
                    ' This is the only page of the document; every later call draws on this
                    ' content object.
                    Dim pdfPage15Cont As PdfFileWriter.PdfContents = New PdfFileWriter.PdfContents(pdfPage15)

                    pdfPage15Cont.SaveGraphicsState()

                    pdfPage15Cont.SetColorStroking(Color.Black)
                    pdfPage15Cont.SetLineWidth(PenThinLine)

                    'hlavicka
                    With dpnPripravPodani.HlavickaDpn
                        ' The decision number is size 11 at x 149 mm on ZhoraT2(30.2) = 266.8 mm,
                        ' inside the absolute box from 145 to 202 mm by 264.5 to 271.5 mm drawn
                        ' later.
                        pdfPage15Cont.DrawText(boldFont, 11, 149, ZhoraT2(30.2), PdfFileWriter.TextJustify.Left, .CisloRozh)
                    End With

                    With dpnPripravPodani.Pojistenec
                        ' Identity values share ZhoraT2(47.6) = 249.4 mm, inside the five boxes
                        ' from ZhoraFl2(15) = 248 to 253 mm. Each x position (11, 73, 124, 148,
                        ' 174) sits just right of a box edge (10, 71, 122, 143, 171). Unlike the
                        ' other form, no value passes through Orez.
                        pdfPage15Cont.DrawText(normalFont, 9, 11, ZhoraT2(47.6), PdfFileWriter.TextJustify.Left, .Pri)
                        pdfPage15Cont.DrawText(normalFont, 9, 73, ZhoraT2(47.6), PdfFileWriter.TextJustify.Left, .Jme)
                        pdfPage15Cont.DrawText(normalFont, 9, 124, ZhoraT2(47.6), PdfFileWriter.TextJustify.Left, .Tit)
                        pdfPage15Cont.DrawText(normalFont, 9, 148, ZhoraT2(47.6), PdfFileWriter.TextJustify.Left, .DatNar)
                        pdfPage15Cont.DrawText(normalFont, 9, 174, ZhoraT2(47.6), PdfFileWriter.TextJustify.Left, .Rc)
                    End With

                    With dpnPripravPodani.PracovniNeschopnostTrvani

                        ' The three dates share x 62 and step down 6 mm: ZhoraT2(61.5), (67.5) and
                        ' (73.5) give 235.5, 229.5 and 223.5 mm. These land inside the boxes at x
                        ' 57.5 whose bottoms are ZhoraFl2(29), (35) and (41), that is 234, 228 and
                        ' 222 mm, each 5 mm high.
                        If Je_Text(.DatVysKeDni) Then
                            If Platne_Datum(.DatVysKeDni, False, "") Then
                                datP = Convert.ToDateTime(.DatVysKeDni)
                                pdfPage15Cont.DrawText(normalFont, 9, 62, ZhoraT2(61.5), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                            End If
                        End If

                        If Je_Text(.DatPravTrvDo) Then
                            If Platne_Datum(.DatPravTrvDo, False, "") Then
                                datP = Convert.ToDateTime(.DatPravTrvDo)
                                pdfPage15Cont.DrawText(normalFont, 9, 62, ZhoraT2(67.5), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                            End If
                        End If

                        If Je_Text(.DatVysPtdpn) Then
                            If Platne_Datum(.DatVysPtdpn, False, "") Then
                                datP = Convert.ToDateTime(.DatVysPtdpn)
                                pdfPage15Cont.DrawText(normalFont, 9, 62, ZhoraT2(73.5), PdfFileWriter.TextJustify.Left, datP.ToString("dd.MM.yyyy"))
                            End If
                        End If

                        With .LekarPotvrdil
                            ' The three identifiers go at ZhoraT2(83.2) = 213.8 mm, inside the 5
                            ' mm boxes from ZhoraFl2(50.5) = 212.5 mm that start at x 10, 57.5 and
                            ' 105.
                            pdfPage15Cont.DrawText(normalFont, 10, 13, ZhoraT2(83.2), PdfFileWriter.TextJustify.Left, .IcoPzs)
                            pdfPage15Cont.DrawText(normalFont, 10, 61, ZhoraT2(83.2), PdfFileWriter.TextJustify.Left, .IczPzs)
                            pdfPage15Cont.DrawText(normalFont, 10, 108, ZhoraT2(83.2), PdfFileWriter.TextJustify.Left, .Icpe)

                            ' The provider name and the doctor's name go at ZhoraT2(92.5) = 204.5
                            ' mm, inside the boxes from ZhoraFl2(60) = 203 mm that start at x 10
                            ' and 105.
                            pdfPage15Cont.DrawText(normalFont, 10, 12, ZhoraT2(92.5), PdfFileWriter.TextJustify.Left, .NazevPzs)
                            pdfPage15Cont.DrawText(normalFont, 10, 107, ZhoraT2(92.5), PdfFileWriter.TextJustify.Left, .JmeLek)
                        End With

                        ' The date printed here is the moment of generation from Now, not a record
                        ' field, so a later reprint shows the reprint day. It sits at ZhoraT2(115)
                        ' = 182 mm, just above the dotted signature line at 180 mm.
                        pdfPage15Cont.DrawText(normalFont, 9, 42, ZhoraT2(115), PdfFileWriter.TextJustify.Left, Now.ToString("dd.MM.yyyy"))

                    End With

                    ' When Eu equals 0, the ČR box from x 87 to 90 is crossed; any other value,
                    ' empty included, crosses the EU box from x 107 to 110. Both boxes span 275 to
                    ' 280 mm in absolute coordinates, drawn below with the same size as the X.
                    If dpnPripravPodani.Param.Eu = "0" Then
                        pdfPage15Cont.DrawLine(87, 275, 90, 280, PenThinLine)
                        pdfPage15Cont.DrawLine(87, 280, 90, 275, PenThinLine)
                    Else
                        pdfPage15Cont.DrawLine(107, 275, 110, 280, PenThinLine)
                        pdfPage15Cont.DrawLine(107, 280, 110, 275, PenThinLine)
                    End If

                    ' The label frame uses a dotted pattern. SetDashLine stays in force for every
                    ' later stroke until it is cleared, which happens right after the label text.
                    pdfPage15Cont.SetLineWidth(0.2)
                    'Evidenční štítek pojištěnce
                    pdfPage15Cont.SetDashLine(New Double() {0.2, 0.5}, 2) 'Dotted line
                    'Inner (Top)
                    pdfPage15Cont.DrawLine(8, 289, 52, 289)
                    'Inner (left)
                    pdfPage15Cont.DrawLine(8, 289.2, 8, 274.8)
                    'Inner (right)
                    pdfPage15Cont.DrawLine(52, 289.2, 52, 274.8)
                    'Inner (bottom)
                    pdfPage15Cont.DrawLine(8, 275, 52, 275)

                    ' The caption at ZhoraT2(16) = 281 mm sits inside the dotted frame, which runs
                    ' from x 8 to 52 mm and from 275 to 289 mm.
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 21, ZhoraT2(16.0), PdfFileWriter.TextJustify.Left, "Evidenční štítek")
                    pdfPage15Cont.SetLineWidth(PenThinLine)
                    ' Clearing the pattern here keeps the ČR and EU boxes, the number box and the
                    ' main frame solid.
                    pdfPage15Cont.SetDashLine(Nothing, 0) 'No dash

                    pdfPage15Cont.DrawRectangle(87, 275, 3, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawText(datovy, 8, 91, ZhoraT2(20.6), PdfFileWriter.TextJustify.Left, "ČR")
                    pdfPage15Cont.DrawRectangle(107, 275, 3, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawText(datovy, 8, 111, ZhoraT2(20.6), PdfFileWriter.TextJustify.Left, "EU")
                    ' The title is size 11 on ZhoraT2(13) = 284 mm; the number caption below it
                    ' sits on ZhoraT2(30) = 267 mm, at the same height as the number box.
                    pdfPage15Cont.DrawText(datovy, 11, 60, ZhoraT2(13), PdfFileWriter.TextJustify.Left, "Potvrzení o trvání dočasné pracovní neschopnosti")
                    pdfPage15Cont.DrawText(datovy, 7.5, 60, ZhoraT2(30), PdfFileWriter.TextJustify.Left, "Číslo rozhodnutí o DPN nebo potvrzení o nařízení karantény")

                    pdfPage15Cont.DrawRectangle(145, 264.5, 57, 7, PdfFileWriter.PaintOp.CloseStroke)


                    ' The main frame spans x 8 to 202 mm and ZhoraFl2(100) = 163 to 263 mm. The
                    ' rules at ZhoraFl2(17), (62) and (89), that is 246, 201 and 174 mm, separate
                    ' section A, section B with the provider rows, the signature strip and the
                    ' footnotes.
                    pdfPage15Cont.DrawRectangle(8, ZhoraFl2(100), FrmWidth, 100, PdfFileWriter.PaintOp.CloseStroke)

                    ' These calls pass no width, so they are stroked with the current width,
                    ' PenThinLine, set above.
                    pdfPage15Cont.DrawLine(8, ZhoraFl2(17), 202, ZhoraFl2(17))
                    pdfPage15Cont.DrawLine(8, ZhoraFl2(62), 202, ZhoraFl2(62))
                    pdfPage15Cont.DrawLine(8, ZhoraFl2(89), 202, ZhoraFl2(89))

                    ' A1
                    pdfPage15Cont.DrawText(datovy, 8.5, 10, ZhoraT2(38), PdfFileWriter.TextJustify.Left, "A. Základní identifikace pojištěnce")
                    ' Labels at ZhoraT2(43.3) = 253.7 mm sit just above the identity boxes, whose
                    ' top is 253 mm.
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 10, ZhoraT2(43.3), PdfFileWriter.TextJustify.Left, "Příjmení")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 71, ZhoraT2(43.3), PdfFileWriter.TextJustify.Left, "Jméno")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 122, ZhoraT2(43.3), PdfFileWriter.TextJustify.Left, "Titul")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 143, ZhoraT2(43.3), PdfFileWriter.TextJustify.Left, "Datum narození")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 171, ZhoraT2(43.3), PdfFileWriter.TextJustify.Left, "Rodné číslo")

                    ' The size 5 marker 1) links the Rodné číslo label to the first footnote at
                    ' the bottom of the frame.
                    pdfPage15Cont.DrawText(hlavicka, 5, 184.5, ZhoraT2(42.3), PdfFileWriter.TextJustify.Left, "1)")

                    ' rámečky A. Identifikace pojištěnce
                    pdfPage15Cont.DrawRectangle(10, ZhoraFl2(15), 60, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(71, ZhoraFl2(15), 50, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(122, ZhoraFl2(15), 20, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(143, ZhoraFl2(15), 27, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(171, ZhoraFl2(15), 29, 5, PdfFileWriter.PaintOp.CloseStroke)

                    'B. Druh dočasné pracovní neschopnosti

                    pdfPage15Cont.DrawText(datovy, 8.5, 10, ZhoraT2(55), PdfFileWriter.TextJustify.Left, "B. Dočasná pracovní neschopnost (DPN)")

                    ' 29 - 0 evaluates to 29, the width in mm of each of the three date boxes at x
                    ' 57.5 to 86.5.
                    pdfPage15Cont.DrawRectangle(57.5, ZhoraFl2(29), 29 - 0, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(57.5, ZhoraFl2(35), 29 - 0, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(57.5, ZhoraFl2(41), 29 - 0, 5, PdfFileWriter.PaintOp.CloseStroke)

                    ' The labels on ZhoraT2(61.4) and (67.5) line up with the first two date
                    ' boxes. The 2) marker at x 88 sits just right of the second box and refers to
                    ' the second footnote.
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 11, ZhoraT2(61.4), PdfFileWriter.TextJustify.Left, "DPN byla uznána ke dni")
                    pdfPage15Cont.DrawText(hlavicka, 5, 88, ZhoraT2(66.5), PdfFileWriter.TextJustify.Left, "2)")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 11, ZhoraT2(67.5), PdfFileWriter.TextJustify.Left, "Pravděpodobná doba trvání DPN do")


                    ' The third row's label is drawn in the bold datovy font, unlike the two
                    ' labels above it.
                    pdfPage15Cont.DrawText(datovy, 7.5, 11, ZhoraT2(73.3), PdfFileWriter.TextJustify.Left, "Vystaveno dne")


                    ' The captions at ZhoraT2(79) = 218 mm sit above the identifier boxes, which
                    ' span 212.5 to 217.5 mm.
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 10, ZhoraT2(79.0), PdfFileWriter.TextJustify.Left, "IČO")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 57.5, ZhoraT2(79.0), PdfFileWriter.TextJustify.Left, "IČZ")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 105, ZhoraT2(79.0), PdfFileWriter.TextJustify.Left, "IČPE")


                    ' rámečky IČO IČZ IČPE
                    pdfPage15Cont.DrawRectangle(10, ZhoraFl2(50.5), 46.5, 5, PdfFileWriter.PaintOp.CloseStroke)
                    ' The boxes are 46.5 mm wide with 1 mm gaps: 10 + 46.5 = 56.5, so the next box
                    ' starts at 57.5, and 57.5 + 46.5 = 104, so the last starts at 105.
                    pdfPage15Cont.DrawRectangle(57.5, ZhoraFl2(50.5), 46.5, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(105, ZhoraFl2(50.5), 46.5, 5, PdfFileWriter.PaintOp.CloseStroke)


                    pdfPage15Cont.DrawText(hlavicka, 7.5, 10, ZhoraT2(88.3), PdfFileWriter.TextJustify.Left, "Název poskytovatele zdravotních služeb")
                    pdfPage15Cont.DrawText(hlavicka, 7.5, 105, ZhoraT2(88.3), PdfFileWriter.TextJustify.Left, "Jméno ošetřujícího lékaře")

                    ' The name boxes split the row at x 104/105 into 94 mm and 95 mm widths,
                    ' ending at x 200, 2 mm inside the frame.
                    pdfPage15Cont.DrawRectangle(10, ZhoraFl2(60), 94, 5, PdfFileWriter.PaintOp.CloseStroke)
                    pdfPage15Cont.DrawRectangle(105, ZhoraFl2(60), 95, 5, PdfFileWriter.PaintOp.CloseStroke)

                    pdfPage15Cont.SetLineWidth(0.2)
                    ' The dotted pattern is switched on again for the signature line at an
                    ' absolute y of 180 mm, between the provider rows and the Datum caption at
                    ' ZhoraT2(120) = 177 mm.
                    pdfPage15Cont.SetDashLine(New Double() {0.2, 0.5}, 2) 'Dotted line
                    pdfPage15Cont.DrawLine(11, 180, 199, 180)


                    pdfPage15Cont.DrawText(hlavicka, 8, 45, ZhoraT2(120), PdfFileWriter.TextJustify.Left, "Datum")
                    pdfPage15Cont.DrawText(hlavicka, 8, 95, ZhoraT2(120), PdfFileWriter.TextJustify.Left, "Razítko poskytovatele zdravotních služeb, jmenovka a podpis ošetřujícího lékaře")


                    pdfPage15Cont.SetLineWidth(PenThinLine)
                    ' The pattern is cleared again so the footnote texts and anything drawn after
                    ' them are not affected.
                    pdfPage15Cont.SetDashLine(Nothing, 0) 'No dash

                    ' The size 5 markers sit 1 mm above the baselines of their size 7 footnote
                    ' texts: ZhoraT2(128) = 169 against ZhoraT2(129) = 168 mm, and 166 against 165
                    ' mm.
                    pdfPage15Cont.DrawText(hlavicka, 5, 10, ZhoraT2(128), PdfFileWriter.TextJustify.Left, "1)")
                    pdfPage15Cont.DrawText(hlavicka, 5, 10, ZhoraT2(131), PdfFileWriter.TextJustify.Left, "2)")

                    pdfPage15Cont.DrawText(hlavicka, 7, 13, ZhoraT2(129), PdfFileWriter.TextJustify.Left, "Není-li rodné číslo přiděleno, uvede se evidenční číslo pojištěnce.")
                    pdfPage15Cont.DrawText(hlavicka, 7, 13, ZhoraT2(132), PdfFileWriter.TextJustify.Left, "Dle Nařízení EP a Rady (ES) 883/2004 a 987/2009")
                    ' Writes the page to cestaPdf inside the Using block, so the output step after
                    ' End Using opens a complete file.
                    pdfDoc.CreateFile()


                End Using


                ' The output step works as in CreateRdpn2PdfFile. TiskS 2 starts a process on
                ' Ptdpn.pdf, 1 opens it in FormPdfView, and any other value prints it with the
                ' temporary default-printer switch.
                Try

                    If dpnPripravPodani.Param.TiskS = "2" Then
                        Dim p As New Process
                        p.StartInfo = New ProcessStartInfo(ClassDekl.GCestaTemp + "Ptdpn.pdf")
                        p.Start()
                    ElseIf dpnPripravPodani.Param.TiskS = "1" Then

                        Dim ZZpravyZiskani As New FormPdfView(ClassDekl.GCestaTemp, "Ptdpn.pdf", MyCInt(dpnPripravPodani.Param.TypViewer))

                        ZZpravyZiskani.FormInit()
                        ZZpravyZiskani.ShowDialog()


                    Else

                        ' The printer the system used before the call is remembered so that it can
                        ' be put back whether or not printing succeeds.
                        Dim defaultPrinter As String = MyGetDefaultPrinter()
                        If UCase(defaultPrinter) <> UCase(dpnPripravPodani.Param.PrintName) Then
                            ' nastavime defaultni tiskarnu
                            Call MySetDefaultPrinter(dpnPripravPodani.Param.PrintName)
                        End If
                        ' Tisk_Pdf never throws, so both branches below run the restore. The
                        ' comparison again ignores letter case, so no switch and no restore happen
                        ' when the names differ only in case.
                        If Tisk_Pdf(ClassDekl.GCestaTemp + "Ptdpn.pdf", dpnPripravPodani.Param.PrintName) Then
                            ' vratime defaultni tiskarnu zpet
                            If UCase(defaultPrinter) <> UCase(dpnPripravPodani.Param.PrintName) Then
                                ' nastavime defaultni tiskarnu
                                Call MySetDefaultPrinter(defaultPrinter)
                            End If
                            Return True
                        Else
                            ' vratime defaultni tiskarnu zpet
                            If UCase(defaultPrinter) <> UCase(dpnPripravPodani.Param.PrintName) Then
                                ' nastavime defaultni tiskarnu
                                Call MySetDefaultPrinter(defaultPrinter)
                            End If
                            Return False
                        End If

                    End If


                Catch ex As Exception
                    ' Exceptions from viewing, starting a process or switching printers are logged
                    ' here and reported as False.
                    Call Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePtdpnPdfFile")
                    Return False
                End Try


                ' Reached only after a TiskS 1 or 2 output step completes; the print path has
                ' already returned.
                Return True

            Else
                ' The previous file could not be removed, so nothing was drawn or written for this
                ' form.
                Call Zapis_Chyby_do_Tisk_TMP("Nepodařilo se vymazat PDF soubory!", "CreatePtdpnPdfFile")
                Return False

            End If

        Catch ex As Exception
            ' The outer Catch covers fonts, drawing and CreateFile; any exception from them is
            ' logged under this method's name and becomes False.
            Call Zapis_Chyby_do_Tisk_TMP(ex.Message, "CreatePtdpnPdfFile")
            Return False

        End Try

    End Function
End Class
End Namespace
