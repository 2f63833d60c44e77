' Registers a sale with the Czech EET service and prints the resulting receipt. All receipt data
' sits in the GTypEet structure, which is passed ByRef from step to step. Send_EET fills it with
' sample values (unless ZVb6 is set), writes it to EET.tmp, reads it back and validates it.
' Send_EET_to_MFCR then builds and signs the request with openeet_lite, posts it, parses the SOAP
' reply into OdpovedEet and records the outcome in Answer.tmp. Printing goes through
' Tisk_Dokladu_EET, which copies the receipt and the copy count into shared fields because the
' PrintPage handler receives only event arguments.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Linq
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams

Namespace Eet
''' <summary>
''' Every member is Shared, so the print state below is process-wide. One receipt must finish
''' printing before another print starts, or the second will overwrite _eetTisk and GPocKopii.
''' </summary>
Public Class ClassEet
    Private Const GPocetDph As Integer = 3
    ''' <summary>
    ''' Copy of the receipt being printed, set by Tisk_Dokladu_EET before printing starts.
    ''' Print_PrintPage reads it because a PrintPage handler gets no receipt argument. Assigning a
    ''' structure copies only the reference to its PolozkaEet array, so the copy and the caller
    ''' share the same item entries.
    ''' </summary>
    Private Shared _eetTisk As GTypEet
    ''' <summary>
    ''' Remaining page count for the current print job. Tisk_Dokladu_EET loads it from
    ''' ParamEet.PocKopii, and Print_PrintPage decrements it after each page, asking for another
    ''' page while it is above 1.
    ''' </summary>
    Public Shared GPocKopii As Integer = 0

    Private Shared _pocNaList As Integer = 0
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger
    ''' <summary>
    ''' Per-send values derived in Send_EET_to_MFCR: a fresh message GUID, the send time, and the
    ''' text flags and mode of GTypEet converted to the Boolean and Integer forms the request
    ''' builder takes.
    ''' </summary>
    Public Structure PomEet
        Dim Guid As String
        Dim DatOdesl As DateTime
        Dim PrvniZaslani As Boolean
        Dim Overeni As Boolean
        Dim Rezim As Integer
    End Structure
    ''' <summary>
    ''' One whole receipt: supplier, customer, EET header flags, sales totals, line items, print
    ''' options and the service's reply. The fill, file, check, send and print steps each read or
    ''' update parts of it through ByRef parameters.
    ''' </summary>
    Public Structure GTypEet
        ''' <summary>
        ''' Serial number passed to FindCertificateBySerialNumber to pick the signing certificate.
        ''' Kontrola_Naplneni_EET rejects a receipt without it.
        ''' </summary>
        Dim EetCertSn As String
        Dim DodavatelEet As TypDodavatelEet
        Dim OdberatelEet As TypOdberatelEet
        Dim HlavickaEet As TypHlavickaEet
        Dim DataEet As TypDataEet
        ''' <summary>
        ''' Number of used entries in PolozkaEet. Loops run from 0 to PocPolEet - 1, while ReDim
        ''' PolozkaEet(PocPolEet) in the loaders allocates one slot more than that.
        ''' </summary>
        Dim PocPolEet As Integer
        Dim PolozkaEet() As TypPolozkyEet
        Dim ParamEet As TypParamEet
        Dim OdpovedEet As TypOdpovedEet
    End Structure

    Public Structure TypDodavatelEet
        Dim LekFir As String
        Dim Ico As String
        Dim Dic As String
        Dim Uli As String
        Dim Cp As String
        Dim Mis As String
        Dim Psc As String
        Dim Vys As String
    End Structure

    Public Structure TypOdberatelEet
        Dim Rc As String
        Dim Pri As String
        Dim Jme As String
        Dim Tit As String
        Dim Uli As String
        Dim Cp As String
        Dim Mis As String
        Dim Psc As String
        Dim Poj As String
    End Structure

    ''' <summary>
    ''' Text flags. Kontrola_Naplneni_EET maps empty or "0" to "0" and any other text to "1".
    ''' Send_EET_to_MFCR treats only "1" as true.
    ''' </summary>
    Public Structure TypHlavickaEet
        Dim PrvniZaslani As String
        Dim Overeni As String
    End Structure

    ''' <summary>
    ''' Sales data sent to EET. Amounts are Decimal here and become Double only when handed to the
    ''' request builder. Print_PrintPage labels slots 1, 2 and 3 as the 21, 15 and 10 percent rates.
    ''' </summary>
    Public Structure TypDataEet
        Dim DicPopl As String
        Dim DicPoverujiciho As String
        Dim IdProvoz As String
        Dim IdPokl As String
        Dim PoradCis As String
        Dim DatTrzby As String
        Dim CelkTrzba As Decimal
        Dim ZaklNepodlDph As Decimal
        Dim ZaklDan1 As Decimal
        Dim Dan1 As Decimal
        Dim ZaklDan2 As Decimal
        Dim Dan2 As Decimal
        Dim ZaklDan3 As Decimal
        Dim Dan3 As Decimal
        Dim CestSluz As Decimal
        Dim PouzitZboz1 As Decimal
        Dim PouzitZboz2 As Decimal
        Dim PouzitZboz3 As Decimal
        Dim UrcenoCerpZuct As Decimal
        Dim CerpZuct As Decimal
        ''' <summary>
        ''' "0" is sent as mode 0 and any other value as mode 1. The receipt footer prints "běžný"
        ''' for "0" and "zjednodušený" otherwise.
        ''' </summary>
        Dim Rezim As String
    End Structure

    ''' <summary>
    ''' One receipt line. JCenasDph, Dph, Mnozstvi and PolCelkem are printed exactly as given;
    ''' nothing in this class derives PolCelkem from price and quantity.
    ''' </summary>
    Public Structure TypPolozkyEet
        Dim NazPol As String
        Dim JCenasDph As Decimal
        Dim Dph As Decimal
        Dim SazbaDph As Integer
        Dim Mnozstvi As Decimal
        Dim PolCelkem As Decimal
    End Structure

    ''' <summary>
    ''' Print and dispatch options, kept as text because they travel through EET.tmp one line each.
    ''' </summary>
    Public Structure TypParamEet
        ''' <summary>
        ''' "3" or "6" prints without contacting EET. "0" or "2" sends first and prints only after
        ''' an accepted or verified reply. Any other value sends without printing.
        ''' </summary>
        Dim CoTiskDokl As String
        ''' <summary>
        ''' "1" opens the FormTiskEet preview dialog; any other value prints straight to PrintName.
        ''' </summary>
        Dim TiskS As String
        Dim PrintName As String
        Dim TypViewer As String
        ''' <summary>
        ''' Receipts per A4 sheet, 1 or 2. Kontrola_Naplneni_EET forces any other value to "1", and
        ''' Print_PrintPage draws the second receipt in the lower half of the sheet.
        ''' </summary>
        Dim PocNaList As String
        ''' <summary>
        ''' Number of printed pages, each with the same content. Both 0 and 1 give a single page.
        ''' </summary>
        Dim PocKopii As String
    End Structure

    ''' <summary>
    ''' Fields filled from the SOAP reply. Vysledek is set by this code to "NOERRORS" or "CHYBA"
    ''' rather than read from the reply, and both dates are rewritten as dd.MM.yyyy HH:mm:ss.
    ''' </summary>
    Public Structure TypOdpovedEet
        Dim Vysledek As String
        Dim UuidZpravy As String
        Dim DatPrij As String
        Dim DatOdmit As String
        Dim Bkp As String
        Dim Fik As String
        Dim KodVarov As String
        Dim Varovani As String
        Dim KodChyby As String
        Dim Chyba As String
    End Structure

    ''' <summary>
    ''' Shortens an item name from the right, one character at a time, until its measured width in
    ''' inFont fits inNakolik. The result is the longest prefix that fits. If no prefix fits,
    ''' Substring on the empty text raises, and the catch returns the text as it stands.
    ''' </summary>
    Private Shared Function Zkrat_Polozku(e As PrintPageEventArgs, inPolozka As String, inNakolik As Integer, inFont As Font) As String
        Dim uPolozka As String = inPolozka

        Try
            Dim nrSize As SizeF = e.Graphics.MeasureString(uPolozka, inFont)
            ' The width is measured again after every cut because glyph widths differ, so the
            ' number of characters removed depends on which letters are dropped.
            Do While nrSize.Width > inNakolik
                uPolozka = uPolozka.Substring(0, uPolozka.Length - 1)
                nrSize = e.Graphics.MeasureString(uPolozka, inFont)
            Loop
            Zkrat_Polozku = uPolozka
        Catch ex As System.Exception
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Zkrat_Polozku ...")
            Zkrat_Polozku = uPolozka
        End Try
    End Function

    ''' <summary>
    ''' Draws one page holding one or two receipts (ParamEet.PocNaList) on the top and bottom halves
    ''' of an A4 sheet. Each receipt is a framed box with supplier and customer blocks, an item
    ''' table, a VAT summary, the total and the EET identifiers. It reads only the shared _eetTisk,
    ''' then uses GPocKopii to decide whether another identical page follows.
    ''' </summary>
    Private Shared Sub Print_PrintPage(sender As Object, e As PrintPageEventArgs)
        ' With right-to-left direction, the X passed to DrawString becomes the right edge of the
        ' text, so every amount drawn with sf is right-aligned at that X.
        Dim sf As New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim txtUdaje As String = ""
        Dim fMale As New Font("Arial", 7, FontStyle.Regular)
        Dim fMalePlus As New Font("Arial", 8, FontStyle.Regular)
        Dim fZaklPlus As New Font("Arial", 9, FontStyle.Bold)
        Dim fStr10B As New Font("Arial", 10, FontStyle.Bold)
        Dim fKostra As New Font("Arial", 11, FontStyle.Bold)
        Dim fMaleCur As New Font("Arial", 8, FontStyle.Italic)
        Dim fZaklCur As New Font("Arial", 9, FontStyle.Italic)

        ' Pen widths 1/2 and 1/10 are in page units (hundredths of an inch by default), giving the
        ' box frame and the thinner table rules. pDiler draws the dotted cut line between the two
        ' halves.
        Dim pNet As New Pen(Color.Black, 1 / 2)
        Dim pNet0 As New Pen(Color.Black, 1 / 10)
        Dim pDiler As New Pen(Color.Black, 1 / 2)
        pDiler.DashStyle = Drawing.Drawing2D.DashStyle.Dot

        Try

            ' PreparePrintDocument sets OriginAtMargins, so (0,0) is the top-left margin corner
            ' and MarginBounds.X and Y equal the 50-unit margins. The names rectWidth and
            ' rectHeight hold those margin sizes.
            Dim rectWidth As Integer = e.MarginBounds.X
            Dim rectHeight As Integer = e.MarginBounds.Y
            Dim printWidth As Integer = e.MarginBounds.Width
            ' Height available to one half-sheet receipt. On A4 at 100 units per inch,
            ' MarginBounds.Height = 1169 - 100 = 1069; 1069 \ 2 = 534; minus the 50 top margin
            ' gives 484.
            Dim printHeight As Integer = (e.MarginBounds.Height \ 2) - rectHeight

            e.Graphics.Clear(Color.White)

            Dim i, x, a, r, poz, vyska As Integer

            With _eetTisk
                ' Kontrola_Naplneni_EET normalises PocNaList to "1" or "2", so the loop draws one
                ' or two receipts on the same page.
                For i = 1 To MyCInt(.ParamEet.PocNaList)

                    ' The first receipt starts at the margin origin, with its title 18 units above
                    ' the box. On A4 the second starts at r = 2*50 + 484 - 11 = 573, just below
                    ' the dotted divider drawn at 50 + 484 - 6 = 528.
                    If i = 1 Then
                        ' první polovina listu
                        e.Graphics.DrawString("Účtenka - příjmový doklad", fKostra, Brushes.Black, 0, 0 - 18)
                        e.Graphics.DrawString(.DataEet.PoradCis.ToString, fKostra, Brushes.Black, printWidth, 0 - 18, sf)
                        r = 0
                    Else
                        ' druhá polovina listu
                        e.Graphics.DrawString("Účtenka - příjmový doklad", fKostra, Brushes.Black, 0, 2 * rectHeight + printHeight - 33)
                        e.Graphics.DrawString(.DataEet.PoradCis.ToString, fKostra, Brushes.Black, printWidth, 2 * rectHeight + printHeight - 33, sf)
                        r = 2 * rectHeight + printHeight - 11
                    End If

                    ' The box height grows with the item count. 0 items reserve no rows, 1 to 5
                    ' items reserve five 13-unit rows (65), and more items reserve one row each;
                    ' for 15 items vyska = 195.
                    If .PocPolEet >= 1 And .PocPolEet <= 5 Then
                        vyska = 5
                    Else
                        vyska = .PocPolEet
                    End If
                    vyska = vyska * 13

                    ' a is the box height: half the margin height minus (300 less the item rows).
                    ' On A4, 3 items give 534 - (300 - 65) = 299, and 15 items give 534 - (300 -
                    ' 195) = 429.
                    a = (e.MarginBounds.Height \ 2) - (300 - vyska)
                    x = r
                    e.Graphics.DrawLine(pNet, 0, x, 0 + printWidth, x)         'top
                    e.Graphics.DrawLine(pNet, 0, x, 0, x + a)               'left
                    e.Graphics.DrawLine(pNet, printWidth, x, printWidth, x + a)  'prawo
                    e.Graphics.DrawLine(pNet, 0, x + a, printWidth, x + a)            'dole

                    ' The vertical divider splits the top 95 units into a supplier column (left)
                    ' and a customer column (right); the horizontal line at 95 closes that block.
                    e.Graphics.DrawLine(pNet, printWidth \ 2, x, printWidth \ 2, x + 95)            ' Levý a pravý' svislý

                    e.Graphics.DrawLine(pNet, 0, x + 95, printWidth, x + 95)            'Vodorovný

                    ' Rule under the item table headings. The headings sit at r + 102 and the
                    ' first item at r + 124, after the x increments below.
                    e.Graphics.DrawLine(pNet0, 0 + 8, x + 118, printWidth - 8, x + 118)

                    ' Rule under the last item row. Items span r + 124 to r + 124 + 13 * count,
                    ' which stays above r + vyska + 130 because vyska is at least 13 * count for 1
                    ' to 5 items and equals it above that.
                    e.Graphics.DrawLine(pNet0, 0 + 8, x + vyska + 130, printWidth - 8, x + vyska + 130)
                    e.Graphics.DrawString("Uhrazeno  Kč:", fZaklPlus, Brushes.Black, printWidth - 210, x + vyska + 136)
                    ' The paid total is rounded to whole crowns, with halves rounded away from
                    ' zero, before N2 formatting. So 18796950.5 prints as 18,796,951.00, with the
                    ' group separator of the current culture.
                    e.Graphics.DrawString(Decimal.Round(.DataEet.CelkTrzba, 0, MidpointRounding.AwayFromZero).ToString("N2"), fStr10B, Brushes.Black, printWidth - 9, x + vyska + 135, sf)
                    Dim a1 As Integer = 10
                    Dim a2 As Integer = 160
                    Dim a3 As Integer = 270
                    Dim a4 As Integer = 370
                    ' The VAT summary appears only for a supplier with a DIČ and a positive base
                    ' in at least one slot. Each filled slot adds a 13-unit row under the header
                    ' at vyska + 132, so the rows stack without gaps when, for example, slot 1 is
                    ' zero.
                    If (.DataEet.ZaklDan1 > 0 Or .DataEet.ZaklDan2 > 0 Or .DataEet.ZaklDan3 > 0) And Je_Text(.DodavatelEet.Dic) Then
                        e.Graphics.DrawString("Daň %", fMalePlus, Brushes.Black, a1, x + vyska + 132)
                        e.Graphics.DrawString("Brutto", fMalePlus, Brushes.Black, 160, x + vyska + 132, sf)
                        e.Graphics.DrawString("Netto", fMalePlus, Brushes.Black, 270, x + vyska + 132, sf)
                        e.Graphics.DrawString("Daň", fMalePlus, Brushes.Black, 370, x + vyska + 132, sf)
                        poz = 132
                        If .DataEet.ZaklDan1 > 0 Then
                            poz += 13
                            e.Graphics.DrawString("21", fMalePlus, Brushes.Black, a1, x + vyska + poz)
                            ' The Brutto column is base plus tax: for the sample slot 1,
                            ' 1114744.63 + 234096.37 = 1348841.00.
                            e.Graphics.DrawString((.DataEet.ZaklDan1 + .DataEet.Dan1).ToString("N2"), fMalePlus, Brushes.Black, a2, x + vyska + poz, sf)
                            e.Graphics.DrawString((.DataEet.ZaklDan1).ToString("N2"), fMalePlus, Brushes.Black, a3, x + vyska + poz, sf)
                            e.Graphics.DrawString((.DataEet.Dan1).ToString("N2"), fMalePlus, Brushes.Black, a4, x + vyska + poz, sf)
                        End If


                        ' Slots 2 and 3 are labelled 15 and 10 whatever the SazbaDph values on the
                        ' individual items are.
                        If .DataEet.ZaklDan2 > 0 Then
                            poz += 13
                            e.Graphics.DrawString("15", fMalePlus, Brushes.Black, a1, x + vyska + poz)
                            e.Graphics.DrawString((.DataEet.ZaklDan2 + .DataEet.Dan2).ToString("N2"), fMalePlus, Brushes.Black, a2, x + vyska + poz, sf)
                            e.Graphics.DrawString((.DataEet.ZaklDan2).ToString("N2"), fMalePlus, Brushes.Black, a3, x + vyska + poz, sf)
                            e.Graphics.DrawString((.DataEet.Dan2).ToString("N2"), fMalePlus, Brushes.Black, a4, x + vyska + poz, sf)
                        End If

                        If .DataEet.ZaklDan3 > 0 Then
                            poz += 13
                            e.Graphics.DrawString("10", fMalePlus, Brushes.Black, a1, x + vyska + poz)
                            e.Graphics.DrawString((.DataEet.ZaklDan3 + .DataEet.Dan3).ToString("N2"), fMalePlus, Brushes.Black, a2, x + vyska + poz, sf)
                            e.Graphics.DrawString((.DataEet.ZaklDan3).ToString("N2"), fMalePlus, Brushes.Black, a3, x + vyska + poz, sf)
                            e.Graphics.DrawString((.DataEet.Dan3).ToString("N2"), fMalePlus, Brushes.Black, a4, x + vyska + poz, sf)
                        End If

                    End If

                    ' From here x walks down the box from r: +4 labels, +18 names, +15 street, +15
                    ' postcode and town, +22 identifiers, +28 column headings, +22 first item.
                    x += 4
                    e.Graphics.DrawString("Dodavatel:", fZaklCur, Brushes.Black, 10, x)
                    e.Graphics.DrawString("Odběratel:", fZaklCur, Brushes.Black, printWidth \ 2 + 10, x)

                    x += 18
                    e.Graphics.DrawString(.DodavatelEet.LekFir, fStr10B, Brushes.Black, 10, x)
                    If Je_Text(.OdberatelEet.Tit) Then
                        e.Graphics.DrawString(.OdberatelEet.Tit & " " & .OdberatelEet.Pri & " " & .OdberatelEet.Jme, fStr10B, Brushes.Black, printWidth \ 2 + 10, x)
                    Else
                        e.Graphics.DrawString(.OdberatelEet.Pri & " " & .OdberatelEet.Jme, fStr10B, Brushes.Black, printWidth \ 2 + 10, x)
                    End If
                    x += 15
                    e.Graphics.DrawString(.DodavatelEet.Uli & "  " & .DodavatelEet.Cp, fStr10B, Brushes.Black, 10, x)
                    e.Graphics.DrawString(.OdberatelEet.Uli & "  " & .OdberatelEet.Cp, fStr10B, Brushes.Black, printWidth \ 2 + 10, x)
                    x += 15
                    ' A five-character postcode is split 3 + 2, so "12345" prints as "123 45"
                    ' before the town. Any other length prints the town alone and drops the
                    ' postcode.
                    If Len(.DodavatelEet.Psc) = 5 Then
                        e.Graphics.DrawString(.DodavatelEet.Psc.Substring(0, 3) & " " & .DodavatelEet.Psc.Substring(3, 2) & "   " & .DodavatelEet.Mis, fStr10B, Brushes.Black, 10, x)
                    Else
                        e.Graphics.DrawString(.DodavatelEet.Mis, fStr10B, Brushes.Black, 10, x)
                    End If
                    If Len(.OdberatelEet.Psc) = 5 Then
                        e.Graphics.DrawString(.OdberatelEet.Psc.Substring(0, 3) & " " & .OdberatelEet.Psc.Substring(3, 2) & "   " & .OdberatelEet.Mis, fStr10B, Brushes.Black, printWidth \ 2 + 10, x)
                    Else
                        e.Graphics.DrawString(.OdberatelEet.Mis, fStr10B, Brushes.Black, printWidth \ 2 + 10, x)
                    End If

                    x += 22
                    e.Graphics.DrawString("IČ:", fZaklCur, Brushes.Black, 10, x)
                    e.Graphics.DrawString("ČP:", fZaklCur, Brushes.Black, printWidth \ 2 + 10, x)
                    e.Graphics.DrawString(.DodavatelEet.Ico, fZaklPlus, Brushes.Black, 30, x)
                    e.Graphics.DrawString(.OdberatelEet.Rc, fZaklPlus, Brushes.Black, printWidth \ 2 + 35, x)
                    ' Without a supplier DIČ the receipt states the supplier is not a VAT payer.
                    ' The same Je_Text(Dic) test also chooses between the VAT and non-VAT column
                    ' layouts below.
                    If Je_Text(.DodavatelEet.Dic) Then
                        e.Graphics.DrawString("DIČ:", fZaklCur, Brushes.Black, 100, x)
                        e.Graphics.DrawString(.DodavatelEet.Dic, fZaklPlus, Brushes.Black, 128, x)
                    Else
                        e.Graphics.DrawString("Není plátcem DPH", fZaklCur, Brushes.Black, 100, x)
                    End If
                    e.Graphics.DrawString("ZP:", fZaklCur, Brushes.Black, printWidth \ 2 + 130, x)
                    e.Graphics.DrawString(.OdberatelEet.Poj, fZaklPlus, Brushes.Black, printWidth \ 2 + 155, x)


                    x += 28
                    ' The VAT layout has five columns with right edges at printWidth - 245, - 160,
                    ' - 90 and - 9. The non-VAT layout drops the Dph column and moves Počet and
                    ' J.cena to - 170 and - 90.
                    If Je_Text(.DodavatelEet.Dic) Then
                        ' položky DPH
                        e.Graphics.DrawString("Položka", fMaleCur, Brushes.Black, 10, x)
                        e.Graphics.DrawString("Počet", fMaleCur, Brushes.Black, printWidth - 245, x, sf)
                        e.Graphics.DrawString("J.cena", fMaleCur, Brushes.Black, printWidth - 160, x, sf)
                        e.Graphics.DrawString("Dph", fMaleCur, Brushes.Black, printWidth - 90, x, sf)
                        e.Graphics.DrawString("Celkem", fMaleCur, Brushes.Black, printWidth - 9, x, sf)
                    Else
                        ' položky bez DPH
                        e.Graphics.DrawString("Položka", fMaleCur, Brushes.Black, 10, x)
                        e.Graphics.DrawString("Počet", fMaleCur, Brushes.Black, printWidth - 170, x, sf)
                        e.Graphics.DrawString("J.cena", fMaleCur, Brushes.Black, printWidth - 90, x, sf)
                        e.Graphics.DrawString("Celkem", fMaleCur, Brushes.Black, printWidth - 9, x, sf)
                    End If


                    x += 22

                    Dim f As SizeF
                    ' Items 0 to PocPolEet - 1 are drawn 13 units apart; with no items the loop
                    ' body never runs.
                    For p = 0 To .PocPolEet - 1
                        f = e.Graphics.MeasureString(.PolozkaEet(p).NazPol, fMalePlus)
                        If Je_Text(.DodavatelEet.Dic) Then
                            ' A name wider than the space left of the numeric columns is cut by
                            ' Zkrat_Polozku and written back into the shared item array. Later
                            ' receipts on the page and later pages therefore measure the already
                            ' shortened name.
                            If f.Width > (printWidth - 300) Then .PolozkaEet(p).NazPol = Zkrat_Polozku(e, .PolozkaEet(p).NazPol, printWidth - 300, fMalePlus)
                            ' položky DPH
                            e.Graphics.DrawString(.PolozkaEet(p).NazPol, fMalePlus, Brushes.Black, 10, x)
                            e.Graphics.DrawString(.PolozkaEet(p).Mnozstvi.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 245, x, sf)
                            e.Graphics.DrawString(.PolozkaEet(p).JCenasDph.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 160, x, sf)
                            e.Graphics.DrawString(.PolozkaEet(p).Dph.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 90, x, sf)
                            e.Graphics.DrawString(.PolozkaEet(p).PolCelkem.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 9, x, sf)
                        Else
                            ' The non-VAT layout leaves 70 units more room for the name
                            ' (printWidth - 230 instead of - 300) because the Dph column is
                            ' absent.
                            If f.Width > (printWidth - 230) Then .PolozkaEet(p).NazPol = Zkrat_Polozku(e, .PolozkaEet(p).NazPol, printWidth - 230, fMalePlus)
                            ' položky bez DPH
                            e.Graphics.DrawString(.PolozkaEet(p).NazPol, fMalePlus, Brushes.Black, 10, x)
                            e.Graphics.DrawString(.PolozkaEet(p).Mnozstvi.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 170, x, sf)
                            e.Graphics.DrawString(.PolozkaEet(p).JCenasDph.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 90, x, sf)
                            e.Graphics.DrawString(.PolozkaEet(p).PolCelkem.ToString("n2"), fMalePlus, Brushes.Black, printWidth - 9, x, sf)
                        End If
                        x += 13
                    Next
                    ' The footer is placed from the bottom of the box, not from the last item. It
                    ' starts 44 units above r + a, and its last line (BKP) ends 30 units below the
                    ' frame.
                    x = r + a - 44
                    ' vystavil

                    e.Graphics.DrawString("Datum vystavení:", fZaklCur, Brushes.Black, 10, x)
                    ' The issue date is the moment of printing, not DatTrzby.
                    e.Graphics.DrawString(Now.ToString("dd.MM.yyyy"), fZaklPlus, Brushes.Black, 120, x)

                    x += 20
                    e.Graphics.DrawString("Vystavil:", fZaklCur, Brushes.Black, 10, x)
                    e.Graphics.DrawString("Podpis (razítko)", fZaklCur, Brushes.Black, printWidth \ 2 + 200, x)
                    e.Graphics.DrawString(.DodavatelEet.Vys, fZaklPlus, Brushes.Black, 120, x)

                    x += 28
                    txtUdaje = "provozovna: " & .DataEet.IdProvoz & ", pokladna: " & .DataEet.IdPokl & ", datum přijetí ET: " & .OdpovedEet.DatPrij
                    ' This line combines the shop and till IDs with the receipt date from the
                    ' reply. DatPrij is empty when the reply had no date or it did not parse as
                    ' one.
                    If .DataEet.Rezim = "0" Then
                        e.Graphics.DrawString("EET režim: běžný, " & txtUdaje, fMale, Brushes.Black, 0, x)
                    Else
                        e.Graphics.DrawString("EET režim: zjednodušený, " & txtUdaje, fMale, Brushes.Black, 0, x)
                    End If

                    x += 13
                    e.Graphics.DrawString("FIK:   " & .OdpovedEet.Fik, fMale, Brushes.Black, 0, x)
                    x += 13
                    e.Graphics.DrawString("BKP: " & .OdpovedEet.Bkp, fMale, Brushes.Black, 0, x)
                    ' The dotted cut line across the sheet middle is drawn only during the second
                    ' receipt. It is extended by the margin width on both sides so it runs from
                    ' edge to edge.
                    If i > 1 Then
                        e.Graphics.DrawLine(pDiler, 0 - rectWidth, rectHeight + printHeight - 6, printWidth + rectWidth, rectHeight + printHeight - 6)
                    End If

                Next i

            End With

            ' Copy countdown: with PocKopii = "3" the handler sees 3, 2 and 1, and sets
            ' HasMorePages to True, True, False, giving three pages. A value of 0 or 1 gives one
            ' page.
            If GPocKopii > 1 Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

            GPocKopii -= 1

        Catch ex As System.Exception
            ' After a drawing error, HasMorePages keeps its default of False, so the job ends with
            ' this page.
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Print_PrintPage ...")
            Exit Sub
        Finally
            ' Fonts, pens and the string format are created for each page and released here
            ' whether or not drawing succeeded.
            sf.Dispose()
            fMale.Dispose()
            fMalePlus.Dispose()
            fZaklPlus.Dispose()
            fStr10B.Dispose()
            fKostra.Dispose()
            fMaleCur.Dispose()
            fZaklCur.Dispose()
            pNet.Dispose()
            pNet0.Dispose()
            pDiler.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Builds the print document for ParamEet.PrintName with 50-unit margins and attaches
    ''' Print_PrintPage. Page content is decided entirely in the handler.
    ''' </summary>
    Private Shared Function PreparePrintDocument(ByRef outEet As GTypEet) As PrintDocument
        ' definuje obdelník:
        ' zajišťuje nastavení windows, jako je tisk na jeden list papiru nebo 2 listy atd., nemíchá se to s vlastním vykreslením
        Dim printSettings As New PrinterSettings()
        Dim printDocument As New PrintDocument()
        printSettings.PrinterName = outEet.ParamEet.PrintName
        printDocument.PrinterSettings = printSettings
        ' OriginAtMargins moves the graphics origin to the margin corner. That is why
        ' Print_PrintPage draws from 0 and uses negative offsets to reach into the margins.
        printDocument.OriginAtMargins = True
        printDocument.DefaultPageSettings.Margins = New Margins(50, 50, 50, 50)
        ' StandardPrintController prints without the progress dialog that the default controller
        ' shows.
        printDocument.PrintController = New StandardPrintController()
        AddHandler printDocument.PrintPage, AddressOf Print_PrintPage
        PreparePrintDocument = printDocument

    End Function

    ''' <summary>
    ''' Prints the receipt. It publishes the receipt to the shared fields, checks that the printer
    ''' exists and offers A4, then either shows a preview or prints directly. Returns True only when
    ''' no check failed and no exception occurred; failures are logged and written to Answer.tmp.
    ''' </summary>
    Private Shared Function Tisk_Dokladu_EET(ByRef outEet As GTypEet) As Boolean
        Dim myPrintDocument As New PrintDocument

        Try
            ' This must happen before Print or ShowDialog, because the PrintPage handler reads
            ' only _eetTisk and GPocKopii.
            _eetTisk = outEet
            _pocNaList = MyCInt(outEet.ParamEet.PocNaList)

            ' The copy count is loaded before the document is built; the preview form receives the
            ' same count as a separate argument.
            GPocKopii = MyCInt(outEet.ParamEet.PocKopii)
            myPrintDocument = PreparePrintDocument(outEet)

            ' The printer named in PrintName must be available and must offer A4. Otherwise the
            ' reason goes to Answer.tmp and nothing is printed.
            If (Not CheckPrinterIsValid(myPrintDocument.PrinterSettings)) Then
                Call Zapis_Chyby_do_Answer_TMP("Zvolená tiskárna není dostupná ...", "Tisk_Dokladu_EET")
                Return False
            End If

            If (Not CheckPrinterPaperSize(myPrintDocument.PrinterSettings, PaperKind.A4)) Then
                Call Zapis_Chyby_do_Answer_TMP("U zvolené tiskárny nebyl nalezen správný formát papíru(A4) ...", "Tisk_Dokladu_EET")
                Return False
            End If


            ' The preview path hands the document and copy count to FormTiskEet and waits until
            ' the dialog closes.
            If outEet.ParamEet.TiskS = "1" Then
                Using myPrintPreviewDlg = New FormTiskEet(myPrintDocument, MyCInt(outEet.ParamEet.PocKopii))
                    myPrintPreviewDlg.FromInit()
                    myPrintPreviewDlg.ShowDialog()
                End Using
            Else
                myPrintDocument.Print()
            End If

            ' Vždy byl tisk
            myPrintDocument.Dispose()
            ' Pis_PrintOk runs only when every step above finished without an exception.
            Call Pis_PrintOk()
            Tisk_Dokladu_EET = True

        Catch ex As System.Exception
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Tisk_Dokladu_EET")
            Tisk_Dokladu_EET = False
        Finally
            myPrintDocument.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Sends one receipt to EET and handles the reply. Print-only modes skip the service. Otherwise
    ''' it finds the certificate by serial number, builds and signs the request, posts it to the
    ''' EET_URL setting, and parses the reply into outEet.OdpovedEet. It then writes eleven result
    ''' lines to Answer.tmp and prints on success. Each failed step writes a message through
    ''' Zapis_Chyby_do_Answer_TMP and returns early; nadpisRtb only titles the debug window.
    ''' </summary>
    Public Shared Sub Send_EET_to_MFCR(ByRef outEet As GTypEet, nadpisRtb As String)
        Dim xOdmitnuta As Color = Color.White
        Dim uPom As New PomEet

        Dim xtext As String = ""


        Try
            ' Když je Jen tisk, Tak nic EET neodesílat a s
            If outEet.ParamEet.CoTiskDokl = "3" Or outEet.ParamEet.CoTiskDokl = "6" Then
                ' Modes "3" and "6" only print. Pis_OnlyPrint runs only when printing succeeded,
                ' and nothing is sent in either case.
                If Tisk_Dokladu_EET(outEet) Then
                    Call Pis_OnlyPrint()
                End If
                Exit Sub
            End If

            ' vyplnění pomocných údajů
            uPom.Guid = Guid.NewGuid.ToString
            ' A new GUID and send time are made on every call, so each attempt goes out as a
            ' distinct message.
            uPom.DatOdesl = System.DateTime.Now

            ' Only "1" turns a flag on. Kontrola_Naplneni_EET already normalises the flags for
            ' Send_EET, but Test_EET passes its file text unchecked, where any other text counts
            ' as false.
            If outEet.HlavickaEet.PrvniZaslani = "1" Then
                uPom.PrvniZaslani = True
            Else
                uPom.PrvniZaslani = False
            End If

            If outEet.HlavickaEet.Overeni = "1" Then
                uPom.Overeni = True
            Else
                uPom.Overeni = False
            End If

            ' Mode "0" maps to 0; every other value, including empty text, maps to 1.
            If outEet.DataEet.Rezim = "0" Then
                uPom.Rezim = 0
            Else
                uPom.Rezim = 1
            End If


            '200304 Zde byl výplněn EET SN certrifikát
            Dim eetCert As X509Certificate2 = FindCertificateBySerialNumber(outEet.EetCertSn)
            ' Without a certificate matching the serial number no signature can be made, so
            ' nothing is sent.
            If IsNothing(eetCert) Then
                Call Zapis_Chyby_do_Answer_TMP("Chyba při vytváření dotazu (nebyl vybrán žádný EET certifikát), EET nebylo odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If

            ' An empty DicPoverujiciho is replaced by Nothing, so the builder receives Nothing
            ' rather than empty text.
            If (Not Je_Text(outEet.DataEet.DicPoverujiciho)) Then
                outEet.DataEet.DicPoverujiciho = Nothing
            End If

            ' Decimal amounts are passed to the builder as Double. DatTrzby is parsed with
            ' Convert.ToDateTime under the current culture, so the dd.MM.yyyy text produced by the
            ' sample and test data must parse there.
            Dim xBuilder = openeet_lite.EetRegisterRequest.Builder().uuid_zpravy(uPom.Guid).dat_odesl(uPom.DatOdesl).prvni_zaslani(uPom.PrvniZaslani).overeni(uPom.Overeni) _
                .dic_popl(outEet.DataEet.DicPopl) _
                .dic_poverujiciho(outEet.DataEet.DicPoverujiciho) _
                .id_provoz(outEet.DataEet.IdProvoz) _
                .id_pokl(outEet.DataEet.IdPokl) _
                .porad_cis(outEet.DataEet.PoradCis) _
                .dat_trzby(Convert.ToDateTime(outEet.DataEet.DatTrzby)) _
                .celk_trzba(CDbl(outEet.DataEet.CelkTrzba)) _
                .zakl_nepodl_dph(CDbl(outEet.DataEet.ZaklNepodlDph)) _
                .zakl_dan1(CDbl(outEet.DataEet.ZaklDan1)) _
                .dan1(CDbl(outEet.DataEet.Dan1)) _
                .zakl_dan2(CDbl(outEet.DataEet.ZaklDan2)) _
                .dan2(CDbl(outEet.DataEet.Dan2)) _
                .zakl_dan3(CDbl(outEet.DataEet.ZaklDan3)) _
                .dan3(CDbl(outEet.DataEet.Dan3)) _
                .cest_sluz(CDbl(outEet.DataEet.CestSluz)) _
                .pouzit_zboz1(CDbl(outEet.DataEet.PouzitZboz1)) _
                .pouzit_zboz2(CDbl(outEet.DataEet.PouzitZboz2)) _
                .pouzit_zboz3(CDbl(outEet.DataEet.PouzitZboz3)) _
                .urceno_cerp_zuct(CDbl(outEet.DataEet.UrcenoCerpZuct)) _
                .cerp_zuct(CDbl(outEet.DataEet.CerpZuct)) _
                .rezim(uPom.Rezim) _
                .Cert(eetCert) _
                .Pkcs12Password("xxx") _
                .Build()

            ' BKP and then PKP are computed from the built request before the SOAP text is
            ' generated; Nothing from any of the three stops the send.
            Dim bkp As String = xBuilder.FormatBkp()

            If IsNothing(bkp) Then
                Call Zapis_Chyby_do_Answer_TMP("Chyba při vytváření dotazu (BKP is nothing), EET nebylo odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If

            Dim pkp As String = xBuilder.FormatPkp()
            If IsNothing(pkp) Then
                Call Zapis_Chyby_do_Answer_TMP("Chyba při vytváření dotazu (PKP is nothing), EET nebylo odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If


            Dim soapRequest As String = xBuilder.GenerateSoapRequest()


            If IsNothing(soapRequest) Then
                Call Zapis_Chyby_do_Answer_TMP("Chyba při vytváření dotazu (SOAP request is nothing), EET nebylo odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If


            ' AppSettings returns Nothing for a missing EET_URL key, and ToString on it raises.
            ' The outer catch then logs the exception and writes its message to Answer.tmp.
            Dim xEETurl As String = System.Configuration.ConfigurationManager.AppSettings("EET_URL").ToString

            ' The result is the raw SOAP reply text; Nothing is treated as no answer.
            Dim soapResponse As String = xBuilder.SendRequest(soapRequest, xEETurl)

            If IsNothing(soapResponse) Then
                Call Zapis_Chyby_do_Answer_TMP("Server nevrátil žádnou odpověď (Response is nothing), EET nebylo odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If

            ' XDocument.Parse raises on text that is not XML, which lands in the outer catch. A
            ' missing Body or Odpoved element is reported separately below.
            Dim xTelo = XDocument.Parse(soapResponse)

            ' Nacteni hlavicky odpovedi
            Dim xBody As XElement = xTelo.Root.Element("{http://schemas.xmlsoap.org/soap/envelope/}Body")

            If IsNothing(xBody) Then
                Call Zapis_Chyby_do_Answer_TMP("Server nevrátil žádnou odpověď (Body is nothing), EET nemohlo být odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If

            ' Elements are looked up by namespace-qualified name, so a reply in another schema
            ' namespace is reported as having no Odpoved.
            Dim xOdpoved As XElement = xBody.Element("{http://fs.mfcr.cz/eet/schema/v3}Odpoved")

            If IsNothing(xOdpoved) Then
                Call Zapis_Chyby_do_Answer_TMP("Server nevrátil žádnou odpověď (Odpoved is nothing), EET nemohlo být odesláno ...", "Send_EET_to_MFCR")
                Exit Sub
            End If

            ' The display text for the HlaAll window is built in xtext alongside the file lines.
            xtext = xtext + "  ---------------------  VÝSLEDKY -----------------------------------" & ControlChars.NewLine

            ' Answer.tmp is created anew (append False) in GCestaTemp with the system default
            ' encoding and receives one value per line in the order below.
            Using xSeq As StreamWriter = New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                ' Nastav polozky od odpovedi

                With outEet.OdpovedEet

                    ' The reply fields are cleared first, so values from an earlier reply held in
                    ' the same structure cannot carry over into this one.
                    .Vysledek = ""
                    .UuidZpravy = ""
                    .DatPrij = ""
                    .DatOdmit = ""
                    .Bkp = ""
                    .Fik = ""
                    .KodVarov = ""
                    .Varovani = ""
                    .KodChyby = ""
                    .Chyba = ""

                    ' <hlavicka uuid_zpravy="8bd39509-aa06-454e-bf9e-1ca3bdf5ff51"
                    '           dat_prij="2017-01-31T12:57:19+01:00"
                    '           dat_odmit="2017-01-31T12:57:19+01:00"
                    '           bkp="3b46fa81-ffddb4aa-fcdfad0b"/>
                    Dim xHlavicka As XElement = xOdpoved.Element("{http://fs.mfcr.cz/eet/schema/v3}Hlavicka")

                    ' Hlavicka EET
                    If Not IsNothing(xHlavicka) Then
                        If Not IsNothing(xHlavicka.Attribute("uuid_zpravy")) Then .UuidZpravy = xHlavicka.Attribute("uuid_zpravy").Value
                        If Not IsNothing(xHlavicka.Attribute("dat_prij")) Then .DatPrij = xHlavicka.Attribute("dat_prij").Value
                        If Not IsNothing(xHlavicka.Attribute("dat_odmit")) Then .DatOdmit = xHlavicka.Attribute("dat_odmit").Value
                        If Not IsNothing(xHlavicka.Attribute("bkp")) Then .Bkp = xHlavicka.Attribute("bkp").Value
                    End If

                    ' Potvrzeni EET
                    Dim xPotvrzeni As XElement = xOdpoved.Element("{http://fs.mfcr.cz/eet/schema/v3}Potvrzeni")
                    If Not IsNothing(xPotvrzeni) Then
                        If Not IsNothing(xPotvrzeni.Attribute("fik")) Then .Fik = xPotvrzeni.Attribute("fik").Value
                    End If

                    ' Pri odmitnuti muze byt varovani
                    Dim xVarovani As XElement
                    ' Several Varovani elements may be present. Each one overwrites the previous,
                    ' so only the last code and text are kept.
                    For Each xVarovani In xOdpoved.Elements("{http://fs.mfcr.cz/eet/schema/v3}Varovani")
                        If Not IsNothing(xVarovani) Then
                            If Not IsNothing(xVarovani.Attribute("kod_varov")) Then .KodVarov = xVarovani.Attribute("kod_varov").Value
                            If Not IsNothing(xVarovani.Value) Then .Varovani = xVarovani.Value
                        End If
                    Next

                    ' Upraveni data od ET prijmu
                    If IsDate(.DatPrij) Then
                        ' Convert.ToDateTime applies the offset in the reply and returns local
                        ' time, so the stored time is in the machine's zone. Anything IsDate
                        ' rejects is blanked.
                        Dim datum As Date = Convert.ToDateTime(.DatPrij)
                        .DatPrij = datum.ToString("dd.MM.yyyy HH:mm:ss")
                    Else
                        .DatPrij = ""
                    End If


                    ' Data odmitnuti
                    If IsDate(.DatOdmit) Then
                        Dim datum As Date = Convert.ToDateTime(.DatOdmit)
                        .DatOdmit = datum.ToString("dd.MM.yyyy HH:mm:ss")
                    Else
                        .DatOdmit = ""
                    End If


                    ' Data chyby
                    Dim xChyba As XElement = xOdpoved.Element("{http://fs.mfcr.cz/eet/schema/v3}Chyba")

                    ' An error with a missing code or empty text is replaced by code 9999 and a
                    ' generic message, so the two error fields are never recorded half-filled.
                    If Not IsNothing(xChyba) Then
                        If Not IsNothing(xChyba.Attribute("kod")) Then .KodChyby = xChyba.Attribute("kod").Value
                        If Not IsNothing(xChyba.Value) Then .Chyba = xChyba.Value
                        ' Nacitanje chyby
                        If Not (Je_Text(.KodChyby) And Je_Text(.Chyba)) Then
                            .KodChyby = "9999"
                            .Chyba = "Server vrátil neznámou chybu"
                        End If
                    End If

                    ' The result is "CHYBA" whenever both error fields are filled, including code
                    ' 0. Code 0 with verification requested keeps the white background and is
                    ' shown as OVĚŘENÍ below; any other error tints the debug window MistyRose.
                    If Je_Text(.KodChyby) And Je_Text(.Chyba) Then
                        If (.KodChyby = "0") And uPom.Overeni Then
                        Else
                            xOdmitnuta = Color.MistyRose
                        End If
                        .Vysledek = "CHYBA"
                    Else
                        .Vysledek = "NOERRORS"
                    End If

                    ' Zapiš výsledky EET do Answer.tmp
                    Call Pis_Answer(xSeq, .Vysledek)
                    Call Pis_Answer(xSeq, "WASSEND")
                    Call Pis_Answer(xSeq, .UuidZpravy)
                    Call Pis_Answer(xSeq, .DatPrij)
                    Call Pis_Answer(xSeq, .DatOdmit)
                    Call Pis_Answer(xSeq, .Bkp & "")
                    Call Pis_Answer(xSeq, .Fik & "")
                    Call Pis_Answer(xSeq, .KodVarov & "")
                    Call Pis_Answer(xSeq, .Varovani & "")
                    Call Pis_Answer(xSeq, .KodChyby)
                    Call Pis_Answer(xSeq, .Chyba)

                    ' Only the display text marks a verified code-0 reply; the file still records
                    ' "CHYBA".
                    If (.KodChyby = "0") And uPom.Overeni Then
                        xtext = RtbStr(xtext, "Výsledek", "OVĚŘENÍ")
                    Else
                        xtext = RtbStr(xtext, "Výsledek", .Vysledek)
                    End If

                    xtext = RtbStr(xtext, "Stav odeslání", "WASSEND")
                    xtext = RtbStr(xtext, "UID zprávy", .UuidZpravy)
                    xtext = RtbStr(xtext, "Dat_prij", .DatPrij)
                    xtext = RtbStr(xtext, "Dat_odmit", .DatOdmit)
                    xtext = RtbStr(xtext, "Bkp", .Bkp & "")
                    xtext = RtbStr(xtext, "Fik", .Fik & "")
                    xtext = RtbStr(xtext, "Kód varovani", .KodVarov & "")
                    xtext = RtbStr(xtext, "Varovani", .Varovani & "")
                    xtext = RtbStr(xtext, "Číslo chyby", .KodChyby)
                    xtext = RtbStr(xtext, "Popis chyby", .Chyba)
                    ' Close ends the writer before Using disposes it, so the file is complete
                    ' before printing starts below.
                    xSeq.Close()
                End With
            End Using

            ' Printing follows only an accepted reply or a code-0 verification reply, and only for
            ' CoTiskDokl "0" or "2". A printing failure is reported by Tisk_Dokladu_EET itself.
            If outEet.OdpovedEet.Vysledek = "NOERRORS" Or (outEet.OdpovedEet.KodChyby = "0" And uPom.Overeni) Then
                If outEet.ParamEet.CoTiskDokl = "0" Or outEet.ParamEet.CoTiskDokl = "2" Then
                    Call Tisk_Dokladu_EET(outEet)
                End If
            End If

            ' Vypis odeslanych udaju
            If HlaAll Then
                ' With HlaAll set, the results are followed by every sent value and option and
                ' shown in a window with the background chosen in xOdmitnuta.
                xtext = xtext & "  ---------------------  ODESLANÉ HODNOTY:  -------------------------" & ControlChars.NewLine
                xtext = RtbStr(xtext, "EetCert SN", outEet.EetCertSn)

                ' dodavatel
                With outEet.DodavatelEet
                    xtext = RtbStr(xtext, "Lékař/firma", .LekFir)
                    xtext = RtbStr(xtext, "Ičo", .Ico)
                    xtext = RtbStr(xtext, "Dič", .Dic)
                    xtext = RtbStr(xtext, "Ulice", .Uli)
                    xtext = RtbStr(xtext, "Čp", .Cp)
                    xtext = RtbStr(xtext, "Místo", .Mis)
                    xtext = RtbStr(xtext, "Psč", .Psc)
                End With

                ' odberatel
                With outEet.OdberatelEet
                    xtext = RtbStr(xtext, "RČ", .Rc)
                    xtext = RtbStr(xtext, "Příjmení", .Pri)
                    xtext = RtbStr(xtext, "Jméno", .Jme)
                    xtext = RtbStr(xtext, "Titul", .Tit)
                    xtext = RtbStr(xtext, "Ulice", .Uli)
                    xtext = RtbStr(xtext, "Čp", .Cp)
                    xtext = RtbStr(xtext, "Místo", .Mis)
                    xtext = RtbStr(xtext, "Psč", .Psc)
                    xtext = RtbStr(xtext, "Pojišťovna", .Poj)
                End With

                ' hlavicka
                With outEet.HlavickaEet
                    xtext = RtbStr(xtext, "UID zprávy", uPom.Guid)
                    ' The GUID and send time come from uPom, the values actually put into the
                    ' request, not from outEet.
                    xtext = RtbStr(xtext, "Datum odeslání", uPom.DatOdesl)
                    xtext = RtbStr(xtext, "První zaslání", .PrvniZaslani)
                    xtext = RtbStr(xtext, "Ověření", .Overeni)
                End With

                ' telo
                With outEet.DataEet
                    xtext = RtbStr(xtext, "dic_popl", .DicPopl)
                    xtext = RtbStr(xtext, "dic_poverujiciho", .DicPoverujiciho)
                    xtext = RtbStr(xtext, "id_provoz", .IdProvoz)
                    xtext = RtbStr(xtext, "id_pokl", .IdPokl)
                    xtext = RtbStr(xtext, "porad_cis", .PoradCis)
                    xtext = RtbStr(xtext, "dat_trzby", .DatTrzby)
                    xtext = RtbStr(xtext, "celk_trzba", .CelkTrzba)
                    xtext = RtbStr(xtext, "zakl_nepodl_dph", .ZaklNepodlDph)
                    xtext = RtbStr(xtext, "zakl_dan1", .ZaklDan1)
                    xtext = RtbStr(xtext, "dan1", .Dan1)
                    xtext = RtbStr(xtext, "zakl_dan2", .ZaklDan2)
                    xtext = RtbStr(xtext, "dan2", .Dan2)
                    xtext = RtbStr(xtext, "zakl_dan3", .ZaklDan3)
                    xtext = RtbStr(xtext, "dan3", .Dan3)
                    xtext = RtbStr(xtext, "cest_sluz", .CestSluz)
                    xtext = RtbStr(xtext, "pouzit_zboz1", .PouzitZboz1)
                    xtext = RtbStr(xtext, "pouzit_zboz2", .PouzitZboz2)
                    xtext = RtbStr(xtext, "pouzit_zboz3", .PouzitZboz3)
                    xtext = RtbStr(xtext, "urceno_cerp_zuct", .UrcenoCerpZuct)
                    xtext = RtbStr(xtext, "cerp_zuct", .CerpZuct)
                    xtext = RtbStr(xtext, "rezim", .Rezim)
                    xtext = RtbStr(xtext, "počet položek", outEet.PocPolEet)
                End With

                ' vlastní paramtery
                With outEet.ParamEet
                    xtext = RtbStr(xtext, "CoTiskDokl", .CoTiskDokl)
                    xtext = RtbStr(xtext, "TiskS", .TiskS)
                    xtext = RtbStr(xtext, "PrintName", .PrintName)
                    xtext = RtbStr(xtext, "TypViewer", .TypViewer)
                    xtext = RtbStr(xtext, "PocNaList", .PocNaList)
                    xtext = RtbStr(xtext, "PocKopii", .PocKopii)
                End With

                Call ShowFormRtbTest(nadpisRtb & " ...", xtext, xOdmitnuta)
            End If
        Catch ex As System.Exception
            ' Any exception, including a failed SendRequest, is logged and written to Answer.tmp.
            ' outEet keeps whatever reply fields were set before the failure.
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_EET_to_MFCR")
        End Try
    End Sub

    ''' <summary>
    ''' Resets every text field to "" and every amount to 0 through the ByRef structure. The item
    ''' count becomes 0, but the PolozkaEet array itself is left as it was.
    ''' </summary>
    Private Shared Sub Vynulovani_EET(ByRef outEet As GTypEet)

        Try
            outEet.EetCertSn = ""

            With outEet.DodavatelEet
                .LekFir = ""
                .Ico = ""
                .Dic = ""
                .Uli = ""
                .Cp = ""
                .Mis = ""
                .Psc = ""
                .Vys = ""
            End With

            With outEet.OdberatelEet
                .Rc = ""
                .Pri = ""
                .Jme = ""
                .Tit = ""
                .Uli = ""
                .Cp = ""
                .Mis = ""
                .Psc = ""
                .Poj = ""
            End With

            With outEet.HlavickaEet
                .PrvniZaslani = ""
                .Overeni = ""
            End With

            ' <trzba>
            With outEet.DataEet
                .DicPopl = ""
                .DicPoverujiciho = ""
                .IdProvoz = ""
                .IdPokl = ""
                .PoradCis = ""
                .DatTrzby = ""
                .CelkTrzba = 0
                .ZaklNepodlDph = 0
                .ZaklDan1 = 0
                .Dan1 = 0
                .ZaklDan2 = 0
                .Dan2 = 0
                .ZaklDan3 = 0
                .Dan3 = 0
                .CestSluz = 0
                .PouzitZboz1 = 0
                .PouzitZboz2 = 0
                .PouzitZboz3 = 0
                .UrcenoCerpZuct = 0
                .CerpZuct = 0
                .Rezim = ""
            End With


            ' polozky
            outEet.PocPolEet = "0"
            ' params
            With outEet.ParamEet
                .CoTiskDokl = ""
                .TiskS = ""
                .PrintName = ""
                .TypViewer = ""
                .PocNaList = ""
                .PocKopii = ""
            End With
            ' answer
            With outEet.OdpovedEet
                .Vysledek = ""
                .UuidZpravy = ""
                .DatPrij = ""
                .DatOdmit = ""
                .Bkp = ""
                .Fik = ""
                .KodVarov = ""
                .Varovani = ""
                .KodChyby = ""
                .Chyba = ""
            End With
        Catch ex As System.Exception
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vynulovani_EET ...")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Fills the certificate serial, supplier block, till and shop IDs and both DIČ values with
    ''' fixed sample data through ByRef arguments. outDic ends as "", so the sample supplier is
    ''' printed with the non-VAT layout.
    ''' </summary>
    Private Shared Function HlavickaEet(ByRef outEetSn As String, ByRef outLekFir As String, ByRef outIco As String, ByRef outDic As String, ByRef outUli As String, ByRef outCp As String, _
                            ByRef outMis As String, ByRef outPsc As String, ByRef outVys As String, ByRef outIdPokl As String, ByRef outIdProvoz As String, _
                            ByRef outDicPopl As String, ByRef outDicPovr As String) As Boolean

        Try

            outEetSn = "00A0A7BAFD"
            outLekFir = "QuadeDex, s.r.o."
            outIco = "12345678"
            outDic = "CZ12345678"
            outDic = ""
            outUli = "Zkušební"
            outCp = "1"
            outMis = "PRAHA"
            outPsc = "12345"
            outVys = "MUDr. Testovací Josef"
            outIdPokl = "POKL01"
            outIdProvoz = "01"

            outDicPopl = "CZ00000019"
            outDicPovr = "CZ00000001"

            HlavickaEet = True

        Catch ex As System.Exception
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "HlavickaEet ...")
            HlavickaEet = False
        End Try
    End Function

    ''' <summary>
    ''' Fills the customer name, title, address and insurer with fixed sample values through ByRef
    ''' arguments and returns True.
    ''' </summary>
    Private Shared Function OdberatelEet(ByRef outPri As String, ByRef outJme As String, ByRef outTit As String, ByRef outUli As String, ByRef outCp As String, _
                            ByRef outMis As String, ByRef outPsc As String, ByRef outPoj As String) As Boolean

        Try

            outPri = "ZKUŠEBNÍ"
            outJme = "Pacient"
            outTit = "Ing."
            outUli = "Vzorová"
            outCp = "100"
            outMis = "TESTOV"
            outPsc = "10000"
            outPoj = "111"

            OdberatelEet = True

        Catch ex As System.Exception
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "OdberatelEet ...")
            OdberatelEet = False
        End Try
    End Function


    ''' <summary>
    ''' Builds a complete sample receipt: reset, supplier and customer, header flags, totals, 15
    ''' items and print options. Everything after the reset runs only when HlavickaEet and
    ''' OdberatelEet return True, but the function returns True either way.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_EET(ByRef outEet As GTypEet) As Boolean

        Try

            Call Vynulovani_EET(outEet)

            ' vyplnění hlavičky
            If HlavickaEet(outEet.EetCertSn, outEet.DodavatelEet.LekFir, outEet.DodavatelEet.Ico, outEet.DodavatelEet.Dic, outEet.DodavatelEet.Uli, outEet.DodavatelEet.Cp, _
                                outEet.DodavatelEet.Mis, outEet.DodavatelEet.Psc, outEet.DodavatelEet.Vys, outEet.DataEet.IdPokl, outEet.DataEet.IdProvoz, _
                                outEet.DataEet.DicPopl, outEet.DataEet.DicPoverujiciho) Then

                ' Odberatel
                outEet.OdberatelEet.Rc = "010101/0001"

                If OdberatelEet(outEet.OdberatelEet.Pri, outEet.OdberatelEet.Jme, outEet.OdberatelEet.Tit, outEet.OdberatelEet.Uli, outEet.OdberatelEet.Cp, _
                                    outEet.OdberatelEet.Mis, outEet.OdberatelEet.Psc, outEet.OdberatelEet.Poj) Then

                    ' vysssstavení Hlavicky EET
                    With outEet.HlavickaEet
                        ' Overeni "0" sends a normal request, so a reply with error code 0 is not
                        ' treated as a successful verification.
                        .PrvniZaslani = "1"
                        .Overeni = "0"
                    End With

                    ' vystavení Dat EET
                    With outEet.DataEet
                        ' DicPopl and DicPoverujiciho repeat the values HlavickaEet already set.
                        .DicPopl = "CZ00000019"
                        .DicPoverujiciho = "CZ00000001"

                        .PoradCis = "20200001"

                        ' Only a date is stored, so once Convert.ToDateTime reads it in
                        ' Send_EET_to_MFCR, the sale time sent is midnight of the current day.
                        .DatTrzby = Now.ToString("dd.MM.yyyy")
                        ' Each sample tax is its base times the printed rate: 1114744.63 * 0.21 =
                        ' 234096.37, 5798260.87 * 0.15 = 869739.13, and 203383.64 * 0.10 =
                        ' 20338.36.
                        .CelkTrzba = 18796950.5D
                        .ZaklNepodlDph = 10556387D
                        .ZaklDan1 = 1114744.63D
                        .Dan1 = 234096.37D
                        .ZaklDan2 = 5798260.87D
                        .Dan2 = 869739.13D
                        .ZaklDan3 = 203383.64D
                        .Dan3 = 20338.36D
                        .CestSluz = 0
                        .PouzitZboz1 = 0
                        .PouzitZboz2 = 0
                        .PouzitZboz3 = 0
                        .UrcenoCerpZuct = 0
                        .CerpZuct = 0
                        .Rezim = "0"
                    End With

                    ' vytvoření položek

                    outEet.PocPolEet = 15
                    ' ReDim with upper bound 15 creates 16 entries (indices 0 to 15), and the
                    ' blocks below fill 0 to 14. Each block checks the count, so lowering
                    ' PocPolEet simply drops the later items.
                    ReDim outEet.PolozkaEet(outEet.PocPolEet)

                    If outEet.PocPolEet > 0 Then
                        ' Items 0 and 14 have names far wider than the item column, so
                        ' Print_PrintPage shortens them with Zkrat_Polozku.
                        outEet.PolozkaEet(0).NazPol = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa1"
                        outEet.PolozkaEet(0).JCenasDph = 9999999D
                        outEet.PolozkaEet(0).Dph = 0
                        outEet.PolozkaEet(0).SazbaDph = 0
                        outEet.PolozkaEet(0).Mnozstvi = 100
                        outEet.PolozkaEet(0).PolCelkem = 9999999D
                    End If
                    If outEet.PocPolEet > 1 Then
                        outEet.PolozkaEet(1).NazPol = "bbb"
                        outEet.PolozkaEet(1).JCenasDph = 55555D
                        ' Dph is the tax contained in the gross price: 55555 * 21 / 121 = 9641.78.
                        outEet.PolozkaEet(1).Dph = 9641.78D
                        outEet.PolozkaEet(1).SazbaDph = 21
                        outEet.PolozkaEet(1).Mnozstvi = 1
                        outEet.PolozkaEet(1).PolCelkem = 55555D
                    End If
                    If outEet.PocPolEet > 2 Then
                        outEet.PolozkaEet(2).NazPol = "ccc"
                        outEet.PolozkaEet(2).JCenasDph = 888D
                        outEet.PolozkaEet(2).Dph = 0
                        outEet.PolozkaEet(2).SazbaDph = 0
                        outEet.PolozkaEet(2).Mnozstvi = 1
                        outEet.PolozkaEet(2).PolCelkem = 888D
                    End If
                    If outEet.PocPolEet > 3 Then
                        outEet.PolozkaEet(3).NazPol = "ddd"
                        outEet.PolozkaEet(3).JCenasDph = 1111110D
                        outEet.PolozkaEet(3).Dph = 192837.27D
                        outEet.PolozkaEet(3).SazbaDph = 21
                        outEet.PolozkaEet(3).Mnozstvi = 1
                        outEet.PolozkaEet(3).PolCelkem = 1111110D
                    End If
                    If outEet.PocPolEet > 4 Then
                        outEet.PolozkaEet(4).NazPol = "eee"
                        outEet.PolozkaEet(4).JCenasDph = 555500D
                        outEet.PolozkaEet(4).Dph = 0
                        outEet.PolozkaEet(4).SazbaDph = 0
                        outEet.PolozkaEet(4).Mnozstvi = 1
                        outEet.PolozkaEet(4).PolCelkem = 555500D
                    End If
                    If outEet.PocPolEet > 5 Then
                        outEet.PolozkaEet(5).NazPol = "fff"
                        outEet.PolozkaEet(5).JCenasDph = 6666600D
                        outEet.PolozkaEet(5).Dph = 869556.52D
                        outEet.PolozkaEet(5).SazbaDph = 15
                        outEet.PolozkaEet(5).Mnozstvi = 1
                        outEet.PolozkaEet(5).PolCelkem = 6666600D
                    End If
                    If outEet.PocPolEet > 6 Then
                        outEet.PolozkaEet(6).NazPol = "ggg"
                        outEet.PolozkaEet(6).JCenasDph = 88888D
                        outEet.PolozkaEet(6).Dph = 15426.84D
                        outEet.PolozkaEet(6).SazbaDph = 21
                        outEet.PolozkaEet(6).Mnozstvi = 1
                        outEet.PolozkaEet(6).PolCelkem = 88888D
                    End If
                    If outEet.PocPolEet > 7 Then
                        outEet.PolozkaEet(7).NazPol = "hhh"
                        outEet.PolozkaEet(7).JCenasDph = 800D
                        outEet.PolozkaEet(7).Dph = 138.84D
                        outEet.PolozkaEet(7).SazbaDph = 21
                        outEet.PolozkaEet(7).Mnozstvi = 1
                        outEet.PolozkaEet(7).PolCelkem = 800D
                    End If
                    If outEet.PocPolEet > 8 Then
                        outEet.PolozkaEet(8).NazPol = "iii"
                        outEet.PolozkaEet(8).JCenasDph = 88888D
                        outEet.PolozkaEet(8).Dph = 15426.84D
                        outEet.PolozkaEet(8).SazbaDph = 21
                        outEet.PolozkaEet(8).Mnozstvi = 1
                        outEet.PolozkaEet(8).PolCelkem = 88888D
                    End If
                    If outEet.PocPolEet > 9 Then
                        outEet.PolozkaEet(9).NazPol = "jjj"
                        outEet.PolozkaEet(9).JCenasDph = 222222D
                        outEet.PolozkaEet(9).Dph = 20202D
                        outEet.PolozkaEet(9).SazbaDph = 10
                        outEet.PolozkaEet(9).Mnozstvi = 1
                        outEet.PolozkaEet(9).PolCelkem = 222222D
                    End If
                    If outEet.PocPolEet > 10 Then
                        outEet.PolozkaEet(10).NazPol = "kkk"
                        outEet.PolozkaEet(10).JCenasDph = 1100D
                        outEet.PolozkaEet(10).Dph = 190.91D
                        outEet.PolozkaEet(10).SazbaDph = 21
                        outEet.PolozkaEet(10).Mnozstvi = 1
                        outEet.PolozkaEet(10).PolCelkem = 1100D
                    End If
                    If outEet.PocPolEet > 11 Then
                        outEet.PolozkaEet(11).NazPol = "lll"
                        outEet.PolozkaEet(11).JCenasDph = 1200D
                        outEet.PolozkaEet(11).Dph = 208.26D
                        outEet.PolozkaEet(11).SazbaDph = 21
                        outEet.PolozkaEet(11).Mnozstvi = 1
                        outEet.PolozkaEet(11).PolCelkem = 1200D
                    End If
                    If outEet.PocPolEet > 12 Then
                        outEet.PolozkaEet(12).NazPol = "mmm"
                        outEet.PolozkaEet(12).JCenasDph = 1300D
                        outEet.PolozkaEet(12).Dph = 225.62D
                        outEet.PolozkaEet(12).SazbaDph = 21
                        outEet.PolozkaEet(12).Mnozstvi = 1
                        outEet.PolozkaEet(12).PolCelkem = 1300D
                    End If
                    If outEet.PocPolEet > 13 Then
                        outEet.PolozkaEet(13).NazPol = "nnn"
                        outEet.PolozkaEet(13).JCenasDph = 1400D
                        outEet.PolozkaEet(13).Dph = 182.61D
                        outEet.PolozkaEet(13).SazbaDph = 15
                        outEet.PolozkaEet(13).Mnozstvi = 1
                        outEet.PolozkaEet(13).PolCelkem = 1400D
                    End If
                    If outEet.PocPolEet > 14 Then
                        outEet.PolozkaEet(14).NazPol = _
                            "oooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooooo1"
                        outEet.PolozkaEet(14).JCenasDph = 1500D
                        outEet.PolozkaEet(14).Dph = 136.36D
                        outEet.PolozkaEet(14).SazbaDph = 10
                        outEet.PolozkaEet(14).Mnozstvi = 1
                        outEet.PolozkaEet(14).PolCelkem = 1500D
                    End If


                    ' vlastní parametry
                    With outEet.ParamEet
                        ' CoTiskDokl "2" makes Send_EET_to_MFCR send first and print only after a
                        ' successful reply. TiskS "1" shows the preview, and the printer is the
                        ' system default.
                        .CoTiskDokl = "2"
                        .TiskS = "1"
                        .PrintName = MyGetDefaultPrinter()
                        .TypViewer = "1"
                        .PocNaList = "1"
                        .PocKopii = "1"
                    End With

                    ' answer
                    With outEet.OdpovedEet
                        .UuidZpravy = ""
                        .DatPrij = ""
                        .DatOdmit = ""
                        .Bkp = ""
                        .Fik = ""
                        .KodVarov = ""
                        .Varovani = ""
                        .KodChyby = ""
                        .Chyba = ""
                    End With
                End If
            End If

            Vzorove_Naplneni_EET = True

        Catch ex As System.Exception
            If HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Vzorove_Naplneni_EET ...")
            Vzorove_Naplneni_EET = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Writes the receipt to EET.tmp in GCestaTemp, one field per line, in a fixed order that
    ''' Nacteni_EET reads back line for line; the two must change together. On failure it writes the
    ''' error to Answer.tmp and returns False.
    ''' </summary>
    Private Shared Function Zapis_EET_do_TMP(ByRef outEet As GTypEet) As Boolean
        Dim i As Integer

        Try
            Using xSeq As StreamWriter = New StreamWriter(GCestaTemp & "EET.tmp", False, System.Text.Encoding.Default)

                xSeq.WriteLine(outEet.EetCertSn)

                With outEet.DodavatelEet
                    xSeq.WriteLine(.LekFir)
                    xSeq.WriteLine(.Ico)
                    xSeq.WriteLine(.Dic)
                    xSeq.WriteLine(.Uli)
                    xSeq.WriteLine(.Cp)
                    xSeq.WriteLine(.Mis)
                    xSeq.WriteLine(.Psc)
                    xSeq.WriteLine(.Vys)
                End With

                With outEet.OdberatelEet
                    xSeq.WriteLine(.Rc)
                    xSeq.WriteLine(.Pri)
                    xSeq.WriteLine(.Jme)
                    xSeq.WriteLine(.Tit)
                    xSeq.WriteLine(.Uli)
                    xSeq.WriteLine(.Cp)
                    xSeq.WriteLine(.Mis)
                    xSeq.WriteLine(.Psc)
                    xSeq.WriteLine(.Poj)
                End With

                With outEet.HlavickaEet
                    xSeq.WriteLine(.PrvniZaslani)
                    xSeq.WriteLine(.Overeni)
                End With

                With outEet.DataEet
                    xSeq.WriteLine(.DicPopl)
                    xSeq.WriteLine(.DicPoverujiciho)
                    xSeq.WriteLine(.IdProvoz)
                    xSeq.WriteLine(.IdPokl)
                    xSeq.WriteLine(.PoradCis)
                    xSeq.WriteLine(.DatTrzby)
                    ' Amounts are written in N2 format, with group separators and two decimals in
                    ' the current culture; for example, 10556387 becomes "10,556,387.00" under
                    ' en-US. Reading them back relies on the same culture.
                    xSeq.WriteLine(.CelkTrzba.ToString("N2"))
                    xSeq.WriteLine(.ZaklNepodlDph.ToString("N2"))
                    xSeq.WriteLine(.ZaklDan1.ToString("N2"))
                    xSeq.WriteLine(.Dan1.ToString("N2"))
                    xSeq.WriteLine(.ZaklDan2.ToString("N2"))
                    xSeq.WriteLine(.Dan2.ToString("N2"))
                    xSeq.WriteLine(.ZaklDan3.ToString("N2"))
                    xSeq.WriteLine(.Dan3.ToString("N2"))
                    xSeq.WriteLine(.CestSluz.ToString("N2"))
                    xSeq.WriteLine(.PouzitZboz1.ToString("N2"))
                    xSeq.WriteLine(.PouzitZboz2.ToString("N2"))
                    xSeq.WriteLine(.PouzitZboz3.ToString("N2"))
                    xSeq.WriteLine(.UrcenoCerpZuct.ToString("N2"))
                    xSeq.WriteLine(.CerpZuct.ToString("N2"))
                    xSeq.WriteLine(.Rezim)


                    ' The item count comes before the items, which take six lines each; with 0
                    ' items only the count line is written.
                    xSeq.WriteLine(outEet.PocPolEet.ToString)
                    If outEet.PocPolEet > 0 Then
                        For i = 0 To outEet.PocPolEet - 1
                            xSeq.WriteLine(outEet.PolozkaEet(i).NazPol)
                            xSeq.WriteLine(outEet.PolozkaEet(i).JCenasDph.ToString("N2"))
                            xSeq.WriteLine(outEet.PolozkaEet(i).Dph.ToString("N2"))
                            xSeq.WriteLine(outEet.PolozkaEet(i).SazbaDph.ToString)
                            ' The quantity is written without a format string, unlike the other
                            ' amounts.
                            xSeq.WriteLine(outEet.PolozkaEet(i).Mnozstvi.ToString)
                            xSeq.WriteLine(outEet.PolozkaEet(i).PolCelkem.ToString("N2"))
                        Next
                    End If
                End With

                With outEet.ParamEet
                    xSeq.WriteLine(.CoTiskDokl)
                    xSeq.WriteLine(.TiskS)
                    xSeq.WriteLine(.PrintName)
                    xSeq.WriteLine(.TypViewer)
                    xSeq.WriteLine(.PocNaList)
                    xSeq.WriteLine(.PocKopii)
                End With

                With outEet.OdpovedEet
                    ' Only four reply fields are stored. The result, UUID, warnings and errors are
                    ' not part of EET.tmp.
                    xSeq.WriteLine(.DatPrij)
                    xSeq.WriteLine(.DatOdmit)
                    xSeq.WriteLine(.Bkp)
                    xSeq.WriteLine(.Fik)
                End With
                xSeq.Close()
            End Using
            Zapis_EET_do_TMP = True
        Catch ex As System.Exception
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_EET_do_TMP")
            Zapis_EET_do_TMP = False
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Checks and normalises a loaded receipt. It requires the certificate serial, DIČ, shop, till
    ''' and receipt number, checks that the amounts are numeric, forces the flags and mode to
    ''' "0"/"1", and limits PocNaList to "1" or "2". The first failure sets msg and returns False,
    ''' and the Finally block writes msg to Answer.tmp; Exit Function inside Try still runs Finally.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_EET(ByRef outEet As GTypEet) As Boolean
        Dim x As Decimal
        Dim msg As String = ""

        Try
            With outEet
                If Not Je_Text(.EetCertSn) Then
                    msg = "Schází sériové číslo EET certifikátu."
                    Kontrola_Naplneni_EET = False
                    Exit Function
                End If

                ' Hlavicka
                With .HlavickaEet
                    ' Empty text or "0" becomes "0"; any other text, such as "2", becomes "1".
                    If (Not Je_Text(.PrvniZaslani)) Or (.PrvniZaslani = "0") Then
                        .PrvniZaslani = "0"
                    Else
                        .PrvniZaslani = "1"
                    End If
                    If (Not Je_Text(.Overeni)) Or (.Overeni = "0") Then
                        .Overeni = "0"
                    Else
                        .Overeni = "1"
                    End If
                End With

                ' Data 
                With .DataEet
                    ' Required text fields are checked in a fixed order, and only the first
                    ' missing one is reported.
                    If Not Je_Text(.DicPopl) Then
                        msg = "Schází DIČ poplatníka."
                        Kontrola_Naplneni_EET = False
                        Exit Function
                    End If
                    If Not Je_Text(.IdProvoz) Then
                        msg = "Schází označení provozovny."
                        Kontrola_Naplneni_EET = False
                        Exit Function
                    End If
                    If Not Je_Text(.IdPokl) Then
                        msg = "Schází označení pokladního zařízení."
                        Kontrola_Naplneni_EET = False
                        Exit Function
                    End If
                    If Not Je_Text(.PoradCis) Then
                        msg = "Schází pořadové číslo účtenky."
                        Kontrola_Naplneni_EET = False
                        Exit Function
                    End If
                    ' These amounts are already Decimal, so Je_Text, TryParse and IsNumeric test
                    ' their text form. A line in EET.tmp that is not a number fails earlier, in
                    ' the conversion inside Nacteni_EET.
                    If Not Je_Text(.CelkTrzba) Then
                        msg = "Schází zadání celkové částky tržby."
                        Kontrola_Naplneni_EET = False
                        Exit Function
                    End If

                    ' Celkova castka
                    If Not (Decimal.TryParse(.CelkTrzba, x) And IsNumeric(.CelkTrzba)) Then
                        msg = "Chybně zadaná celková částka tržby."
                        Kontrola_Naplneni_EET = False
                        Exit Function
                    End If


                    ' ZaklNepodlDph
                    If Je_Text(.ZaklNepodlDph) Then
                        ' Optional amounts are checked only when Je_Text accepts them, and each
                        ' failure names its field in the message.
                        If Not (Decimal.TryParse(.ZaklNepodlDph, x) And IsNumeric(.ZaklNepodlDph)) Then
                            msg = "Chybně zadaná celková částka plnění osvobozených od DPH, ostatních plnění."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Zakl_Dan1
                    If Je_Text(.ZaklDan1) Then
                        If Not (Decimal.TryParse(.ZaklDan1, x) And IsNumeric(.ZaklDan1)) Then
                            msg = "Chybně zadaná celkový základ daně se základní sazbou DPH."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Dan1
                    If Je_Text(.Dan1) Then
                        If Not (Decimal.TryParse(.Dan1, x) And IsNumeric(.Dan1)) Then
                            msg = "Chybně zadaná celková DPH se základní sazbou."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Zakl_Dan2
                    If Je_Text(.ZaklDan2) Then
                        If Not (Decimal.TryParse(.ZaklDan2, x) And IsNumeric(.ZaklDan2)) Then
                            msg = "Chybně zadaná celkový základ daně s první sníženou sazbou DPH."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Dan2
                    If Je_Text(.Dan2) Then
                        If Not (Decimal.TryParse(.Dan2, x) And IsNumeric(.Dan2)) Then
                            msg = "Chybně zadaná celková DPH s první sníženou sazbou."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If


                    ' Zakl_Dan3
                    If Je_Text(.ZaklDan3) Then
                        If Not (Decimal.TryParse(.ZaklDan3, x) And IsNumeric(.ZaklDan3)) Then
                            msg = "Chybně zadaná celkový základ daně s druhou sníženou sazbou DPH."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Dan3
                    If Je_Text(.Dan3) Then
                        If Not (Decimal.TryParse(.Dan3, x) And IsNumeric(.Dan3)) Then
                            msg = "Chybně zadaná celková DPH s druhou sníženou sazbou."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' CestSluz
                    If Je_Text(.CestSluz) Then
                        If Not (Decimal.TryParse(.CestSluz, x) And IsNumeric(.CestSluz)) Then
                            msg = "Chybně zadaná celková částka v režimu DPH pro cestovní službu."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' PouzivatZboz1
                    If Je_Text(.PouzitZboz1) Then
                        If Not (Decimal.TryParse(.PouzitZboz1, x) And IsNumeric(.PouzitZboz1)) Then
                            msg = "Chybně zadaná celková částka v režimu DPH pro prodej použitého zboží se základní sazbou."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' PouzitZboz2
                    If Je_Text(.PouzitZboz2) Then
                        If Not (Decimal.TryParse(.PouzitZboz2, x) And IsNumeric(.PouzitZboz2)) Then
                            msg = "Chybně zadaná celková částka v režimu DPH pro prodej použitého zboží s první sníženou sazbou."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' PouzitZboz3
                    If Je_Text(.PouzitZboz3) Then
                        If Not (Decimal.TryParse(.PouzitZboz3, x) And IsNumeric(.PouzitZboz3)) Then
                            msg = "Chybně zadaná celková částka v režimu DPH pro prodej použitého zboží s druhou sníženou sazbou."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If


                    ' Urceno_cerp_zuct
                    If Je_Text(.UrcenoCerpZuct) Then
                        If Not (Decimal.TryParse(.UrcenoCerpZuct, x) And IsNumeric(.UrcenoCerpZuct)) Then
                            msg = "Chybně zadaná celková částka plateb určená k následnému čerpání nebo zúčtování."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Cerp_zuct
                    If Je_Text(.CerpZuct) Then
                        If Not (Decimal.TryParse(.CerpZuct, x) And IsNumeric(.CerpZuct)) Then
                            msg = "Chybně zadaná celková částka plateb, které jsou následným čerpáním nebo zúčtováním platby."
                            Kontrola_Naplneni_EET = False
                            Exit Function
                        End If
                    End If

                    ' Rezim v ostatnich pripadech nahradím kodem 0 - Bezny rezim
                    If MyStr(.Rezim, True) <> "1" Then
                        .Rezim = "0"
                    Else
                        .Rezim = "1"
                    End If
                End With

                ' Parametre
                With .ParamEet
                    ' Print_PrintPage fits one or two receipts on a sheet, so any other value
                    ' falls back to one.
                    If .PocNaList <> "1" And .PocNaList <> "2" Then
                        .PocNaList = "1"
                    End If
                End With

            End With

            Kontrola_Naplneni_EET = True

        Catch ex As System.Exception
            ' An exception is reported the same way as a failed check, through msg and the Finally
            ' block.
            msg = ex.Message
            Kontrola_Naplneni_EET = False

        Finally
            If Je_Text(msg) Then
                Call Zapis_Chyby_do_Answer_TMP(msg, "Kontrola_Naplneni_EET")
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads a receipt in the EET.tmp layout written by Zapis_EET_do_TMP from inCelaCesta, then
    ''' validates it with Kontrola_Naplneni_EET. It starts from a reset structure and guards each
    ''' read with Peek, so a short file leaves the remaining fields at their reset values instead of
    ''' failing.
    ''' </summary>
    Private Shared Function Nacteni_EET(ByRef outEet As GTypEet, inCelaCesta As String) As Boolean

        Dim i As Integer

        Try

            ' Vynulovani
            Call Vynulovani_EET(outEet)

            ' nacteni
            Using xSeq As StreamReader = New StreamReader(inCelaCesta, System.Text.Encoding.Default)
                ' eetSn
                If Not xSeq.Peek() < 0 Then outEet.EetCertSn = xSeq.ReadLine()

                With outEet.DodavatelEet
                    If Not xSeq.Peek() < 0 Then .LekFir = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Ico = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Dic = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Uli = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Cp = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Mis = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Psc = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Vys = xSeq.ReadLine()
                End With

                With outEet.OdberatelEet
                    If Not xSeq.Peek() < 0 Then .Rc = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Pri = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Jme = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Tit = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Uli = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Cp = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Mis = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Psc = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Poj = xSeq.ReadLine()
                End With

                With outEet.HlavickaEet
                    If Not xSeq.Peek() < 0 Then .PrvniZaslani = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Overeni = xSeq.ReadLine()
                End With

                With outEet.DataEet
                    If Not xSeq.Peek() < 0 Then .DicPopl = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .DicPoverujiciho = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .IdProvoz = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .IdPokl = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PoradCis = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .DatTrzby = xSeq.ReadLine()
                    ' Lines are assigned to Decimal fields by implicit conversion under the
                    ' current culture. A line that does not convert raises, and the catch writes
                    ' the message and returns False.
                    If Not xSeq.Peek() < 0 Then .CelkTrzba = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .ZaklNepodlDph = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .ZaklDan1 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Dan1 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .ZaklDan2 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Dan2 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .ZaklDan3 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Dan3 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .CestSluz = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PouzitZboz1 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PouzitZboz2 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PouzitZboz3 = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .UrcenoCerpZuct = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .CerpZuct = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Rezim = xSeq.ReadLine()

                    ' The count line becomes the Integer item count. If it is missing, the count
                    ' stays 0 from the reset and no items are read.
                    If Not xSeq.Peek() < 0 Then outEet.PocPolEet = xSeq.ReadLine()
                    If outEet.PocPolEet > 0 Then
                        ' Upper bound PocPolEet gives PocPolEet + 1 slots, and only 0 to PocPolEet
                        ' - 1 are read. If the file ends partway through the list, the remaining
                        ' items keep default values.
                        ReDim outEet.PolozkaEet(outEet.PocPolEet)
                        For i = 0 To outEet.PocPolEet - 1
                            If Not xSeq.Peek() < 0 Then outEet.PolozkaEet(i).NazPol = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then outEet.PolozkaEet(i).JCenasDph = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then outEet.PolozkaEet(i).Dph = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then outEet.PolozkaEet(i).SazbaDph = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then outEet.PolozkaEet(i).Mnozstvi = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then outEet.PolozkaEet(i).PolCelkem = xSeq.ReadLine()
                        Next
                    End If
                End With

                With outEet.ParamEet
                    If Not xSeq.Peek() < 0 Then .CoTiskDokl = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .TiskS = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PrintName = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .TypViewer = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PocNaList = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .PocKopii = xSeq.ReadLine()
                End With

                With outEet.OdpovedEet
                    If Not xSeq.Peek() < 0 Then .DatPrij = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .DatOdmit = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Bkp = xSeq.ReadLine()
                    If Not xSeq.Peek() < 0 Then .Fik = xSeq.ReadLine()
                End With

                xSeq.Close()
            End Using
            ' Kontrola
            If Kontrola_Naplneni_EET(outEet) Then
                Nacteni_EET = True
            Else
                Nacteni_EET = False
            End If

        Catch ex As System.Exception
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_EET")
            Nacteni_EET = False
        End Try
    End Function

    ''' <summary>
    ''' Produces EET.tmp for Send_EET from sample data. With ZVb6 set it writes nothing and reports
    ''' success, so EET.tmp must already exist in GCestaTemp for Send_EET to go on.
    ''' </summary>
    Private Shared Function Generace_EET(ByRef outEet As GTypEet) As Boolean
        Try

            ' Zkouska pro VB6
            If ZVb6 Then
                Generace_EET = True
                Exit Function
            End If

            If Vzorove_Naplneni_EET(outEet) Then
                If Zapis_EET_do_TMP(outEet) Then
                    Generace_EET = True
                    Exit Function
                End If
            End If
            Generace_EET = False

        Catch ex As System.Exception
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_EET")
            Generace_EET = False
        End Try

    End Function


    ''' <summary>
    ''' Entry point for a normal send. It deletes the previous Answer.tmp, generates EET.tmp, reads
    ''' and validates it into a new structure, and sends it. What gets sent is what was read from
    ''' the file, because Nacteni_EET resets the structure before reading.
    ''' </summary>
    Public Shared Sub Send_EET()
        Dim uTiskEet As New GTypEet

        Try

            ' smazání konfigurace
            Call File_Kill(GCestaTemp & "Answer.tmp")

            ' naplnení vzorovaými údaji
            If Generace_EET(uTiskEet) Then
                ' načtení údajů z TMP
                If File_Exists(GCestaTemp & "EET.tmp") Then
                    ' A failed load has already written its reason to Answer.tmp, so nothing more
                    ' is reported here.
                    If Nacteni_EET(uTiskEet, GCestaTemp & "EET.tmp") Then
                        Call Send_EET_to_MFCR(uTiskEet, "stav odeslání EET")
                    End If
                Else
                    Call Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'EET.tmp' !", "Send_EET")
                End If
            End If
        Catch ex As System.Exception
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_EET")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Connection test. It writes a minimal TestEet.tmp (unless ZVb6 is set, in which case an
    ''' existing file is used), reads its eleven lines back, and sends them. The data skips
    ''' Kontrola_Naplneni_EET, and ParamEet stays empty after the reset, so Send_EET_to_MFCR neither
    ''' treats it as print-only nor prints afterwards.
    ''' </summary>
    Public Shared Sub Test_EET()
        Dim uTisk As New GTypEet

        Try
            ' The old Answer.tmp is removed first, so the file holds only this test's outcome.
            Call File_Kill(GCestaTemp & "Answer.tmp")
            If Directory_Exists(GCestaTemp) Then
                If Not ZVb6 Then

                    ' TestEet.tmp has its own layout, unlike EET.tmp: serial, two header flags,
                    ' two DIČ values, shop, till, receipt number, sale time, total and mode. The
                    ' reader below expects exactly this order.
                    Using xSeq As StreamWriter = New StreamWriter(GCestaTemp & "TestEet.tmp", False, System.Text.Encoding.Default)
                        xSeq.WriteLine("00A0A7BAFD")    ' EET. serial number
                        xSeq.WriteLine("1")             ' prvni zaslani
                        xSeq.WriteLine("1")             ' overeni
                        xSeq.WriteLine("CZ00000019")    ' DicPopl
                        xSeq.WriteLine("CZ00000001")    ' DicPoverujiciho
                        xSeq.WriteLine("01")            ' IdProvoz
                        xSeq.WriteLine("POKL01")        ' IdPokl
                        xSeq.WriteLine("1")             ' PoradCis
                        xSeq.WriteLine(Now.ToString("dd.MM.yyyy HH:mm:ss"))  ' DatTrzby
                        xSeq.WriteLine("0")            ' CelkTrzby novy !! 9,99
                        xSeq.WriteLine("0")            ' Rezim
                        xSeq.Close()
                    End Using

                End If

                ' After the reset, supplier, customer and items are empty, so only the values in
                ' the test file are sent, and the total is the only amount filled.
                Call Vynulovani_EET(uTisk)

                If File_Exists(GCestaTemp & "TestEet.tmp") Then
                    Using xSeq As StreamReader = New StreamReader(GCestaTemp & "TestEet.tmp", System.Text.Encoding.Default)
                        ' EET serial number
                        If Not xSeq.Peek() < 0 Then uTisk.EetCertSn = xSeq.ReadLine()

                        ' hlavicka
                        With uTisk.HlavickaEet
                            If Not xSeq.Peek() < 0 Then .PrvniZaslani = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .Overeni = xSeq.ReadLine()
                        End With

                        ' trzba
                        With uTisk.DataEet
                            If Not xSeq.Peek() < 0 Then .DicPopl = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .DicPoverujiciho = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .IdProvoz = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .IdPokl = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .PoradCis = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .DatTrzby = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .CelkTrzba = xSeq.ReadLine()
                            If Not xSeq.Peek() < 0 Then .Rezim = xSeq.ReadLine()
                        End With
                        xSeq.Close()
                    End Using

                    Call Send_EET_to_MFCR(uTisk, "Test spojení EET ")
                Else
                    Call Zapis_Chyby_do_Answer_TMP("Schází soubor  'TestEet.tmp', se vstupními údaji !", "Test_EET")
                End If
            Else
                Call Zapis_Chyby_do_Answer_TMP("Neexistuje adresář Temp !", "Test_EET")
            End If
        Catch ex As System.Net.WebException
            ' Network and socket exceptions are caught before the general case but are reported
            ' the same way, through Answer.tmp.
            Call Zapis_Chyby_do_Answer_TMP(ex.Message.ToString, "Test_EET")
            Exit Sub
        Catch ex As System.Net.Sockets.SocketException
            Call Zapis_Chyby_do_Answer_TMP(ex.Message.ToString, "Test_EET")
            Exit Sub
        Catch ex As System.Exception
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Test_EET")
            Exit Sub
        End Try

    End Sub

End Class
End Namespace
