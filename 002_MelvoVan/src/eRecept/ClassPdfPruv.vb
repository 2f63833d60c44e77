' Builds a one-page A4 PDF slip for an electronic prescription from one shared record and reports
' the outcome through an Answer.tmp file in the temp folder. Create_Pdf_from_Xml controls the run.
' It clears old outputs, fills the shared record from Pruvodka.xml (or from sample data when ZVb6
' is False), validates and normalises it, builds the note lines and then draws the PDF. Every step
' reads or writes the same shared EReceptXmlPdfPruv instance, so the calls must run in that order.
' Validation must finish before drawing, because drawing relies on the normalised fields. Errors
' from any stage end up written to Answer.tmp instead of being thrown to the caller.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Globalization
Imports PdfFileWriter
Imports System.Windows.Forms
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.eRecept.ClassPdfPruv
Imports MelvoVan.Common.GlobalParams
Imports System.Xml.Serialization

Namespace eRecept
''' <summary>
''' Class-level state is held in the shared record. Instance methods are called through a throwaway
''' instance created in Create_Pdf_from_Xml, but they all act on the same shared field.
''' </summary>
Public Class ClassPdfPruv
    ''' <summary>
    ''' This single record is shared by every method here. ReadXmlfromVb6 replaces it with a freshly
    ''' deserialised object, so other code must read this field again and must not keep an older
    ''' reference.
    ''' </summary>
    Public Shared RecEReceptXmlPdfPruv As New EReceptXmlPdfPruv

    ''' <summary>
    ''' Page size in millimetres. PageHeight matters because PDF y coordinates grow upward from the
    ''' bottom edge, and Zhora converts top-down offsets with it.
    ''' </summary>
    Private Const PageWidth As Double = 210   ' A4 sirka
    Private Const PageHeight As Double = 297  ' A4 vyska

    ''' <summary>
    ''' Width of the three stacked frames, in mm. It is also used for the note separator line and,
    ''' in one place, as a vertical offset.
    ''' </summary>
    Private Const FrmWidth As Double = 90     ' sirka ramecku
    Private Const Plus As Double = 2.5        ' mezera v ramecku

    Private Const FSize As Short = 8          ' velikost fontu pro vypis
    ''' <summary>
    ''' Maximum characters per composition line that Uprav_Slozeni cuts Slozeni1 into before it
    ''' moves the rest to the next line.
    ''' </summary>
    Private Const PLen As Short = 65          ' max.delka textu jednoho radku

    ''' <summary>
    ''' Converts a horizontal offset inside the slip into a page x coordinate by adding the record's
    ''' left margin. With OdLeva = 60, Vlevo(2) gives 62 mm.
    ''' </summary>
    Private Shared Function Vlevo(ByVal inMm As Double) As Double

        Return RecEReceptXmlPdfPruv.OdLeva + inMm

    End Function

    ''' <summary>
    ''' Converts a downward offset from the slip's top into a bottom-origin y coordinate. With
    ''' OdShora = 12, Zhora(5) gives 297 - 12 - 5 = 280 mm.
    ''' </summary>
    Private Shared Function Zhora(inMm As Double) As Double

        Return PageHeight - RecEReceptXmlPdfPruv.OdShora - inMm

    End Function

    ''' <summary>
    ''' Entry point for the whole run. Outcomes go to Answer.tmp: the single line NOERRORS on
    ''' success, otherwise an error written by Zapis_Chyby_do_Answer_TMP. The old Answer.tmp and
    ''' Pruvodka.pdf are deleted first, so a stale success marker or PDF cannot outlive a failed
    ''' run.
    ''' </summary>
    Public Shared Sub Create_Pdf_from_Xml()

        ' An instance is needed because ReadXmlfromVb6, Kontrola_Naplneni_PruvodkaPdf,
        ' Uprav_Slozeni and CreatePruvPdfFile are instance methods, while the data they use is the
        ' shared record.
        Dim ClassPdfPruv As New ClassPdfPruv

        Try

            ' smazat vychozi answer.tmp a Pruvodka.pdf
            File_Kill(GCestaTemp & "Answer.tmp")
            File_Kill(GCestaTemp & "Pruvodka.pdf")

            ' vyplnit instanci RecEReceptXmlPdfPruv
            RecEReceptXmlPdfPruv = New EReceptXmlPdfPruv

            ' When ZVb6 is False, the record is filled with sample scenario 1 and then serialised
            ' to Pruvodka.xml, only if File_Kill returns True for the old file. The same XML read
            ' below then runs the normal path end to end.
            If Not ZVb6 Then

                ' testovaci cesta, kdy exe neni volan pres VB6 - instance se naplni primo zde
                ClassPdfPruv.Vzorove_Naplneni_PruvodkaPdf(1)

                ' odstranit pripadny Pruvodka.xml
                If File_Kill(GCestaTemp & "Pruvodka.xml") Then
                    ' serializace RecEReceptXmlPdfPruv do XML pri spusteni primo exe
                    ClassPdfPruv.SerialXmlPdf()
                End If

            End If

            ' nacteni RecEReceptXmlPdfPruv z XML
            If ClassPdfPruv.ReadXmlfromVb6() Then

                ' ReadXmlfromVb6 and Kontrola_Naplneni_PruvodkaPdf write their own error to
                ' Answer.tmp before they return False, so no Else branch here reports those
                ' failures again.
                If ClassPdfPruv.Kontrola_Naplneni_PruvodkaPdf() Then

                    With RecEReceptXmlPdfPruv

                        ' Composition is printed only when AnoSloz is set and Slozeni1 has text.
                        ' Otherwise Slozeni1 is blanked, and CreatePruvPdfFile then prints the
                        ' second drug in that space.
                        If .AnoSloz And Je_Text(.Slozeni1) Then

                            ' odstranit jmeno lepiva z textu slozeni
                            ClassPdfPruv.Uprav_Slozeni(.Slozeni1, .Slozeni2, .Slozeni3, .Slozeni4, .Slozeni5)

                        Else

                            ' Clearing Slozeni1 is what lets CreatePruvPdfFile fall through to the
                            ' Lek2 branch.
                            .Slozeni1 = ""

                        End If

                        ' Caller-supplied note lines are kept as they are. Only when PomPop1 is
                        ' empty are PomPop1 and PomPop2 built from the flags, which validation has
                        ' already normalised, and PomPop3 is cleared.
                        If Not Je_Text(.PomPop1) Then

                            ' Example: Opakovani "2", Akutni "1", Rodina "0", Preshranicni "0"
                            ' gives "Repetatur 2x (dvakrát), Akutní péče".
                            .PomPop1 = Dej_PomPop1(.Opakovani, .Akutni, .Rodina, .Preshranicni)
                            .PomPop2 = Dej_PomPop2(.Nezam1, .Nezam2, .UpozornitLekare, .DruhPojisteni)
                            .PomPop3 = ""

                        End If

                    End With

                    ' vygenerovat PDF pruvodky 
                    If ClassPdfPruv.CreatePruvPdfFile() Then

                        ' Answer.tmp is overwritten (append False) in the system default encoding.
                        ' NOERRORS is the success marker for whoever reads this file.
                        Using swA As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)

                            swA.WriteLine("NOERRORS")
                            swA.Close()

                        End Using

                    Else

                        ' CreatePruvPdfFile does not write to Answer.tmp itself. It leaves its
                        ' message in OutErrStr, which is forwarded here.
                        Zapis_Chyby_do_Answer_TMP(RecEReceptXmlPdfPruv.OutErrStr, "Create_Pdf_from_Xml")

                    End If

                End If

            End If

        Catch ex As Exception

            ' Any exception not handled by the called methods is reported through the same
            ' Answer.tmp channel, under this method's name.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Create_Pdf_from_Xml")

        Finally

            ' Releases the helper instance whether or not the run succeeded. The shared record
            ' stays populated after the run.
            If ClassPdfPruv IsNot Nothing Then

                ClassPdfPruv = Nothing

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Returns the Czech word form in parentheses for repeat counts 1 to 10. Any other count,
    ''' including 0, negatives and values above 10, gives an empty string.
    ''' </summary>
    Private Shared Function RepetaturSlovy(ByVal inPocet As Short) As String

        ' Example: 3 gives "(třikrát)", while 12 gives "", so Dej_PomPop1 would print "Repetatur
        ' 12x " with a trailing space.
        Select Case inPocet

            Case 1
                RepetaturSlovy = "(jedenkrát)"
            Case 2
                RepetaturSlovy = "(dvakrát)"
            Case 3
                RepetaturSlovy = "(třikrát)"
            Case 4
                RepetaturSlovy = "(čtyřikrát)"
            Case 5
                RepetaturSlovy = "(pětkrát)"
            Case 6
                RepetaturSlovy = "(šestkrát)"
            Case 7
                RepetaturSlovy = "(sedmkrát)"
            Case 8
                RepetaturSlovy = "(osmkrát)"
            Case 9
                RepetaturSlovy = "(devětkrát)"
            Case 10
                RepetaturSlovy = "(desetkrát)"
            Case Else
                RepetaturSlovy = ""

        End Select

    End Function

    ' pomocne poznamky 1
    Public Shared Function Dej_PomPop1(ByVal inOpakovani As String,
                                       ByVal inAkutni As String,
                                       ByVal inRodina As String,
                                       ByVal inPreshranicni As String) As String

        ' Builds a comma-joined list of the repeat, acute-care, family and cross-border markers,
        ' in that fixed order. A flag is included only when it is exactly "1". Any exception
        ' returns an empty string.
        Dej_PomPop1 = ""

        Try
            ' Only counts above 1 produce a repeat text. Validation turns "1" into "0", so a
            ' single issue never shows here.
            If MyCInt(inOpakovani) > 1 Then

                Dej_PomPop1 = "Repetatur " & inOpakovani & "x " & RepetaturSlovy(MyCInt(inOpakovani))

            End If

            ' Each later marker checks whether the text so far is non-empty before it adds ", ".
            ' This keeps a separator from appearing before the first item.
            If inAkutni = "1" Then

                If Je_Text(Dej_PomPop1) Then

                    Dej_PomPop1 &= ", "

                End If

                Dej_PomPop1 &= "Akutní péče"

            End If

            If inRodina = "1" Then

                If Je_Text(Dej_PomPop1) Then

                    Dej_PomPop1 &= ", "

                End If

                Dej_PomPop1 &= "Pro potřebu rodiny"

            End If

            If inPreshranicni = "1" Then

                If Je_Text(Dej_PomPop1) Then

                    Dej_PomPop1 &= ", "

                End If

                Dej_PomPop1 &= "Přeshraniční předpis"

            End If

        Catch ex As Exception

            Dej_PomPop1 = ""

        End Try

    End Function

    ' pomocne poznamky 2
    Public Shared Function Dej_PomPop2(ByVal inNezam1 As String,
                                       ByVal inNezam2 As String,
                                       ByVal inUpozornit As String,
                                       ByVal inDruhPojisteni As String) As String

        ' Builds the second note line from the do-not-substitute flags, the notify-doctor code and
        ' the insurance type, joined by ", ". Any exception returns an empty string.
        Dej_PomPop2 = ""

        Try
            ' The do-not-substitute text appears once, whether one or both drugs carry the flag.
            If inNezam1 = "1" Or inNezam2 = "1" Then

                Dej_PomPop2 = "Nezaměňovat"

            End If

            ' Upozornit "0" adds the next-visit text and "1" adds the immediate text. Any other
            ' non-empty value adds only the separator, but validation rejects such values before
            ' this runs.
            If Je_Text(inUpozornit) Then

                If Je_Text(Dej_PomPop2) Then

                    Dej_PomPop2 &= ", "

                End If

                If inUpozornit = "0" Then

                    Dej_PomPop2 &= "Upozornit lékaře: příští návštěva"

                ElseIf inUpozornit = "1" Then

                    Dej_PomPop2 &= "Upozornit lékaře: bezodkladně"

                End If

            End If

            ' Codes 0 to 3 map to the four insurance texts, and unknown codes fall back to public
            ' insurance. Example: Nezam2 "1", Upozornit "0", DruhPojisteni "2" gives "Nezaměňovat,
            ' Upozornit lékaře: příští návštěva, Cestovní zdravotní připojištění".
            If Je_Text(inDruhPojisteni) Then

                If Je_Text(Dej_PomPop2) Then

                    Dej_PomPop2 &= ", "

                End If

                If inDruhPojisteni = "0" Then

                    Dej_PomPop2 &= "Veřejné zdravotní pojištění"

                ElseIf inDruhPojisteni = "1" Then

                    Dej_PomPop2 &= "Smluvní připojištění"

                ElseIf inDruhPojisteni = "2" Then

                    Dej_PomPop2 &= "Cestovní zdravotní připojištění"

                ElseIf inDruhPojisteni = "3" Then

                    Dej_PomPop2 &= "Pojištění EU"

                Else

                    Dej_PomPop2 &= "Veřejné zdravotní pojištění"

                End If

            Else

                Dej_PomPop2 &= "Veřejné zdravotní pojištění"

            End If

        Catch ex As Exception

            ' A failure wipes the whole line instead of returning part of it.
            Dej_PomPop2 = ""

        End Try

    End Function

    ''' <summary>
    ''' Adds the "Složení: " prefix to sloz1 and wraps the result into up to five lines of PLen (65)
    ''' characters, written back through the ByRef arguments. It expects sloz2 to sloz5 to arrive
    ''' empty, as validation clears them, because a line is set only when the text overflows into
    ''' it.
    ''' </summary>
    Public Sub Uprav_Slozeni(ByRef sloz1 As String, ByRef sloz2 As String, ByRef sloz3 As String,
                             ByRef sloz4 As String, ByRef sloz5 As String)

        Dim PomSloz As String = sloz1

        Try

            ' The prefix counts toward the 65-character limit of the first line.
            sloz1 = "Složení: " & MyStr(sloz1, True)

            ' Example: a 150-character prefixed text gives sloz1 = characters 1 to 65 (Mid is
            ' 1-based), and the 85-character rest goes through MyStr. If that rest is still longer
            ' than 65, sloz2 takes its first 65 and sloz3 gets the remainder.
            If sloz1.Length > PLen Then

                Dim PomStr As String = sloz1

                sloz1 = Mid(PomStr, 1, PLen)
                ' Each overflow is passed through MyStr(..., True) before its length is checked
                ' again, so the next line's content depends on what MyStr returns for the cut
                ' remainder.
                sloz2 = MyStr(Mid(PomStr, PLen + 1), True)

                If sloz2.Length > PLen Then

                    PomStr = sloz2

                    sloz2 = Mid(PomStr, 1, PLen)
                    sloz3 = MyStr(Mid(PomStr, PLen + 1), True)

                    If sloz3.Length > PLen Then

                        PomStr = sloz3

                        sloz3 = Mid(PomStr, 1, PLen)
                        sloz4 = MyStr(Mid(PomStr, PLen + 1), True)

                        If sloz4.Length > PLen Then

                            PomStr = sloz4

                            sloz4 = Mid(PomStr, 1, PLen)
                            ' Anything left after four full lines goes to sloz5 through Orez with
                            ' the same PLen limit, so nothing spills past the fifth line.
                            sloz5 = Orez(Mid(PomStr, PLen + 1), PLen, True)

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            ' On failure only sloz1 is restored to its original unprefixed text. Lines already
            ' assigned to sloz2 to sloz5 keep their values.
            sloz1 = PomSloz

        End Try

    End Sub

    ' Params:
    ' inTestScenar: 
    '   1 plne vyplnena zobr.
    '   2 bez nepovinnych 
    '   3 plna zobr. + heslo
    Public Function Vzorove_Naplneni_PruvodkaPdf(inTestScenar As Integer) As Boolean

        ' Resets the shared record and then fills it with one of three sample scenarios. An
        ' unknown scenario number leaves the record cleared and still returns True.
        Try

            ' TESTOVACI DATA
            ' napln globalni promenne pro testovani

            Vynulovani_RecEReceptXmlPdf()

            ' Scenario 1 fills everything, including patient contact data and the QR code option.
            ' Scenario 2 leaves the optional flags empty and uses a barcode. Scenario 3 sets a
            ' password, but its AnoPass stays False, so CreatePruvPdfFile does not encrypt.
            Select Case inTestScenar

                Case 1

                    With RecEReceptXmlPdfPruv

                        ' pacient
                        .Rc = "610502/1234"
                        .Prijmeni = "NOVÁK"
                        .Jmeno = "Jan"
                        .ZdrPoj = "111"
                        ' DateValue parses and ToShortDateString formats with the current culture,
                        ' so the stored date text depends on the machine's regional settings.
                        .DatumNarozeni = DateValue("2.5.1961").ToShortDateString
                        .DatumVystaveni = DateValue("13.4.2018").ToShortDateString
                        .PlatnostDo = DateValue("26.4.2018").ToShortDateString
                        .TelPac = "+420111222333"
                        .EmailPac = "aaa@bbb.cz"
                        .UliPac = "Ulice Pacienta"
                        .CPPac = "54321"
                        .MistoPac = "Místo Pacienta"
                        .PscPac = "98765"

                        ' pomocne poznamky
                        .Akutni = "1"
                        .Rodina = "1"
                        .Preshranicni = "1"
                        .Opakovani = "2"
                        .UpozornitLekare = "0"
                        .Stav = "2"
                        .DruhPojisteni = "2"

                        ' lekar vyzadovane vlastnosti eReceptu
                        .Lekar = "MUDr. Testovací Josef"
                        .Telef = "+420 4 0 0  1 2 3 4 5 6"
                        .IdDokladu = "PDMLRO79GXHE"        ' bude verejne dostupne i pro lekarnu 

                        ' vyzadovane vlastnosti  - dva leky                                                              
                        ' musi byt vyplneno prvni, ne nutne druhe, tri a vice nelze
                        .Lek1 = "PRESTARIUM NEO XXXXXXXXXXXXXXXX"
                        .Uhr1 = "0"
                        .Mno1 = "123"
                        .Dav1 = "1-0-0"
                        .Nezam1 = "0"

                        .Lek2 = "IBALGIN 400 YYYYYYYYYYYYYYYY"
                        .Uhr2 = "1"
                        .Mno2 = "456"
                        .Dav2 = "0-0-1"                        ' zde vykricnik uz to neznici
                        .Nezam2 = "1"

                        ' slozeni
                        ' odzkouset i tam max 65 znaku to pujde
                        .Slozeni1 = ""
                        .Slozeni2 = ""
                        .Slozeni3 = ""
                        .Slozeni4 = ""
                        .Slozeni5 = ""

                        ' pomocne poznamky 1,2,3
                        .PomPop1 = ""
                        .PomPop2 = ""
                        .PomPop3 = ""

                        ' heslo - budoucnost
                        .PassWord = ""
                        ' CestaKam is set here, but validation later overwrites it with GCestaTemp
                        ' anyway.
                        .CestaKam = GCestaTemp

                        ' tiskove
                        .SpecifikaceZz = "MUDr. Specifikace zdr.zařízení"

                        ' AnoPozn controls the notes block and AnoSloz controls composition
                        ' printing. AnoQrCode chooses a QR code over a barcode, and AnoPass
                        ' enables PDF encryption.
                        .AnoPozn = True
                        .AnoSloz = True
                        .AnoPdf = True
                        .AnoQrCode = True
                        .AnoPass = False

                        ' Slip offsets in mm from the left and top page edges, used by Vlevo and
                        ' Zhora.
                        .OdLeva = 60
                        .OdShora = 12

                        ' ModryPruh adds the highly addictive substance line in the first frame.
                        ' Kraj is only stored and is not drawn.
                        .ModryPruh = True

                        ' VLASTNOST EDI od 2023:
                        ' Sloupec Kraj – existující hodnota, která nejspíše nevyužívala žádná z lékáren. Hodnoty mohou nabývat následujících kódů platných pro obyvatelstvo ČR (přiřazení do krajů odpovídá stavu v prosinci 2020): 
                        ' CZ010 Hlavní město Praha 
                        ' CZ020 Středočeský kraj 
                        ' CZ031 Jihočeský kraj 
                        ' CZ032 Plzeňský kraj 
                        ' CZ041 Karlovarský kraj 
                        ' CZ042 Ústecký kraj 
                        ' CZ051 Liberecký kraj 
                        ' CZ052 Královéhradecký kraj 
                        ' CZ053 Pardubický kraj 
                        ' CZ063 Kraj Vysočina 
                        ' CZ064 Jihomoravský kraj 
                        ' CZ071 Olomoucký kraj 
                        ' CZ072 Zlínský kraj 
                        ' CZ080 Moravskoslezský kraj 
                        .Kraj = "CZ042"

                    End With

                ' The empty flags here check that validation fills defaults. The multi-line
                ' Slozeni1 with blank lines checks edge trimming and line-break replacement.
                Case 2

                    With RecEReceptXmlPdfPruv

                        ' pacient
                        .Rc = "610502/1234"
                        .Prijmeni = "NOVÁK"
                        .Jmeno = "Jan"
                        .ZdrPoj = "111"
                        .DatumNarozeni = DateValue("2.5.1961").ToShortDateString
                        .DatumVystaveni = DateValue("13.4.2018").ToShortDateString
                        .PlatnostDo = DateValue("26.4.2018").ToShortDateString

                        ' pomocne poznamky
                        .Akutni = ""
                        .Rodina = ""
                        .Preshranicni = ""
                        .Opakovani = ""
                        .UpozornitLekare = ""
                        .Stav = "2"
                        .DruhPojisteni = ""

                        ' lekar vyzadovane vlastnosti eReceptu
                        .Lekar = "MUDr. Testovací Josef"
                        .Telef = "400 123 456"
                        .IdDokladu = "PDMLRO79GXHE"        ' bude verejne dostupne i pro lekarnu 

                        ' vyzadovane vlastnosti  - dva leky                                                              
                        ' musi byt vyplneno prvni, ne nutne druhe, tri a vice nelze
                        .Lek1 = "PRESTARIUM NEO XXXXXXXXXXXXXXXX"
                        .Uhr1 = "0"
                        .Mno1 = "123"
                        .Dav1 = "1-0-0"
                        .Nezam1 = ""

                        .Lek2 = "IBALGIN 400 YYYYYYYYYYYYYYYY"
                        .Uhr2 = "1"
                        .Mno2 = "456"
                        .Dav2 = "0-0-1"                        ' zde vykricnik uz to neznici
                        .Nezam2 = ""

                        ' slozeni
                        ' odzkouset i tam max 65 znaku to pujde
                        .Slozeni1 = vbCrLf & "   " & vbCrLf & "   " & vbCrLf & vbCrLf & "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa" & vbCrLf & "bbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbb" & vbCrLf & "ccccccccccccccccccccccccccccccccccccccccccccccc" & vbCrLf & "ddddddddddddddddddddddddddddddddddddddddddddddd" & vbCrLf & "eeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeee" & vbCrLf & vbCrLf & vbCrLf & "   " & vbCrLf & "   " & vbCrLf & "   " & vbCrLf & "   " & vbCrLf
                        ' These values are discarded, because validation clears Slozeni2 to
                        ' Slozeni5 before the composition is split again.
                        .Slozeni2 = "bbbbbbbbb"
                        .Slozeni3 = "ccccccccc"
                        .Slozeni4 = "ddddddddd"
                        .Slozeni5 = "eeeeeeeee"

                        ' pomocne poznamky 1,2,3
                        .PomPop1 = ""
                        .PomPop2 = ""
                        .PomPop3 = ""

                        ' heslo - budoucnost
                        .PassWord = ""
                        .CestaKam = GCestaTemp

                        ' tiskove
                        .SpecifikaceZz = "MUDr. Specifikace zdr.zařízení"

                        .AnoPozn = True
                        .AnoSloz = True
                        .AnoPdf = True
                        .AnoQrCode = False
                        .AnoPass = False

                        .OdLeva = 60
                        .OdShora = 12

                    End With

                ' Same as scenario 2 except for flags that produce note text: acute care, notify
                ' immediately, and a zero repeat count.
                Case 3

                    With RecEReceptXmlPdfPruv

                        ' pacient
                        .Rc = "610502/1234"
                        .Prijmeni = "NOVÁK"
                        .Jmeno = "Jan"
                        .ZdrPoj = "111"
                        .DatumNarozeni = DateValue("2.5.1961").ToShortDateString
                        .DatumVystaveni = DateValue("13.4.2018").ToShortDateString
                        .PlatnostDo = DateValue("26.4.2018").ToShortDateString

                        ' pomocne poznamky
                        .Akutni = "1"
                        .Rodina = ""
                        .Preshranicni = ""
                        .Opakovani = "0"
                        .UpozornitLekare = "1"
                        .Stav = "2"
                        .DruhPojisteni = ""

                        ' lekar vyzadovane vlastnosti eReceptu
                        .Lekar = "MUDr. Testovací Josef"
                        .Telef = "400 123 456"
                        .IdDokladu = "PDMLRO79GXHE"        ' bude verejne dostupne i pro lekarnu 

                        ' vyzadovane vlastnosti  - dva leky                                                              
                        ' musi byt vyplneno prvni, ne nutne druhe, tri a vice nelze
                        .Lek1 = "PRESTARIUM NEO XXXXXXXXXXXXXXXX"
                        .Uhr1 = "0"
                        .Mno1 = "123"
                        .Dav1 = "1-0-0"
                        .Nezam1 = ""

                        .Lek2 = "IBALGIN 400 YYYYYYYYYYYYYYYY"
                        .Uhr2 = "1"
                        .Mno2 = "456"
                        .Dav2 = "0-0-1"                        ' zde vykricnik uz to neznici
                        .Nezam2 = ""

                        ' slozeni
                        ' odzkouset i tam max 65 znaku to pujde
                        .Slozeni1 = vbCrLf & "   " & vbCrLf & "   " & vbCrLf & vbCrLf & "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa" & vbCrLf & "bbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbb" & vbCrLf & "ccccccccccccccccccccccccccccccccccccccccccccccc" & vbCrLf & "ddddddddddddddddddddddddddddddddddddddddddddddd" & vbCrLf & "eeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeeee" & vbCrLf & vbCrLf & vbCrLf & "   " & vbCrLf & "   " & vbCrLf & "   " & vbCrLf & "   " & vbCrLf
                        .Slozeni2 = "bbbbbbbbb"
                        .Slozeni3 = "ccccccccc"
                        .Slozeni4 = "ddddddddd"
                        .Slozeni5 = "eeeeeeeee"

                        ' pomocne poznamky 1,2,3
                        .PomPop1 = ""
                        .PomPop2 = ""
                        .PomPop3 = ""

                        ' heslo - budoucnost
                        .PassWord = "QuadeDex"
                        ' With AnoPass False below, the password set above is never applied to the
                        ' PDF.
                        .CestaKam = GCestaTemp

                        ' tiskove
                        .SpecifikaceZz = "MUDr. Specifikace zdr.zařízení"

                        .AnoPozn = True
                        .AnoSloz = True
                        .AnoPdf = True
                        .AnoQrCode = False
                        .AnoPass = False

                        .OdLeva = 60
                        .OdShora = 12

                    End With

            End Select

            ' Success only means the assignments did not throw. Nothing is validated here.
            Return True

        Catch ex As Exception

            ' Errors are shown in a message box only when HlaAll is set. Otherwise the caller sees
            ' just the False result.
            If HlaAll Then

                MsgBox(ex.Message)

            End If

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Validates the shared record and normalises it in place. Phones lose their spaces, flag
    ''' fields become "0" or "1", the repeat count becomes a clean number and Slozeni1 becomes one
    ''' line. It stops at the first problem, and the Finally block writes that message to
    ''' Answer.tmp.
    ''' </summary>
    Public Function Kontrola_Naplneni_PruvodkaPdf() As Boolean

        ' Any non-empty value here when the method ends is written to Answer.tmp by the Finally
        ' block, even after a Return inside Try.
        Dim MsgToErr As String = ""

        Try

            With RecEReceptXmlPdfPruv

                ' pacient
                .Rc = .Rc.Replace("/", "")

                ' A value like 123456/7890 becomes 1234567890 (10 characters) and passes. Only the
                ' length is checked here, not whether every character is a digit. If Rc is
                ' Nothing, the Replace call throws and the Catch reports the exception message.
                If Not (Je_Text(.Rc) And (Len(.Rc) = 9 Or Len(.Rc) = 10)) Then

                    ' rodne cislo je povinny atribut
                    MsgToErr = "Schází, chybná délka nebo chybný znak rodného pojištěnce (9-10 číslic bez lomítka) !"
                    Return False

                End If

                If Not Je_Text(.Prijmeni) Then

                    ' prijmeni pacienta nema rozumnou/bezpecnou podminku - jen zadat
                    MsgToErr = "Schází příjmení pacienta !"
                    Return False

                End If

                If Not Je_Text(.Jmeno) Then

                    ' jmeno pacienta nema rozumnou/bezpecnou podminku - jen zadat
                    MsgToErr = "Schází jméno pacienta !"
                    Return False

                End If

                ' The insurer code must be exactly three characters and must pass IsNumeric, for
                ' example "111".
                If Not (Je_Text(.ZdrPoj) And Len(.ZdrPoj) = 3 And IsNumeric(.ZdrPoj)) Then

                    ' kod pojistovny je povinny atribut
                    MsgToErr = "Schází, chybná délka nebo chybný znak pojišťovny pacienta (3 číslice) !"
                    Return False

                End If

                ' Dates are checked with Platne_Datum but kept as the text that was supplied, and
                ' that text is what the PDF prints.
                If Not Platne_Datum(.DatumNarozeni, False, "") Then

                    ' datum narozeni pacienta je povinny atribut
                    MsgToErr = "Schází nebo neplatné datum narození pacienta !"
                    Return False

                End If

                ' Spaces are removed before the check, and the result is cut to 20 characters. So
                ' "+420 111 222 333" is tested as "+420111222333".
                .TelPac = Replace(MyStr(.TelPac, True), " ", "")

                If Je_Text(.TelPac) Then

                    .TelPac = Mid(.TelPac, 1, 20)

                    ' Platny_Telefon runs only on a non-empty value. An empty patient phone is
                    ' handled by the date rule below.
                    If Not Platny_Telefon(.TelPac, False) Then

                        MsgToErr = "Chybně zadané číslo telefonu pacienta (povolené znaky jsou: číslice, mezery, " +
                                   "+420 na začátku)."
                        Return False

                    End If

                End If

                ' kontrola vstupu telefonu pacienta - startovni datum 1.1.2020
                Dim DPom As Date = Date.ParseExact("01.01.2020", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentCulture)

                ' The patient phone becomes mandatory once the current time reaches the fixed
                ' start date parsed above. From then on, an empty TelPac fails validation.
                If DPom <= Now Then

                    If Not Je_Text(.TelPac) Then

                        MsgToErr = "Schází zadání telefonu pacienta, který je povinný od 1.1.2020."
                        Return False

                    End If

                End If

                If Not Platne_Datum(.DatumVystaveni, False, "") Then

                    ' datum vystaveni receptu k omezeni je povinnny atribut
                    MsgToErr = "Schází nebo neplatné datum vystavení receptu !"
                    Return False

                End If

                If Not Platne_Datum(.PlatnostDo, False, "") Then

                    ' datum platnosti je povinny atribut
                    MsgToErr = "Schází nebo neplatné datum platnosti receptu !"
                    Return False

                End If

                ' Each of these flags ends up as "1" only if it was exactly "1". Anything else,
                ' including empty or "yes", becomes "0".
                If Not .Akutni = "1" Then

                    .Akutni = "0"

                End If

                If Not .Rodina = "1" Then

                    .Rodina = "0"

                End If

                If Not .Preshranicni = "1" Then

                    .Preshranicni = "0"

                End If

                ' Non-numeric repeat counts become "0" first, so MyCInt below only sees numeric
                ' text or "0".
                If Not IsNumeric(.Opakovani) Then

                    .Opakovani = "0"

                End If

                ' Final mapping: empty, 1 and negative values become "0". Values above 1 are
                ' rewritten from their integer value, so Dej_PomPop1 prints a repeat note only for
                ' 2 and above.
                If Not Je_Text(.Opakovani) Then   '0

                    .Opakovani = "0"

                Else

                    If MyCInt(.Opakovani) = 1 Then '1

                        .Opakovani = "0"

                    ElseIf MyCInt(.Opakovani) > 1 Then '2,3,4,...

                        .Opakovani = MyStr(MyCInt(.Opakovani), True)

                    Else '-3,-2,-1,...

                        .Opakovani = "0"

                    End If

                End If

                ' An empty value or "0" gives "0". Any other text, such as "x", gives "1".
                If Not Je_Text(.Nezam1) Or .Nezam1 = "0" Then

                    .Nezam1 = "0"

                Else

                    .Nezam1 = "1"

                End If

                If Not Je_Text(.Nezam2) Or .Nezam2 = "0" Then

                    .Nezam2 = "0"

                Else

                    .Nezam2 = "1"

                End If

                ' An empty notify-doctor code is allowed and produces no text. A non-empty code
                ' other than "0" or "1" fails validation.
                If Je_Text(.UpozornitLekare) Then

                    If Not (.UpozornitLekare = "0" Or .UpozornitLekare = "1") Then

                        MsgToErr = "Chybně zadané upozornění lékaře (0,1) !"
                        Return False

                    End If

                End If

                ' An empty insurance type defaults to "0" before the range check, so empty input
                ' always passes.
                If Not Je_Text(.DruhPojisteni) Then

                    .DruhPojisteni = "0"

                End If

                If Not (.DruhPojisteni = "0" Or .DruhPojisteni = "1" Or .DruhPojisteni = "2" Or .DruhPojisteni = "3") Then

                    MsgToErr = "Je-li zadán druh pojištění, musí být (0-3) nebo prázdný řetězec !"
                    Return False

                End If

                If Not Je_Text(.Lekar) Then

                    ' lekar nema rozumnou/bezpecnou podminku - jen zadat
                    MsgToErr = "Schází jméno lékaře !"
                    Return False

                End If

                ' The doctor's phone is mandatory, unlike the patient's. It gets the same space
                ' removal, 20-character cut and Platny_Telefon check.
                .Telef = Replace(MyStr(.Telef, True), " ", "")

                If Je_Text(.Telef) Then

                    .Telef = Mid(.Telef, 1, 20)

                    If Not Platny_Telefon(.Telef, False) Then

                        MsgToErr = "Chybně zadané číslo telefonu předepisujícího lékaře (povolené znaky jsou: č" +
                                   "íslice, mezery, +420 na začátku)."
                        Return False

                    End If

                Else

                    ' telefon je povinny atribut
                    MsgToErr = "Schází telefon předepisujícího lékaře !"
                    Return False

                End If

                If Not Je_Text(.IdDokladu) Then

                    MsgToErr = "Schází ID dokladu !"
                    Return False

                End If

                ' The output folder always becomes GCestaTemp, whatever the XML supplied, so the
                ' PDF lands next to Answer.tmp.
                .CestaKam = GCestaTemp

                If Not Je_Text(.CestaKam) Then

                    MsgToErr = "Schází zadání cesty uložení PDF průvodky !"
                    Return False

                End If

                ' slozeni
                If Je_Text(RecEReceptXmlPdfPruv.Slozeni1) Then

                    ' Vymaz_Okraje_CrLf runs first, and then each remaining line break becomes
                    ' ";". vbCrLf is replaced before lone vbCr and vbLf, so a CR LF pair gives one
                    ' ";" and not ";;".
                    RecEReceptXmlPdfPruv.Slozeni1 = Vymaz_Okraje_CrLf(RecEReceptXmlPdfPruv.Slozeni1)
                    RecEReceptXmlPdfPruv.Slozeni1 = Replace(RecEReceptXmlPdfPruv.Slozeni1, vbCrLf, ";")
                    RecEReceptXmlPdfPruv.Slozeni1 = Replace(RecEReceptXmlPdfPruv.Slozeni1, vbCr, ";")
                    RecEReceptXmlPdfPruv.Slozeni1 = Replace(RecEReceptXmlPdfPruv.Slozeni1, vbLf, ";")

                End If

                ' Clearing these lines is required, because Uprav_Slozeni fills Slozeni2 to
                ' Slozeni5 only when Slozeni1 overflows into them.
                .Slozeni2 = ""
                .Slozeni3 = ""
                .Slozeni4 = ""
                .Slozeni5 = ""

            End With

            ' True means every check passed and the record has been normalised in place.
            Return True

        Catch ex As Exception

            MsgToErr = ex.Message

            Return False

        Finally

            ' One message at most is written per call: either the first failed check or the
            ' exception text.
            If Je_Text(MsgToErr) Then

                Zapis_Chyby_do_Answer_TMP(MsgToErr, "Kontrola_Naplneni_PruvodkaPdf")

            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns every field of the shared record to empty, False or 0 before sample data is loaded,
    ''' so fields a scenario does not set stay blank. Nothing happens when the record is Nothing.
    ''' </summary>
    Public Shared Sub Vynulovani_RecEReceptXmlPdf()

        If RecEReceptXmlPdfPruv IsNot Nothing Then

            With RecEReceptXmlPdfPruv

                .Rc = ""
                .Prijmeni = ""
                .Jmeno = ""
                .ZdrPoj = ""
                .TelPac = ""
                .EmailPac = ""
                .UliPac = ""
                .CPPac = ""
                .MistoPac = ""
                .PscPac = ""

                .Akutni = ""
                .Rodina = ""
                .Preshranicni = ""
                .Opakovani = ""
                .UpozornitLekare = ""
                .Stav = ""
                .DruhPojisteni = ""

                .Lekar = ""
                .Telef = ""
                .IdDokladu = ""

                .Lek1 = ""
                .Uhr1 = ""
                .Mno1 = ""
                .Dav1 = ""
                .Nezam1 = ""

                .Lek2 = ""
                .Uhr2 = ""
                .Mno2 = ""
                .Dav2 = ""
                .Nezam2 = ""

                .Slozeni1 = ""
                .Slozeni2 = ""
                .Slozeni3 = ""
                .Slozeni4 = ""
                .Slozeni5 = ""

                .PomPop1 = ""
                .PomPop2 = ""
                .PomPop3 = ""

                .PassWord = ""
                .OutErrStr = ""

                .CestaKam = ""

                ' tiskove
                .SpecifikaceZz = ""

                .AnoPozn = False
                .AnoSloz = False
                .AnoPdf = False
                .AnoQrCode = False
                .AnoPass = False

                .OdLeva = 0
                .OdShora = 0

                'specifky

                .ModryPruh = False
                .Kraj = ""

                .RezStr3 = ""
                .RezStr4 = ""
                .RezStr5 = ""

                .RezBool1 = False
                .RezBool2 = False
                .RezBool3 = False

                ' The reserve date fields are set to today's short date text, not to empty, so the
                ' serialised XML carries a date value for them.
                .RezDate1 = Now.ToShortDateString
                .RezDate2 = Now.ToShortDateString
                .RezDate3 = Now.ToShortDateString

                .RezDouble1 = 0
                .RezDouble2 = 0
                .RezDouble3 = 0

            End With

        End If

    End Sub

    ''' <summary>
    ''' Removes accents from text. FormD splits a letter like "Č" into "C" plus a combining mark,
    ''' the non-spacing marks are dropped, and FormC recomposes whatever is left.
    ''' </summary>
    Private Function RemoveDiacritism(ByVal convText As String) As String

        '      ů --> u
        Dim tmpString As String = convText.Normalize(NormalizationForm.FormD)
        Dim tmpSB As StringBuilder = New StringBuilder()

        For i As Integer = 0 To tmpString.Length - 1

            ' Only NonSpacingMark characters are removed. Letters with no decomposition pass
            ' through unchanged.
            If Not (CharUnicodeInfo.GetUnicodeCategory(tmpString(i)) = UnicodeCategory.NonSpacingMark) Then

                tmpSB.Append(tmpString(i))

            End If

        Next
        Return tmpSB.ToString().Normalize(NormalizationForm.FormC)

    End Function

    ''' <summary>
    ''' Returns the payment label for codes 0 to 2. Any other code is printed as "úhrada: " followed
    ''' by the number as MyStr formats it, for example "úhrada: 5".
    ''' </summary>
    Private Function Dej_Text_Uhrady(ByVal inUhr As Short) As String

        Try

            Select Case inUhr

                Case 0
                    Return "úhrada: pacient (0)"

                Case 1
                    Return "úhrada: základní (1)"

                Case 2
                    Return "úhrada: zvýšená (2)"

                Case Else
                    Return "úhrada: " & MyStr(inUhr, True)

            End Select

        Catch ex As Exception

            Return "úhrada: " & MyStr(inUhr, True)

        End Try

    End Function

    ''' <summary>
    ''' Replaces the shared record with the contents of GCestaTemp\Pruvodka.xml, which overwrites
    ''' any sample data set earlier. A missing file or a deserialisation error is written to
    ''' Answer.tmp and gives False.
    ''' </summary>
    Public Function ReadXmlfromVb6() As Boolean

        Try

            ' varianta Pruvodka.pdf
            If File_Exists(GCestaTemp & "Pruvodka.xml") Then

                ' nacteni Pruvodka.xml

                Dim nactenydocument As System.Xml.Serialization.XmlSerializer
                Dim precteno As System.IO.StreamReader

                ' The serializer is built for EReceptXmlPdfPruv. The XML element names must match
                ' that type's public members, or fields stay at their defaults.
                nactenydocument = New System.Xml.Serialization.XmlSerializer(GetType(EReceptXmlPdfPruv))
                precteno = New System.IO.StreamReader(GCestaTemp & "Pruvodka.xml")
                ' Assigning a new object breaks any earlier reference to the record. Code that
                ' runs later has to read the shared field again.
                RecEReceptXmlPdfPruv = DirectCast(nactenydocument.Deserialize(precteno), EReceptXmlPdfPruv)
                precteno.Close()
                precteno.Dispose()

                Return True

            Else

                ' nenašel se Pruvodka.xml
                Zapis_Chyby_do_Answer_TMP("Schází soubor: Pruvodka.xml !", "ReadXmlfromVb6")
                Return False

            End If

        Catch ex As Exception

            ' problem pri nacteni Pruvodka.xml
            Zapis_Chyby_do_Answer_TMP(ex.Message, "ReadXmlfromVb6")

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Writes the current shared record to GCestaTemp\Pruvodka.xml, in the same format
    ''' ReadXmlfromVb6 expects. Failures go to Answer.tmp and give False.
    ''' </summary>
    Public Function SerialXmlPdf() As Boolean

        Try

            Dim generatordokumentu As System.Xml.Serialization.XmlSerializer

            generatordokumentu =
            New System.Xml.Serialization.XmlSerializer(GetType(EReceptXmlPdfPruv))

            ' The StreamWriter overwrites an existing file. Create_Pdf_from_Xml deletes the file
            ' first in any case.
            Dim zapisovatel As New System.IO.StreamWriter(GCestaTemp & "Pruvodka.xml")

            generatordokumentu.Serialize(zapisovatel, RecEReceptXmlPdfPruv)
            zapisovatel.Close()

            Return True

        Catch ex As Exception

            Zapis_Chyby_do_Answer_TMP(ex.Message, "SerialXmlPdf")

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Starts a process for the given path to show the generated PDF. Any failure appears in an
    ''' error message box and is not reported to the caller.
    ''' </summary>
    Private Shared Sub Ukaz_Pruvodku(inCelaCesta As String)

        Try

            Dim p As New Process With {
                .StartInfo = New ProcessStartInfo(inCelaCesta)}

            p.Start()

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Chyba ...", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Formats a phone number into space-separated groups of three, counted from the right. Input
    ''' that is not all digits, or whose stripped length is outside 4 to 12, comes back unchanged.
    ''' </summary>
    Private Shared Function Uprav_Telef(telef As String) As String

        Dim PomTelef As String = Nothing

        Uprav_Telef = telef

        Try

            PomTelef = telef
            ' "+" and spaces are removed first. This makes the function give the same output when
            ' its own output is fed back in.
            PomTelef = Replace(PomTelef, "+", "")
            PomTelef = Replace(PomTelef, " ", "")

            If Vsechno_Cislice(PomTelef) Then

                ' The leading group takes whatever is left after the groups of three. For example,
                ' 4 digits give "1 234" and 5 digits give "12 345".
                If PomTelef.Length = 4 Then

                    Return PomTelef.Substring(0, 1) & " " & PomTelef.Substring(1, 3)

                ElseIf PomTelef.Length = 5 Then

                    Return PomTelef.Substring(0, 2) & " " & PomTelef.Substring(2, 3)

                ElseIf PomTelef.Length = 6 Then

                    Return PomTelef.Substring(0, 3) & " " & PomTelef.Substring(3, 3)

                ElseIf PomTelef.Length = 7 Then

                    ' Example: "400123456" (9 digits) gives "400 123 456", and 10 digits give "1
                    ' 234 567 890".
                    Return PomTelef.Substring(0, 1) & " " & PomTelef.Substring(1, 3) & " " & PomTelef.Substring(4, 3)

                ElseIf PomTelef.Length = 8 Then

                    Return PomTelef.Substring(0, 2) & " " & PomTelef.Substring(2, 3) & " " & PomTelef.Substring(5, 3)

                ElseIf PomTelef.Length = 9 Then

                    Return PomTelef.Substring(0, 3) & " " & PomTelef.Substring(3, 3) & " " & PomTelef.Substring(6, 3)

                ElseIf PomTelef.Length = 10 Then

                    Return PomTelef.Substring(0, 1) & " " & PomTelef.Substring(1, 3) & " " & PomTelef.Substring(4, 3) & " " & PomTelef.Substring(7, 3)

                ElseIf PomTelef.Length = 11 Then

                    Return PomTelef.Substring(0, 2) & " " & PomTelef.Substring(2, 3) & " " & PomTelef.Substring(5, 3) & " " & PomTelef.Substring(8, 3)

                ElseIf PomTelef.Length = 12 Then

                    ' Twelve digits are treated as a country code plus nine digits, and the "+" is
                    ' put back. So "+420 400 123 456" stays "+420 400 123 456".
                    Return "+" & PomTelef.Substring(0, 3) & " " & PomTelef.Substring(3, 3) & " " & PomTelef.Substring(6, 3) & " " & PomTelef.Substring(9, 3)

                Else

                    ' Thirteen or more digits, or three or fewer, are returned exactly as given,
                    ' spaces included.
                    Return telef

                End If

            Else

                Return telef

            End If

        Catch ex As Exception

            Return telef

        End Try

    End Function

    ''' <summary>
    ''' Splits a 12-character document ID, after its spaces are removed, into three groups of four.
    ''' For example, "ABCDEFGHIJKL" gives "ABCD EFGH IJKL". Any other length is returned unchanged.
    ''' </summary>
    Private Shared Function Uprav_IDDokladu(iDdokladu As String) As String

        Dim PomTelef As String = Nothing

        Uprav_IDDokladu = iDdokladu

        Try

            PomTelef = iDdokladu
            PomTelef = Replace(PomTelef, " ", "")

            ' Spaces are removed first, so an ID that is already grouped gives the same result
            ' again.
            If PomTelef.Length = 12 Then

                Return PomTelef.Substring(0, 4) & " " & PomTelef.Substring(4, 4) & " " & PomTelef.Substring(8, 4)

            Else

                Return iDdokladu

            End If

        Catch ex As Exception

            Return iDdokladu

        End Try

    End Function

    ''' <summary>
    ''' Draws the slip into CestaKam\Pruvodka.pdf. Frames and patient data come first, then the
    ''' identifier as a QR code or barcode, the drugs or composition, the notes and the facility
    ''' line, and optional encryption last. Failures are left in OutErrStr for the caller, and
    ''' nothing is written to Answer.tmp here.
    ''' </summary>
    Public Function CreatePruvPdfFile() As Boolean

        Dim myPdfFont As PdfFont = Nothing
        Dim myPdfFontBold As PdfFont = Nothing
        Dim myPdfFontItalic As PdfFont = Nothing

        Dim myPdfFont_Arial As PdfFont = Nothing
        Dim myPdfFontBold_Arial As PdfFont = Nothing
        Dim myPdfFontItalic_Arial As PdfFont = Nothing

        With RecEReceptXmlPdfPruv

            Try

                ' Drawing starts only when File_Kill reports success for the previous PDF.
                ' Otherwise the method returns False with an error in OutErrStr.
                If File_Kill(.CestaKam & "Pruvodka.pdf") Then

                    ' vytvoreni PDF
                    Using myDoc As PdfDocument = New PdfDocument(PaperType.A4, False, UnitOfMeasure.mm, .CestaKam & "Pruvodka.pdf")

                        ' font Calibri
                        myPdfFont = PdfFont.CreatePdfFont(myDoc, "Calibri", FontStyle.Regular, True)
                        ' Regular, bold and italic variants are prepared for both font families.
                        ' Arial is used for the header frames and Calibri for the drug,
                        ' composition and note text.
                        myPdfFontBold = PdfFont.CreatePdfFont(myDoc, "Calibri", FontStyle.Bold, True)
                        myPdfFontItalic = PdfFont.CreatePdfFont(myDoc, "Calibri", FontStyle.Italic, True)

                        ' font Arial
                        myPdfFont_Arial = PdfFont.CreatePdfFont(myDoc, "Arial", FontStyle.Regular, True)
                        myPdfFontBold_Arial = PdfFont.CreatePdfFont(myDoc, "Arial", FontStyle.Bold, True)
                        myPdfFontItalic_Arial = PdfFont.CreatePdfFont(myDoc, "Arial", FontStyle.Italic, True)

                        ' viditelne linky pro odladeni, zda je vse v mezich:
                        myDoc.Debug = False

                        ' vytvorime stranu
                        Dim myPage As New PdfPage(myDoc)
                        ' vytvorime objekt pro vykresleni ramecku
                        Dim myGraph As PdfContents = New PdfContents(myPage)

                        ' The saved state is restored after all drawing, so pen colour and width
                        ' changes stay inside this block.
                        myGraph.SaveGraphicsState()

                        ' nastaveni barvy a velikosti pera kreslici
                        myGraph.SetColorStroking(Color.Black)
                        ' The three frames below are placed by their bottom-left corner. The first
                        ' covers offsets 0 to 20 mm from the slip's top, the second 21 to 36 mm
                        ' and the third 37 to 63 mm.
                        myGraph.SetLineWidth(0.01)

                        ' 1. ramecek                 
                        myGraph.DrawRectangle(Vlevo(0), Zhora(20), FrmWidth, 20, PaintOp.CloseStroke)

                        ' 2. ramecek                 
                        myGraph.DrawRectangle(Vlevo(0), Zhora(36), FrmWidth, 15, PaintOp.CloseStroke)

                        ' 3. ramecek                 
                        myGraph.DrawRectangle(Vlevo(0), Zhora(63), FrmWidth, 26, PaintOp.CloseStroke)

                        ' 1. sekce
                        ' Pacient

                        myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(2), Zhora(5), PdfFileWriter.TextJustify.Left, "Pacient:")
                        ' Names are printed in first-name-then-surname order, and the birth date
                        ' below gets a leading "* ".
                        myGraph.DrawText(myPdfFontBold_Arial, 10, Vlevo(15), Zhora(5), PdfFileWriter.TextJustify.Left, .Jmeno & " " & .Prijmeni)

                        myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(75), Zhora(5), PdfFileWriter.TextJustify.Left, "ZP:")
                        myGraph.DrawText(myPdfFont_Arial, 10, Vlevo(81), Zhora(5), PdfFileWriter.TextJustify.Left, .ZdrPoj)

                        myGraph.DrawText(myPdfFontBold_Arial, 10, Vlevo(15), Zhora(10), PdfFileWriter.TextJustify.Left, "* " & .DatumNarozeni)

                        ' TelPac is reformatted in place here, so the shared record keeps the
                        ' grouped form after this call.
                        If Je_Text(.TelPac) Then

                            ' uprava formatu
                            .TelPac = Uprav_Telef(.TelPac)

                            ' "Tel:" pozice podminena delkou telefonniho cisla
                            If Len((.TelPac)) > 11 Then

                                ' A longer formatted number needs its label further left. "+420
                                ' 400 123 456" (16 characters) puts "Tel:" at 53 mm, while "400
                                ' 123 456" (11 characters) puts it at 63 mm.
                                myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(53), Zhora(10), PdfFileWriter.TextJustify.Left, "Tel:")

                            Else

                                myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(63), Zhora(10), PdfFileWriter.TextJustify.Left, "Tel:")

                            End If

                            ' Right-justified at 87 mm, so the number's end lines up 3 mm inside
                            ' the 90 mm frame whatever its length.
                            myGraph.DrawText(myPdfFontBold_Arial, 9, Vlevo(87), Zhora(10), PdfFileWriter.TextJustify.Right, .TelPac)

                        End If

                        ' datum vystaveni / platnosti
                        myGraph.DrawText(myPdfFont_Arial, 8, Vlevo(2), Zhora(14), PdfFileWriter.TextJustify.Left, "vystavení eRp:")
                        ' Appending "" turns a Nothing date into an empty string for DrawText.
                        myGraph.DrawText(myPdfFontBold_Arial, 9, Vlevo(23), Zhora(14), PdfFileWriter.TextJustify.Left, .DatumVystaveni & "")

                        myGraph.DrawText(myPdfFont_Arial, 8, Vlevo(52), Zhora(14), PdfFileWriter.TextJustify.Left, "platnost eRp:")
                        myGraph.DrawText(myPdfFontBold_Arial, 9, Vlevo(72), Zhora(14), PdfFileWriter.TextJustify.Left, .PlatnostDo & "")

                        ' napsani textu 'vysoce navykova latka' 
                        If .ModryPruh Then

                            ' The line printed when ModryPruh is set sits at the bottom of the
                            ' first frame.
                            myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(2), Zhora(18.5), PdfFileWriter.TextJustify.Left, "Vysoce návyková látka")

                        End If

                        ' Lekar
                        myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(2), Zhora(26.5), PdfFileWriter.TextJustify.Left, "Lékař:")
                        ' The doctor's name and phone fill the second frame. The phone is
                        ' formatted for display only and is not written back.
                        myGraph.DrawText(myPdfFontBold_Arial, 10, Vlevo(15), Zhora(26.5), PdfFileWriter.TextJustify.Left, .Lekar)

                        ' Telefon
                        myGraph.DrawText(myPdfFont_Arial, 9, Vlevo(2), Zhora(32), PdfFileWriter.TextJustify.Left, "Tel:")
                        myGraph.DrawText(myPdfFont_Arial, 10, Vlevo(15), Zhora(32), PdfFileWriter.TextJustify.Left, Uprav_Telef(.Telef))

                        ' ID Dokladu - zmena formatu na skupiny po 4 znacich
                        Dim idDokladu As String = .IdDokladu
                        ' The raw ID is kept in idDokladu for the QR address and the barcode,
                        ' because the field itself is replaced with its spaced display form.
                        .IdDokladu = Uprav_IDDokladu(.IdDokladu)

                        ' Only one identifier form is drawn. With AnoQrCode, a QR code linking to
                        ' the prescription web address is drawn with the spaced ID text. Otherwise
                        ' a Code 39 barcode of the raw ID is drawn under the text.
                        If .AnoQrCode Then

                            ' QR kod posunut uz i s nazvem identifikace pod nej
                            ' nazev identifikace
                            myGraph.DrawText(myPdfFontBold_Arial, 12, 31 + .OdLeva, Zhora(51.5), PdfFileWriter.TextJustify.Center, .IdDokladu)

                            ' QR Code url
                            Dim url As String = "https://epreskripce.cz/erp?i=" & idDokladu & "&d=" & DateValue(.PlatnostDo).ToString("yyyyMMdd")

                            ' vytvor QR code
                            Dim qrCode As PdfFileWriter.PdfQRCode = New PdfFileWriter.PdfQRCode(myDoc, url, PdfFileWriter.ErrorCorrection.H, 4)

                            ' The QR code is a 24 mm square with its bottom-left corner at (OdLeva
                            ' + 63, 297 - OdShora - 62). With the sample margins that is (123,
                            ' 223), and the web link covers the same square.
                            Dim sizeMm As Double = 24

                            ' vykreslit QR code
                            myGraph.DrawQRCode(qrCode, Vlevo(63), Zhora(62), sizeMm)

                            ' dat do PDF hyperlink
                            myPage.AddWebLink(Vlevo(63), Zhora(62), Vlevo(63) + sizeMm, Zhora(62) + sizeMm, url)

                        Else

                            ' nazev identifikace                            
                            myGraph.DrawText(myPdfFontBold_Arial, 12, 45 + .OdLeva, Zhora(44), PdfFileWriter.TextJustify.Center, .IdDokladu)

                            ' Barcode                         
                            Dim barcode As PdfFileWriter.Barcode39 = New PdfFileWriter.Barcode39(idDokladu)
                            ' The barcode is centred at OdLeva + 45, the horizontal middle of the
                            ' 90 mm frame, with 0.25 mm narrow bars and a height of 11 mm.
                            myGraph.DrawBarcode(45 + .OdLeva, Zhora(59), PdfFileWriter.TextJustify.Center, 0.25, 11.0, barcode, myPdfFont_Arial, 0.0)

                        End If

                        ' 2. sekce                        

                        ' vyzadovane vlastnosti  - prvni lek
                        If Je_Text(.Lek1) Then

                            ' nazev leku
                            myGraph.DrawText(myPdfFont, 10, Vlevo(1), Zhora(69), PdfFileWriter.TextJustify.Left, .Lek1)

                            ' mnozstvi
                            myGraph.DrawText(myPdfFont, 9, Vlevo(1), Zhora(72.5), PdfFileWriter.TextJustify.Left, "množství: " & .Mno1)

                            ' uhrada
                            myGraph.DrawText(myPdfFont, 9, Vlevo(60), Zhora(72.5), PdfFileWriter.TextJustify.Left, Dej_Text_Uhrady(MyCInt(.Uhr1)))

                            ' davkovani
                            myGraph.DrawText(myPdfFont, 9, Vlevo(1), Zhora(76), PdfFileWriter.TextJustify.Left, "dávkování: " & .Dav1)

                        End If

                        ' slozeni
                        '! je-li zadano slozeni, druhy lek se nevypisuje
                        If Je_Text(.Slozeni1) Then

                            ' Composition lines are 2.5 mm apart, from 81 to 91 mm down. Printing
                            ' them takes the place of the second drug.
                            myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(81), PdfFileWriter.TextJustify.Left, .Slozeni1)

                            ' Each further line is printed only if Uprav_Slozeni filled it, so
                            ' short compositions leave no blank rows.
                            If Je_Text(.Slozeni2) Then

                                myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(83.5), PdfFileWriter.TextJustify.Left, .Slozeni2)

                            End If

                            If Je_Text(.Slozeni3) Then

                                myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(86), PdfFileWriter.TextJustify.Left, .Slozeni3)

                            End If

                            If Je_Text(.Slozeni4) Then

                                myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(88.5), PdfFileWriter.TextJustify.Left, .Slozeni4)

                            End If

                            If Je_Text(.Slozeni5) Then

                                myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(91), PdfFileWriter.TextJustify.Left, .Slozeni5)

                            End If

                        Else

                            ' vyzadovane vlastnosti  - druhy lek
                            If Je_Text(.Lek2) Then

                                ' nazev leku
                                myGraph.DrawText(myPdfFont, 10, Vlevo(1), Zhora(83), PdfFileWriter.TextJustify.Left, .Lek2)

                                ' mnozstvi
                                myGraph.DrawText(myPdfFont, 9, Vlevo(1), Zhora(86.5), PdfFileWriter.TextJustify.Left, "množství: " & .Mno2)

                                ' uhrada
                                myGraph.DrawText(myPdfFont, 9, Vlevo(60), Zhora(86.5), PdfFileWriter.TextJustify.Left, Dej_Text_Uhrady(MyCInt(.Uhr2)))

                                ' davkovani
                                myGraph.DrawText(myPdfFont, 9, Vlevo(1), Zhora(FrmWidth), PdfFileWriter.TextJustify.Left, "dávkování: " & .Dav2)

                            End If

                        End If

                        ' 3. sekce
                        ' pomocne poznamky                         
                        If .AnoPozn And (Je_Text(.PomPop1) Or Je_Text(.PomPop2) Or Je_Text(.PomPop3)) Then

                            ' A thin rule at 93 mm separates the notes from the drug area. It is
                            ' drawn only when AnoPozn is set and at least one note line has text.
                            myGraph.DrawLine(Vlevo(1), Zhora(93), Vlevo(1) + FrmWidth - 1, Zhora(93), 0.01)

                            If Je_Text(.PomPop1) Then

                                myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(98), PdfFileWriter.TextJustify.Left, .PomPop1)

                            End If

                            ' If PomPop1 is empty, PomPop2 moves up to the 98 mm row, so the notes
                            ' start without a gap. PomPop3 always stays at 105 mm.
                            If Je_Text(.PomPop1) Then

                                If Je_Text(.PomPop2) Then

                                    myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(101.5), PdfFileWriter.TextJustify.Left, .PomPop2)

                                End If

                            Else

                                If Je_Text(.PomPop2) Then

                                    myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(98), PdfFileWriter.TextJustify.Left, .PomPop2)

                                End If

                            End If

                            If Je_Text(.PomPop3) Then

                                myGraph.DrawText(myPdfFont, 8, Vlevo(1), Zhora(105), PdfFileWriter.TextJustify.Left, .PomPop3)

                            End If

                        End If

                        ' 4. sekce
                        ' specifikace zdravotnickeho zařizeni  - jenom se nemusi vyplnovat
                        If Je_Text(.SpecifikaceZz) Then

                            ' The facility text is drawn in 5 pt type, centred under the middle of
                            ' the frames, at 111 mm down.
                            myGraph.DrawText(myPdfFont, 5, 45 + .OdLeva, Zhora(111), PdfFileWriter.TextJustify.Center, .SpecifikaceZz)

                        End If

                        ' vratim podminky nakresleni ramecku
                        myGraph.RestoreGraphicsState()

                        ' heslo
                        If .AnoPass Then

                            ' Encryption uses PassWord when it is set, or otherwise the birth
                            ' number without "/". If both are empty, the file stays unencrypted
                            ' even with AnoPass on.
                            If Je_Text(.PassWord) Then

                                myDoc.SetEncryption(.PassWord, Permission.All)

                            ElseIf Je_Text(.Rc) Then

                                myDoc.SetEncryption(.Rc.Replace("/", ""), Permission.All)

                            End If

                        End If

                        ' CreateFile writes the document, so every drawing and encryption setting
                        ' must come before this call.
                        myDoc.CreateFile()

                    End Using

                    ' Success is returned only after the Using block has closed the document.
                    Return True

                Else

                    ' The message is only stored here, and Create_Pdf_from_Xml copies it to
                    ' Answer.tmp.
                    .OutErrStr = "Nepodařilo se vymazat PDF soubory!"

                    Return False

                End If

            Catch ex As Exception

                ' Exceptions from PdfFileWriter, such as a font or file error, are turned into
                ' OutErrStr and a False result.
                .OutErrStr = ex.Message

                Return False

            End Try

        End With

    End Function

End Class
End Namespace
