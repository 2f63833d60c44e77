' Submits one electronic prescription to the remote prescription service and turns the reply into
' local files. Zalozit_Predpis reads the shared _lokeRecept input and builds the request with
' Fill_ZalozeniPredpisuDotaz. It authenticates the WCF client with the prescriber's login and
' password and with a certificate from the current user's store, then sends the request. A
' rejection or a caught exception is reported in Answer.tmp through Zapis_Chyby_do_Answer_TMP. An
' accepted document gets a Code 128 image, a QR image and an Answer.tmp of one value per line, and
' optionally a PDF and an SMS; its document and message IDs are then kept in globals. DejCelyLek
' is a separate helper that joins a drug's descriptive parts into one label.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports System.Deployment.Internal.CodeSigning
Imports MelvoVan.Common
Imports MelvoVan.CUERService
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports PdfFileWriter
Imports System.Xml.Serialization
Imports OnBarcode.Barcode
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Namespace eRecept
Partial Public Class ClassERecepty

    ''' <summary>
    ''' Input of the current submission, shared by the methods of this class. It must be filled
    ''' before Zalozit_Predpis runs, which reads from it the certificate serials, the prescriber
    ''' credentials, the patient notification and the PDF options.
    ''' </summary>
    Private Shared _lokeRecept As TypERecept
    ''' <summary>
    ''' NLog logger for this class; Zalozit_Predpis passes each exception it catches here before
    ''' reporting the message in Answer.tmp.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Sends the prescription and reports the outcome only through Answer.tmp, the generated images
    ''' and the globals, never through a return value. lekRef is always True and serves as the
    ''' second Case when the per-drug substitution flag is logged below. The request is filled
    ''' before the Try, so an exception while filling it is neither caught nor written here.
    ''' </summary>
    Private Shared Sub Zalozit_Predpis()
        '----------------------------------------------------------------------------------
        Dim lekRef As Boolean = True
        '----------------------------------------------------------------------------------
        Dim lDotaz As zalozeni_predpisu_erp_dotaz_type = Fill_ZalozeniPredpisuDotaz()
        '----------------------------------------------------------------------------------
        Try
            Dim lCert As System.Security.Cryptography.X509Certificates.X509Certificate2
            ' The signing certificate is looked up by QCertSn. When none is found the Sub stops
            ' before any network traffic, and Answer.tmp holds only this error.
            lCert = Common.ClassFce.FindCertificateBySerialNumber(_lokeRecept.QCertSn)
            If IsNothing(lCert) Then
                ' The Czech message goes through the same Zapis_Chyby_do_Answer_TMP call as the
                ' service and exception errors below.
                Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný certifikát, eRecept nemohl být vytvořen ...", "Zalozit_Predpis")
                Exit Sub
            End If
            '------------------------------------------------------------------------------
            Dim lUsluga As New CUERService.CUERLekarClient
            '------------------------------------------------------------------------------
            Dim lLogin As String = ""
            Dim lPswd As String = ""
            '----------------------------------------------------------------------------------
            lLogin = _lokeRecept.Doklad.Predepisujici.IdLekar
            lPswd = _lokeRecept.Doklad.Predepisujici.Heslo

            ' The prescriber's ID and password become the WCF user-name credentials; the same pair
            ' is also handed to HackBehavior.
            lUsluga.ClientCredentials.UserName.UserName = lLogin
            lUsluga.ClientCredentials.UserName.Password = lPswd
            ' The transport client certificate is a different one, taken from the current user's
            ' personal store by SuklSn, whereas QCertSn is the serial passed to HackBehavior.
            lUsluga.ClientCredentials.ClientCertificate.SetCertificate(Security.Cryptography.X509Certificates.StoreLocation.CurrentUser, Security.Cryptography.X509Certificates.StoreName.My, Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber, _lokeRecept.SuklSn)
            '----------------------------------------------------------------------------------
            lUsluga.Endpoint.Behaviors.Add(New Common.HackBehavior(lLogin, lPswd, True, _lokeRecept.QCertSn))
            '----------------------------------------------------------------------------------
            Dim lOdpoved As New ulozeni_dokladu_odpoved_type
            '----------------------------------------------------------------------------------
            Try
                ' On success the channel is closed normally. On any failure it is aborted, because
                ' closing a faulted WCF channel throws again, and the original exception is
                ' rethrown to the outer Catch, which logs it and writes its message to Answer.tmp.
                lOdpoved = lUsluga.ZalozitPredpis(lDotaz)
                lUsluga.Close()
            Catch
                lUsluga.Abort()
                Throw
            End Try
            ' Odmítnutý recept přijde bez dokladu, důvody nese seznam Chyba.
            If IsNothing(lOdpoved.Doklad) Then
                ' When Chyba is missing, If substitutes an empty array, so the reported text is
                ' empty rather than the call failing. Otherwise each entry becomes "Kod: Popis",
                ' and two errors give two CRLF-separated lines.
                Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP(String.Join(vbCrLf, If(lOdpoved.Chyba, {}).Select(Function(c) c.Kod & ": " & c.Popis)), "Zalozit_Predpis")
                Exit Sub
            End If
            '----------------------------------------------------------------------------------
            If GlobalParams.HlaAll Then
                ' This diagnostic summary is built and shown only when GlobalParams.HlaAll is set,
                ' and it does not affect the files written afterwards. The text is threaded
                ' through RtbStr, whose return value replaces it at every step.
                Dim lStrLogOk As String = ""
                lStrLogOk = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                lStrLogOk = RtbStr(lStrLogOk, "ID_Lekare", lDotaz.Doklad.Predepisujici.Lekar)
                lStrLogOk = RtbStr(lStrLogOk, "ID_Zpravy", lDotaz.Zprava.ID_Zpravy)
                lStrLogOk = lStrLogOk & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                lStrLogOk = RtbStr(lStrLogOk, "ID_Dokladu", lOdpoved.Doklad.ID_Dokladu)
                lStrLogOk = RtbStr(lStrLogOk, "ID_Zpravy", lOdpoved.Zprava.ID_Zpravy)
                lStrLogOk = RtbStr(lStrLogOk, "Verze", lOdpoved.Zprava.Verze)
                lStrLogOk = RtbStr(lStrLogOk, "Odeslano", lOdpoved.Zprava.Odeslano)
                lStrLogOk = RtbStr(lStrLogOk, "ID_Podani", lOdpoved.Zprava.ID_Podani)
                lStrLogOk = RtbStr(lStrLogOk, "Prijato", lOdpoved.Zprava.Prijato)
                '------------------------------------------------------------------------------
                If Not IsNothing(lOdpoved.Doklad.LP) Then
                    ' Returned drug items are listed only when the reply has them, each as its
                    ' source ID followed by the ID assigned by the service.
                    lStrLogOk = RtbStr(lStrLogOk, "LP().Length", lOdpoved.Doklad.LP.Length.ToString)
                    '------------------------------------------------------------------------------
                    For Each lLp As CUERService.ulozeni_lp_odpoved_type In lOdpoved.Doklad.LP
                        lStrLogOk = RtbStr(lStrLogOk, "ID_LP_Zdroj", lLp.ID_LP_Zdroj)
                        lStrLogOk = RtbStr(lStrLogOk, "ID_LP", lLp.ID_LP)
                    Next
                    '------------------------------------------------------------------------------
                End If
                lStrLogOk = lStrLogOk & "  ---------------------  DOKLAD:   ----------------------------" & vbCrLf
                lStrLogOk = RtbStr(lStrLogOk, "Datum vystavení", lDotaz.Doklad.DatumVystaveni)
                lStrLogOk = RtbStr(lStrLogOk, "Datum platnosti", lDotaz.Doklad.PlatnostDo)
                ' Boolean flags are shown as ANO or NE. Optional values whose Specified flag is
                ' off are shown empty instead of as their default.
                If lDotaz.Doklad.Akutni Then lStrLogOk = RtbStr(lStrLogOk, "Akutní", "ANO") Else lStrLogOk = RtbStr(lStrLogOk, "Akutní", "NE")
                If lDotaz.Doklad.Rodina Then lStrLogOk = RtbStr(lStrLogOk, "Rodina", "ANO") Else lStrLogOk = RtbStr(lStrLogOk, "Rodina", "NE")
                If lDotaz.Doklad.Preshranicni Then lStrLogOk = RtbStr(lStrLogOk, "Přeshraniční", "ANO") Else lStrLogOk = RtbStr(lStrLogOk, "Přeshraniční", "NE")
                If lDotaz.Doklad.OpakovaniSpecified Then lStrLogOk = RtbStr(lStrLogOk, "Opakování", lDotaz.Doklad.Opakovani.ToString) Else lStrLogOk = RtbStr(lStrLogOk, "Opakování", "")
                '------------------------------------------------------------------------------
                If Not IsNothing(lDotaz.Doklad.PLP) Then
                    '------------------------------------------------------------------------------
                    For i As Integer = 0 To lDotaz.Doklad.PLP.Length - 1
                        If lDotaz.Doklad.PLP(i).NezamenovatSpecified Then
                            ' Substitution flags are numbered per item from 1 and printed in upper
                            ' case, or left empty when the item does not specify the flag.
                            lStrLogOk = RtbStr(lStrLogOk, "Nezaměnovat " & (i + 1), lDotaz.Doklad.PLP(i).Nezamenovat.ToString.ToUpper)
                        Else
                            lStrLogOk = RtbStr(lStrLogOk, "Nezaměnovat " & (i + 1), "")
                        End If
                    Next
                    '------------------------------------------------------------------------------
                End If
                If lDotaz.Doklad.UpozornitLekareSpecified Then lStrLogOk = RtbStr(lStrLogOk, "Upozornit lékaře", lDotaz.Doklad.UpozornitLekare.ToString.ToUpper) Else lStrLogOk = RtbStr(lStrLogOk, "Upozornit lékaře", "")
                lStrLogOk = RtbStr(lStrLogOk, "Stav", lDotaz.Doklad.Stav.ToString.ToUpper)
                If lDotaz.Doklad.DruhPojisteniSpecified Then lStrLogOk = RtbStr(lStrLogOk, "Druh pojištění", lDotaz.Doklad.DruhPojisteni.ToString.ToUpper) Else lStrLogOk = RtbStr(lStrLogOk, "Druh pojištění", "")
                ' An unspecified blue-stripe flag is shown as FALSE rather than empty, unlike the
                ' other optional flags around it.
                If lDotaz.Doklad.ModryPruhSpecified Then lStrLogOk = RtbStr(lStrLogOk, "Modrý pruh", lDotaz.Doklad.ModryPruh.ToString.ToUpper) Else lStrLogOk = RtbStr(lStrLogOk, "Modrý pruh", "FALSE")
                lStrLogOk = lStrLogOk & "  ---------------------  PACIENT:  ----------------------------" & vbCrLf
                With lDotaz.Doklad.Pacient
                    With .Totoznost
                        If Not IsNothing(.Jmeno) Then
                            With .Jmeno
                                If Not IsNothing(.Prijmeni) Then lStrLogOk = RtbStr(lStrLogOk, "Příjmení", .Prijmeni) Else lStrLogOk = RtbStr(lStrLogOk, "Příjmení", "")
                                If Not IsNothing(.Jmena) Then lStrLogOk = RtbStr(lStrLogOk, "Jména", .Jmena) Else lStrLogOk = RtbStr(lStrLogOk, "Jména", "")
                            End With
                        End If
                        ' The birth date is written as day.month.year with two-digit day and
                        ' month.
                        lStrLogOk = RtbStr(lStrLogOk, "Datum narození", .DatumNarozeni.ToString("dd.MM.yyyy"))
                        If Not IsNothing(.DruhDokladu) Then lStrLogOk = RtbStr(lStrLogOk, "Druh dokladu", .DruhDokladu) Else lStrLogOk = RtbStr(lStrLogOk, "Druh dokladu", "")
                        If Not IsNothing(.CisloDokladu) Then lStrLogOk = RtbStr(lStrLogOk, "Číslo dokladu", .CisloDokladu) Else lStrLogOk = RtbStr(lStrLogOk, "Číslo dokladu", "")
                        If Not IsNothing(.ROB) Then lStrLogOk = RtbStr(lStrLogOk, "ROB", .ROB.ToString.ToUpper) Else lStrLogOk = RtbStr(lStrLogOk, "ROB", "")
                        If Not IsNothing(.Adresa) Then
                            With .Adresa
                                If Not IsNothing(.CisloPopisne) Then lStrLogOk = RtbStr(lStrLogOk, "Číslo popisné", .CisloPopisne) Else lStrLogOk = RtbStr(lStrLogOk, "Číslo popisné", "")
                                If Not IsNothing(.CisloOrientacni) Then lStrLogOk = RtbStr(lStrLogOk, "Číslo orientační", .CisloOrientacni) Else lStrLogOk = RtbStr(lStrLogOk, "Číslo orientační", "")
                                If Not IsNothing(.CisloEvidencni) Then lStrLogOk = RtbStr(lStrLogOk, "Číslo evidenční", .CisloEvidencni) Else lStrLogOk = RtbStr(lStrLogOk, "Číslo evidenční", "")
                                If Not IsNothing(.NazevUlice) Then lStrLogOk = RtbStr(lStrLogOk, "Název ulice", .NazevUlice) Else lStrLogOk = RtbStr(lStrLogOk, "Název ulice", "")
                                If Not IsNothing(.NazevCastiObce) Then lStrLogOk = RtbStr(lStrLogOk, "Název části obce", .NazevCastiObce) Else lStrLogOk = RtbStr(lStrLogOk, "Název části obce", "")
                                If Not IsNothing(.NazevObce) Then lStrLogOk = RtbStr(lStrLogOk, "Název obce", .NazevObce) Else lStrLogOk = RtbStr(lStrLogOk, "Název obce", "")
                                If Not IsNothing(.NazevOkresu) Then lStrLogOk = RtbStr(lStrLogOk, "Název okresu", .NazevOkresu) Else lStrLogOk = RtbStr(lStrLogOk, "Název okresu", "")
                                If Not IsNothing(.PSC) Then lStrLogOk = RtbStr(lStrLogOk, "PSČ", .PSC) Else lStrLogOk = RtbStr(lStrLogOk, "PSČ", "")
                            End With
                        End If
                    End With
                    If Not IsNothing(.CP) Then lStrLogOk = RtbStr(lStrLogOk, "Číslo pacienta", .CP) Else lStrLogOk = RtbStr(lStrLogOk, "Číslo pacienta", "")
                    If Not IsNothing(.ZP) Then lStrLogOk = RtbStr(lStrLogOk, "Zdr. pojišťovna", .ZP) Else lStrLogOk = RtbStr(lStrLogOk, "Zdr. pojišťovna", "")
                    If Not IsNothing(.Telefon) Then lStrLogOk = RtbStr(lStrLogOk, "Telefon", .Telefon) Else lStrLogOk = RtbStr(lStrLogOk, "Telefon", "")
                    If Not IsNothing(.Email) Then lStrLogOk = RtbStr(lStrLogOk, "Email", .Email) Else lStrLogOk = RtbStr(lStrLogOk, "Email", "")
                    ' The notification choice is read from the input record rather than from the
                    ' request, and is compared case-insensitively. A blank value and "0" both show
                    ' as none, and an unknown code is shown with its raw value in brackets.
                    If Je_Text(_lokeRecept.Doklad.Pacient.Notifikace) Then
                        Select Case UCase(_lokeRecept.Doklad.Pacient.Notifikace)
                            Case "SMS", "SMS1"
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "SMS - SÚKL")
                            Case "SMS2"
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "SMS - QuadeDex")
                            Case "0"
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "žádná")
                            Case "1"
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "mail - SÚKL")
                            Case "2"
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "mail - QuadeDex")
                            Case "3"
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "mail - oba")
                            Case Else
                                lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "chybná(" & _lokeRecept.Doklad.Pacient.Notifikace & ")")
                        End Select
                    Else
                        lStrLogOk = RtbStr(lStrLogOk, "Notifikace", "žádná")
                    End If
                    '................................pro vojeničky................................
                    If Je_Text(.Veznice) Then lStrLogOk = RtbStr(lStrLogOk, "Věznice", .Veznice)
                    ' Weight is listed only when it is positive, formatted with two decimals.
                    If .Hmotnost > 0 Then lStrLogOk = RtbStr(lStrLogOk, "Hmotnost", .Hmotnost.ToString("N2"))
                    '.............................................................................
                    Select Case .Pohlavi.ToString.ToUpper
                        Case "F" : lStrLogOk = RtbStr(lStrLogOk, "Pohlaví", "ŽENA")
                        Case "M" : lStrLogOk = RtbStr(lStrLogOk, "Pohlaví", "MUŽ")
                    End Select
                    If Not IsNothing(.KontaktniAdresa) Then lStrLogOk = RtbStr(lStrLogOk, "Kontaktní adresa", MyStr(.KontaktniAdresa, True))
                End With
                lStrLogOk = lStrLogOk & "  ---------------------  PŘEDEPISUJÍCÍ:  ----------------------------" & vbCrLf
                With lDotaz.Doklad.Predepisujici
                    ' Prescriber fields are listed only when they hold text. An absent value
                    ' leaves no line, unlike the patient fields above, which print an empty value.
                    If Je_Text(.Lekar) Then lStrLogOk = RtbStr(lStrLogOk, "ID_Lekare", .Lekar)
                    If Je_Text(.PZS) Then lStrLogOk = RtbStr(lStrLogOk, "Kód pracoviště", .PZS)
                    If Je_Text(.Oddeleni) Then lStrLogOk = RtbStr(lStrLogOk, "Oddělení", .Oddeleni)
                    If Je_Text(.ICZ) Then lStrLogOk = RtbStr(lStrLogOk, "IČZ", .ICZ)
                    If Je_Text(.ICP) Then lStrLogOk = RtbStr(lStrLogOk, "IČP", .ICP)
                    If Je_Text(.Odbornost) Then lStrLogOk = RtbStr(lStrLogOk, "Odbornost", .Odbornost)
                    If Je_Text(.KrajKod) Then lStrLogOk = RtbStr(lStrLogOk, "Kraj kód", .KrajKod)
                    If Je_Text(.Telefon) Then lStrLogOk = RtbStr(lStrLogOk, "Telefon", .Telefon)
                    If Je_Text(.Email) Then lStrLogOk = RtbStr(lStrLogOk, "Email", .Email)
                End With
                lStrLogOk = lStrLogOk & "  ---------------------  LÉKY:   ----------------------------" & vbCrLf
                ' Per-drug lines are numbered from 1, so the first item in PLP is labelled 1.
                lStrLogOk = RtbStr(lStrLogOk, "Počet léků", lDotaz.Doklad.PLP.Length.ToString)
                '-------------------------------------------------------------------\
                For i As Integer = 0 To lDotaz.Doklad.PLP.Length - 1
                    ' Payment and request values are written for every item, even when they are
                    ' empty.
                    lStrLogOk = RtbStr(lStrLogOk, "Úhrada " & (i + 1).ToString, lDotaz.Doklad.PLP(i).Uhrada.ToString.ToUpper)
                    lStrLogOk = RtbStr(lStrLogOk, "Žádanka " & (i + 1).ToString, lDotaz.Doklad.PLP(i).ZadankaZP)
                    '.........................................................................
                    Select Case lDotaz.Doklad.PLP(i).Nezamenovat
                        Case False : lStrLogOk = RtbStr(lStrLogOk, "Nezaměň " & (i + 1).ToString, "NE")
                        Case lekRef : lStrLogOk = RtbStr(lStrLogOk, "Nezaměň " & (i + 1).ToString, "ANO")
                    End Select
                    '.........................................................................
                Next
                ' The finished summary is handed to ShowFormRtbTest once, after all sections are
                ' built.
                ShowFormRtbTest("stav odeslání eReceptu ...", lStrLogOk, SystemColors.Window)
            End If
            '----------------------------------------------------------------------------------
            'Tvorba QR kodu
            Dim lBarcode As New OnBarcode.Barcode.Linear
            ' This linear barcode uses Code 128 set B with a checksum, a module width of 1, a
            ' height of 60, no human-readable text and a resolution of 1200. It is saved as
            ' BarCode.jpg in GCestaTemp.
            lBarcode.Type = BarcodeType.CODE128B
            ' ID_Dokladu is the ID the service assigned in its reply, so these images are produced
            ' only for accepted documents.
            lBarcode.Data = lOdpoved.Doklad.ID_Dokladu.ToString
            lBarcode.AddCheckSum = True
            lBarcode.ProcessTilde = False
            lBarcode.X = 1.0F
            lBarcode.Y = 60.0F
            lBarcode.ShowText = False
            lBarcode.Resolution = 1200
            lBarcode.Format = ImageFormat.Jpeg
            lBarcode.drawBarcode(GCestaTemp & "BarCode.jpg")
            '----------------------------------------------------------------------------------
            Dim lQrBarcode As New OnBarcode.Barcode.QRCode
            ' The QR payload carries the document ID as i and the validity end date as d, written
            ' as eight digits in year, month, day order. It is saved as QRCode.jpg next to the
            ' barcode.
            lQrBarcode.Data = "https://epreskripce.cz/erp?i=" & lOdpoved.Doklad.ID_Dokladu.ToString & "&d=" & lDotaz.Doklad.PlatnostDo.ToString("yyyyMMdd")
            lQrBarcode.Resolution = 1200
            lQrBarcode.DataMode = OnBarcode.Barcode.QRCodeDataMode.Auto
            lQrBarcode.ImageFormat = ImageFormat.Jpeg
            lQrBarcode.drawBarcode(GCestaTemp & "QRCode.jpg")
            '----------------------------------------------------------------------------------
            Using lsw As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                '------------------------------------------------------------------------------
                Pis_Answer(lsw, "NOERRORS")
                ' Answer.tmp is overwritten, not appended, and uses the system default encoding.
                ' After the NOERRORS marker the order is fixed: request message ID, document ID,
                ' reply message ID, version, sent time, submission ID and received time, then the
                ' drug-item block.
                Pis_Answer(lsw, lDotaz.Zprava.ID_Zpravy)
                Pis_Answer(lsw, lOdpoved.Doklad.ID_Dokladu)
                Pis_Answer(lsw, lOdpoved.Zprava.ID_Zpravy)
                Pis_Answer(lsw, lOdpoved.Zprava.Verze)
                ' Both timestamps are written as day.month.year hour:minute:second on a 24-hour
                ' clock.
                Pis_Answer(lsw, lOdpoved.Zprava.Odeslano.ToString("dd.MM.yyyy HH:mm:ss"))
                Pis_Answer(lsw, lOdpoved.Zprava.ID_Podani)
                Pis_Answer(lsw, lOdpoved.Zprava.Prijato.ToString("dd.MM.yyyy HH:mm:ss"))
                ' Without returned drug items a single 0 is written, so a count line is always
                ' present.
                If Not IsNothing(lOdpoved.Doklad.LP) Then
                    With lOdpoved.Doklad
                        ' The count comes first, then one ID_LP per item in reply order, so a
                        ' reader knows how many ID lines follow.
                        Pis_Answer(lsw, .LP.Length)
                        For Each lLp As CUERService.ulozeni_lp_odpoved_type In .LP
                            Pis_Answer(lsw, lLp.ID_LP)
                        Next
                    End With
                Else
                    Pis_Answer(lsw, "0")
                End If
                With ClassPdfPruv.RecEReceptXmlPdfPruv
                    ' PDF options come from the input and are converted by Dej_TF_01; the rest of
                    ' this block runs only when a PDF is wanted. The shared record filled here is
                    ' not passed as an argument to CreatePruvPdfFile, and its OutErrStr is read
                    ' after a failure.
                    .AnoPdf = Dej_TF_01(_lokeRecept.AnoPdf)
                    If .AnoPdf Then
                        '..............................................................
                        Dim lClassPdfPruv As New ClassPdfPruv
                        ' The three remark lines are derived from flags already present in the
                        ' record; the third is always blank here.
                        .PomPop1 = ClassPdfPruv.Dej_PomPop1(.Opakovani, .Akutni, .Rodina, .Preshranicni)
                        .PomPop2 = ClassPdfPruv.Dej_PomPop2(.Nezam1, .Nezam2, .UpozornitLekare, .DruhPojisteni)
                        .PomPop3 = ""
                        ' The PDF gets the document ID assigned by the service, together with the
                        ' password, the specification and the flags from the input record.
                        .IdDokladu = lOdpoved.Doklad.ID_Dokladu.ToString
                        .PassWord = _lokeRecept.PassWord
                        .SpecifikaceZz = _lokeRecept.SpecifikaceZz
                        .AnoPozn = Dej_TF_01(_lokeRecept.AnoPozn)
                        .AnoSloz = Dej_TF_01(_lokeRecept.AnoSloz)
                        .AnoQrCode = Dej_TF_01(_lokeRecept.AnoQrCode)
                        .AnoPass = Dej_TF_01(_lokeRecept.AnoPass)
                        .OdLeva = MyCDbl(_lokeRecept.OdLeva)
                        .OdShora = MyCDbl(_lokeRecept.OdShora)
                        ' A margin of zero or less falls back to 12. For example, OdLeva 0 becomes
                        ' 12, while 15 stays 15.
                        If .OdLeva <= 0 Then .OdLeva = 12
                        If .OdShora <= 0 Then .OdShora = 12
                        .ModryPruh = Dej_TF_01(_lokeRecept.Doklad.ModryPruh)
                        .Kraj = _lokeRecept.Doklad.Predepisujici.Kraj
                        .CestaKam = GCestaTemp
                        ' When remarks are switched off, the first remark line is cleared after it
                        ' has been computed.
                        If Not .AnoPozn Then .PomPop1 = ""
                        ' Uprav_Slozeni adjusts the composition only when composition is enabled
                        ' and its first line has text; otherwise the first line is blanked.
                        If .AnoSloz And Je_Text(.Slozeni1) Then
                            lClassPdfPruv.Uprav_Slozeni(.Slozeni1, .Slozeni2, .Slozeni3, .Slozeni4, .Slozeni5)
                        Else
                            .Slozeni1 = ""
                        End If
                        ' A failed PDF ends the Sub inside the Using, so the writer is disposed
                        ' and no SMS is sent. GIdDokladu and GInIdZpravy keep their earlier values
                        ' in that case.
                        If Not lClassPdfPruv.CreatePruvPdfFile() Then
                            Call Zapis_Chyby_do_Answer_TMP(.OutErrStr, "Zalozit_Predpis")
                            Exit Sub
                        End If
                    End If
                End With
                '----------------------------------------------------------------------
                If UCase(_lokeRecept.Doklad.Pacient.Notifikace) = "SMS2" And Je_Text(_lokeRecept.Doklad.Pacient.Telefon) Then
                    With ClassSendSms.RecEReceptSms
                        .Telefon = _lokeRecept.Doklad.Pacient.Telefon.Replace(" ", "").ToString
                        .IdDokladu = lOdpoved.Doklad.ID_Dokladu.ToString
                        .OutErrStr = ""
                    End With
                    '------------------------------------------------------------------
                    Dim lClassSendSms As New ClassSendSms
                    ' A failed SMS does not change the outcome: Answer.tmp keeps its NOERRORS
                    ' content, and the error is shown only when HlaAll is set.
                    If Not ClassSendSms.SendSms(True) Then
                        If GlobalParams.HlaAll Then MessageBox.Show("MelvoVan - nepodařilo se odeslat SMS:" & vbCrLf & vbCrLf & ClassSendSms.RecEReceptSms.OutErrStr, " Chyba ...", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                    End If
                    '------------------------------------------------------------------
                End If
                '----------------------------------------------------------------------
                lsw.Close()
            End Using
            '----------------------------------------------------------------------------------
            'Toto si zapamatuji, potřebuji to pro další dotaz na stav dokladu
            GIdDokladu = lOdpoved.Doklad.ID_Dokladu.ToString
            ' This point is reached only when every step above succeeded; the request's message ID
            ' is kept alongside the document ID.
            GInIdZpravy = lDotaz.Zprava.ID_Zpravy
            '----------------------------------------------------------------------------------
        Catch ex As Exception
            '-----------------------------------------------------------------------------------
            Logger.Error(ex)
            ' An exception from the service call, the images, the file writing, the PDF or the SMS
            ' steps ends here. It is logged through Logger and its message is reported via
            ' Zapis_Chyby_do_Answer_TMP, so nothing raised inside the Try leaves the Sub.
            Call Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zalozit_Predpis")
            '-----------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Builds one drug label in the order name, form, strength, packaging, which differs from the
    ''' parameter order. Blank parts are skipped and the rest are joined with single spaces. For
    ''' example, name "X", strength "10MG", form "TBL" and packaging "30" give "X TBL 10MG 30"; form
    ''' and strength alone give "TBL 10MG"; all blank gives "".
    ''' </summary>
    Private Shared Function DejCelyLek(inNazev As String, inSila As String, inForma As String, _
                                   inBaleni As String, inCestaPodani As String) As String
        Dim DCL As String = ""
        Try
            ' Each later part gets a leading space only when DCL already has text, so a blank name
            ' never leaves a leading space.
            If Je_Text(inNazev) Then DCL = inNazev
            If Je_Text(inForma) Then
                If Je_Text(DCL) Then DCL = DCL & " " & inForma Else DCL = inForma
            End If
            If Je_Text(inSila) Then
                If Je_Text(DCL) Then DCL = DCL & " " & inSila Else DCL = inSila
            End If
            If Je_Text(inBaleni) Then
                If Je_Text(DCL) Then DCL = DCL & " " & inBaleni Else DCL = inBaleni
            End If
            Return DCL
        Catch
            ' Any exception while joining returns an empty string instead of propagating to the
            ' caller.
            Return ""
        End Try
    End Function

End Class
End Namespace
