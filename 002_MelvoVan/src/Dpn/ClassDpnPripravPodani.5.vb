Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Text
Imports System.Windows.Forms
Imports MelvoVan.Common
Imports MelvoVan.DpnPripravPodani

Namespace Dpn

Partial Public Class ClassDpnPripravPodani


#Region "Send_Dpn_PripravPodani"      ' Sestaveni RDPN, PTDPN a odeslání na server ČSSZ
    ''' <summary>
    ''' Builds the request for the part given by DilDpn (1, 3, 4 or 5) and sends it, or only prints,
    ''' depending on Param.CoTiskDokl. The outcome is reported through Answer.tmp. When HlaAll is
    ''' set, a report of sent and returned values is also shown.
    ''' </summary>
    Private Shared Sub Send_Dpn_PripravPodani(ByRef dpnPripravPodani As TypDpnPripravPodani)
        ' This is the report background for a failed or incomplete submission. It changes to white
        ' only after both statuses come back OK.
        Dim BArvaOZN As System.Drawing.Color = Drawing.Color.MistyRose
        ' Holds the serial number of the certificate named in the header. It is used only to pass
        ' that number to the certificate lookup.
        Dim HodSerNum As String = Nothing
        ' Stays Nothing unless one of the send branches runs and the service returns a result. All
        ' four service operations store their response here, so one check and one reporting path
        ' serve parts 1, 3, 4 and 5.
        Dim WResponse1 As IkreDpnPripravPodaniOdpovedType = Nothing
        ' The client is created before the Try, so an exception from its constructor is not caught
        ' here and reaches the caller without an answer file being written. Because the client
        ' exists before the Try, the Finally can close it on every path inside, including the
        ' early Exit Sub returns.
        Dim socket As New IkreDpnPripravPodaniPortTypev1Client()
        ' This setting applies to the whole process, not only to this client. It must be in place
        ' before the first call on socket.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' Every Exit Sub below passes through the Finally. The client is therefore released
        ' whether a request was sent, only printed, or never built.
        Try
            ' The With target is the ByRef structure itself. The Fill and Create calls below
            ' therefore receive the same instance the caller passed in.
            With dpnPripravPodani
                HodSerNum = .HlavickaDpn.SuklSn
                ' The client certificate is looked up in the current user's personal store by the
                ' serial number from the header. When no certificate matches, SetCertificate
                ' throws, and the catch reports it through the answer file before any request is
                ' sent.
                socket.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, HodSerNum)
                ' DilDpn 2 has no branch here. Like any other unlisted value, it leaves WResponse1
                ' empty and ends at the no-answer message.
                Select Case MyCInt(.HlavickaDpn.DilDpn)
                    ' Each Case picks three things: the request type, the Fill function that
                    ' builds it and the service operation that sends it. Otherwise the four Cases
                    ' follow the same pattern. CoTiskDokl "0" and "2" send, and "2" also creates a
                    ' PDF after a fully OK response.
                    Case 1
                        If .Param.CoTiskDokl = "0" Or .Param.CoTiskDokl = "2" Then
                            ' The Fill function is given the whole structure, not only the header,
                            ' so it works from the same data that the report later lists.
                            Dim item As IkreDpnPripravPodaniRdpn1Type = Fill_IkreDpnPripravPodaniRdpn1(dpnPripravPodani)
                            ' A Fill function returns Nothing when the form data cannot be built.
                            ' In that case the error is recorded and the method returns before any
                            ' network call.
                            If IsNothing(item) Then
                                ' The second argument names this method as the source of the
                                ' message. Nothing else is written to the answer file on this
                                ' path.
                                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniRdpn1.", "Send_Dpn_PripravPodani")
                                Exit Sub
                            End If
                            ' The call blocks until the service answers. A SOAP fault, a timeout
                            ' or a connection error throws here and goes to the Catch, and
                            ' WResponse1 stays Nothing.
                            WResponse1 = socket.IkreDpnPripravPodaniRdpn1(item)

                        ' A CoTiskDokl value outside "0", "1", "2" and "4", such as "3" or an
                        ' empty string, matches no branch. It leaves WResponse1 Nothing and ends
                        ' at the no-answer message below.
                        ElseIf .Param.CoTiskDokl = "1" Then
                            ' "1" and "4" are print-only modes: nothing is sent to the service.
                            ' "1" always produces the RDPN2 PDF and "4" always the PTDPN PDF,
                            ' whichever part DilDpn names.
                            Pis_OnlyPrint()
                            ' Print-only runs still depend on the certificate. The lookup above
                            ' runs before this branch, and if it throws, no PDF is made and the
                            ' Catch writes the error instead.
                            Create_Rdpn2PdfFile(dpnPripravPodani)
                            Exit Sub
                        ElseIf .Param.CoTiskDokl = "4" Then
                            Pis_OnlyPrint()
                            ' Even for part 1, mode "4" prints the PTDPN PDF rather than an RDPN
                            ' one.
                            Create_PtdpnPdfFile(dpnPripravPodani)
                            Exit Sub
                        End If
                    ' Part 3 follows the same pattern as part 1 but uses the RDPN3 request type
                    ' and operation.
                    Case 3
                        If .Param.CoTiskDokl = "0" Or .Param.CoTiskDokl = "2" Then
                            Dim item As IkreDpnPripravPodaniRdpn3Type = Fill_IkreDpnPripravPodaniRdpn3(dpnPripravPodani)
                            If IsNothing(item) Then
                                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniRdpn3.", "Send_Dpn_PripravPodani")
                                Exit Sub
                            End If
                            ' The response of the RDPN3 operation lands in the same variable and
                            ' is handled by the shared code below.
                            WResponse1 = socket.IkreDpnPripravPodaniRdpn3(item)
                        ElseIf .Param.CoTiskDokl = "1" Then
                            Pis_OnlyPrint()
                            Create_Rdpn2PdfFile(dpnPripravPodani)
                            Exit Sub
                        ElseIf .Param.CoTiskDokl = "4" Then
                            Pis_OnlyPrint()
                            Create_PtdpnPdfFile(dpnPripravPodani)
                            Exit Sub
                        End If
                    ' Part 4 builds and sends the PTDPN request type.
                    Case 4
                        If .Param.CoTiskDokl = "0" Or .Param.CoTiskDokl = "2" Then
                            Dim item As IkreDpnPripravPodaniPtdpnType = Fill_IkreDpnPripravPodaniPtdpn(dpnPripravPodani)
                            If IsNothing(item) Then
                                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniPtdpn.", "Send_Dpn_PripravPodani")
                                Exit Sub
                            End If
                            WResponse1 = socket.IkreDpnPripravPodaniPtdpn(item)
                        ElseIf .Param.CoTiskDokl = "1" Then
                            Pis_OnlyPrint()
                            Create_Rdpn2PdfFile(dpnPripravPodani)
                            Exit Sub
                        ElseIf .Param.CoTiskDokl = "4" Then
                            Pis_OnlyPrint()
                            ' For part 4, mode "4" prints the PTDPN PDF, the same document this
                            ' part sends in the modes that submit.
                            Create_PtdpnPdfFile(dpnPripravPodani)
                            Exit Sub
                        End If
                    ' Part 5 sends the HOL request type. Its report block below lists the
                    ' HlaOseLek change sections instead of address and employment data.
                    Case 5
                        If .Param.CoTiskDokl = "0" Or .Param.CoTiskDokl = "2" Then
                            Dim item As IkreDpnPripravPodaniHolType = Fill_IkreDpnPripravPodaniHol(dpnPripravPodani)
                            If IsNothing(item) Then
                                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniHol.", "Send_Dpn_PripravPodani")
                                Exit Sub
                            End If
                            WResponse1 = socket.IkreDpnPripravPodaniHol(item)
                        ElseIf .Param.CoTiskDokl = "1" Then
                            Pis_OnlyPrint()
                            Create_Rdpn2PdfFile(dpnPripravPodani)
                            Exit Sub
                        ElseIf .Param.CoTiskDokl = "4" Then
                            Pis_OnlyPrint()
                            Create_PtdpnPdfFile(dpnPripravPodani)
                            Exit Sub
                        End If
                End Select


                ' This point is reached only after a send branch has run without throwing. The
                ' print-only and fill-failure paths have already left the method.
                If Not IsNothing(WResponse1) Then
                    With WResponse1
                        ' These four members are the ones the status test below reads. If any of
                        ' them is Nothing, the outcome cannot be read and no answer lines are
                        ' written from the response.
                        If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then      ' a probehlo odeslání dat
                            ' Passing False overwrites any earlier Answer.tmp rather than
                            ' appending to it. Encoding.Default writes in the system ANSI code
                            ' page, so the reader must use the same code page.
                            Using sw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                ' Success needs both the transport status and the application
                                ' status to be OK. For example, if the transport status is OK but
                                ' the application status is not, the Else branch runs: the answer
                                ' file gets the error details and the report background stays
                                ' misty rose.
                                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                                    ' The PDF is created before the answer lines are written. An
                                    ' exception thrown while creating it therefore skips the
                                    ' success lines and goes to the catch.
                                    If dpnPripravPodani.Param.CoTiskDokl = "2" Then      'pokud se má rovnou tisknou, tak ho vytvořím
                                        ' In mode "2" the RDPN2 PDF is created whichever part was
                                        ' sent, the same document as print-only mode "1". Mode "0"
                                        ' sends without creating any PDF.
                                        Create_Rdpn2PdfFile(dpnPripravPodani)
                                    End If
                                    ' The calling application reads the success lines in this
                                    ' fixed order: NOERRORS, WASSEND, response time, result
                                    ' notice, submission ID, unified record number, response ID,
                                    ' request ID. Adding or reordering lines shifts every value
                                    ' the caller reads.
                                    Pis_Answer(sw, "NOERRORS")
                                    ' WASSEND directly follows NOERRORS and is written only on
                                    ' this success path. This lets the caller tell a completed
                                    ' send from every other outcome.
                                    Pis_Answer(sw, "WASSEND")
                                    Pis_Answer(sw, .OdpovedHlavicka.OdpovedInfo.Cas)
                                    Pis_Answer(sw, .OdpovedData.OznameniVysledku)
                                    Pis_Answer(sw, .OdpovedData.IdPodani)
                                    Pis_Answer(sw, .OdpovedHlavicka.JednotneEvidencniCislo)
                                    Pis_Answer(sw, .OdpovedHlavicka.OdpovedInfo.OdpovedId)

                                    ' The request ID is the last of the eight success lines.
                                    Pis_Answer(sw, .OdpovedHlavicka.OdpovedInfo.PozadavekId)

                                    '---------- zápis RozCis pro budoucí opravy --------------
                                    If Not GlobalParams.ZVb6 And MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn) = 1 Then
                                        ' The decision number is stored only after a fully OK
                                        ' response for part 1, and only when GlobalParams.ZVb6 is
                                        ' False. It is the same header value the report lists
                                        ' under "Číslo rozhodnutí".
                                        Zapis_CisloRozh(dpnPripravPodani.HlavickaDpn.CisloRozh)
                                    End If

                                    ' White marks full success in the report shown later.
                                    BArvaOZN = Drawing.Color.White
                                Else
                                    ' On a non-OK status, the error details go into the same
                                    ' answer file in place of the success lines.
                                    Pis_Chyba_Answer("Send_Dpn_PripravPodani", WResponse1, sw)
                                End If
                                ' Close flushes and releases the file while still inside the Using
                                ' block. The Dispose at End Using then acts on a writer that is
                                ' already closed, which StreamWriter allows.
                                sw.Close()
                            End Using
                            ' The report is built only after the answer file has been closed, so
                            ' the caller's result does not depend on the report.
                            If GlobalParams.HlaAll Then
                                ' RText collects the whole report as one string of CRLF-separated
                                ' rows. The report is shown only once, after every section has
                                ' been appended.
                                Dim RText As String = ""
                                ' RText starts empty and grows with every RtbStr call that
                                ' follows.
                                Pis_Vysledky_FrmRtb(RText, WResponse1)
                                ' The sent header values are appended after the result summary
                                ' that Pis_Vysledky_FrmRtb has written into RText.
                                RText = RText & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf
                                With dpnPripravPodani.HlavickaDpn
                                    ' Adds a row naming the part that was sent. For example, a
                                    ' DilDpn of "3" converts to 3 and adds the row "Díl EPN" with
                                    ' the value "RDPN3".
                                    Select Case MyCInt(.DilDpn)
                                        Case 1
                                            RText = RtbStr(RText, "Díl EPN", "RDPN1")
                                        Case 3
                                            RText = RtbStr(RText, "Díl EPN", "RDPN3")
                                        Case 4
                                            RText = RtbStr(RText, "Díl EPN", "PTDPN")
                                        Case 5
                                            RText = RtbStr(RText, "Díl EPN", "HOL")
                                        Case Else
                                            RText = RtbStr(RText, "Díl EPN", "????????????")
                                    End Select
                                    ' These rows are taken from the request header that the
                                    ' service echoes back in its response, not from
                                    ' dpnPripravPodani. KlientInfo and PozadavekInfo are read
                                    ' only when present.
                                    RText = RtbStr(RText, "Kód služby", WResponse1.OdpovedHlavicka.KodSluzby)
                                    If Not IsNothing(WResponse1.OdpovedHlavicka.PozadavekInfo) Then
                                        RText = RtbStr(RText, "Čas odeslání", WResponse1.OdpovedHlavicka.PozadavekInfo.Cas)
                                        RText = RtbStr(RText, "Vstup.kanál(6=B2B)", WResponse1.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        RText = RtbStr(RText, "Výstup.kanál(6=B2B)", WResponse1.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    If Not IsNothing(WResponse1.OdpovedHlavicka.KlientInfo) Then
                                        RText = RtbStr(RText, "Typ klienta(4=PZS)", WResponse1.OdpovedHlavicka.KlientInfo.TypKlienta)
                                    End If
                                    ' Inside this With, a leading dot means
                                    ' dpnPripravPodani.HlavickaDpn. That is why the response
                                    ' members above are written out in full with WResponse1. The
                                    ' rows from here on show the header as it was sent.
                                    RText = RtbStr(RText, "Číslo Q cert", .CertSn)
                                    RText = RtbStr(RText, "Subjekt Q cert", .CertSubj)
                                    ' This is the serial number used to look up the client
                                    ' certificate at the start of the method.
                                    RText = RtbStr(RText, "Číslo SÚKL cert", .SuklSn)
                                    RText = RtbStr(RText, "Subjekt SÚKL cert", .SuklSubj)
                                    RText = RtbStr(RText, "Verze služby", .VerzeSluzby)
                                    RText = RtbStr(RText, "Důvod/účel", .DuvodUcel)
                                    RText = RtbStr(RText, "Popis", .Popis)
                                    RText = RtbStr(RText, "IČPE", .IcpE)
                                    RText = RtbStr(RText, "Příjmení lékaře", .PriJmeLek)
                                    RText = RtbStr(RText, "Název ordinace", .NazOrd)
                                    RText = RtbStr(RText, "IČO", .Ico)
                                    RText = RtbStr(RText, "IČZ", .Icz)
                                    RText = RtbStr(RText, "IČP", .Icp)
                                    RText = RtbStr(RText, "Var. symbol", .VarSym)
                                    RText = RtbStr(RText, "Číslo certifikátu", .CisCer)
                                    RText = RtbStr(RText, "ID datové schránky", .IdDatSchr)
                                    RText = RtbStr(RText, "Kód OSSZ", .KodSsz)
                                    RText = RtbStr(RText, "Správce pojištění", .SpravcePoj)
                                    ' After a successful part 1 send, this same number is also
                                    ' stored by Zapis_CisloRozh.
                                    RText = RtbStr(RText, "Číslo rozhodnutí", .CisloRozh)
                                    RText = RtbStr(RText, "Opravné podání", .OprPod)
                                End With

                                ' The second sent section holds the form data. The insured person
                                ' block comes first for every part, and the rest depends on
                                ' DilDpn.
                                RText = RText & "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & vbCrLf

                                ' These six rows appear for every part.
                                With dpnPripravPodani.Pojistenec
                                    RText = RtbStr(RText, "Jméno", .Jme)
                                    RText = RtbStr(RText, "Příjmení", .Pri)
                                    RText = RtbStr(RText, "Titul", .Tit)
                                    RText = RtbStr(RText, "RČ", .Rc)
                                    RText = RtbStr(RText, "Dat.narození", .DatNar)
                                    RText = RtbStr(RText, "Telefon", .Tel)
                                End With
                                ' Loop counters for the walk-out slots and control dates below.
                                Dim p As Integer, q As Integer
                                ' Parts 1 and 3 list the residence address, the employment and the
                                ' incapacity data. Part 4 lists only the duration data, and part 5
                                ' only its change sections.
                                Select Case MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn)
                                    Case 1
                                        'Rdpn1
                                        With dpnPripravPodani.AdresaMistaPobytu
                                            RText = RtbStr(RText, "Ulice", .Uli)
                                            RText = RtbStr(RText, "Č.popis", .CisPop)
                                            RText = RtbStr(RText, "Č.ori", .CisOri)
                                            RText = RtbStr(RText, "Obec", .NazObce)
                                            RText = RtbStr(RText, "Dodatek", .Dodat)
                                            RText = RtbStr(RText, "PSČ", .Psc)
                                            RText = RtbStr(RText, "Kód státu", .KodStatu)
                                        End With
                                        ' The employer's address is nested in Zamestnani. Its
                                        ' labels start with "Zam-" to keep them apart from the
                                        ' residence rows.
                                        With dpnPripravPodani.Zamestnani
                                            RText = RtbStr(RText, "ID zaměstnavatele", .IdZam)
                                            RText = RtbStr(RText, "Název zaměstnavatele", .Nazev)
                                            RText = RtbStr(RText, "VS zaměstnavatele", .VarSym)
                                            RText = RtbStr(RText, "Profese", .Profese)
                                            With .Adresa
                                                RText = RtbStr(RText, "Zam-Ulice", .Uli)
                                                RText = RtbStr(RText, "Zam-Č.popis", .CisPop)
                                                RText = RtbStr(RText, "Zam-Č.ori", .CisOri)
                                                RText = RtbStr(RText, "Zam-Obec", .NazObce)
                                                RText = RtbStr(RText, "Zam-Dodatek", .Dodat)
                                                RText = RtbStr(RText, "Zam-PSČ", .Psc)
                                                RText = RtbStr(RText, "Zam-Kód státu", .KodStatu)
                                            End With
                                        End With
                                        ' For part 1 the incapacity block covers the issue date,
                                        ' start date, initial diagnosis, issuing doctor,
                                        ' incapacity details and walk-outs.
                                        With dpnPripravPodani.PracovniNeschopnostZacatek
                                            RText = RtbStr(RText, "Datum vys", .DatVys)
                                            RText = RtbStr(RText, "Datum nesch.od", .DatNesOd)
                                            RText = RtbStr(RText, "Počáteční Dg", .Dg)
                                            With .LekarVystavil
                                                RText = RtbStr(RText, "Vystavil název", .NazevPzs)
                                                RText = RtbStr(RText, "Vystavil IČO", .IcoPzs)
                                                RText = RtbStr(RText, "Vystavil IČZ", .IczPzs)
                                                RText = RtbStr(RText, "Vystavil IČPE", .Icpe)
                                                RText = RtbStr(RText, "Vystavil jméno", .JmeLek)
                                            End With
                                            With .UpresneniNeschopnosti
                                                RText = RtbStr(RText, "Nemoc/úraz", .NemUrz)
                                                RText = RtbStr(RText, "Prac. úraz", .PracUraz)
                                                RText = RtbStr(RText, "Úraz jiná osoba", .UrazJOs)
                                                RText = RtbStr(RText, "Alkohol/om. látky", .AlkOma)
                                            End With
                                            With .Vychazky
                                                RText = RtbStr(RText, "Datum vycházek od", .DatVychOd)
                                                RText = RtbStr(RText, "Datum vycházek do", .DatVychDo)
                                                ' There are five daily walk-out slots, indexes 0 to
                                                ' 4, shown as 1 to 5. Empty "from" or "to" entries
                                                ' are left out of the report.
                                                For q = 0 To 4
                                                    ' Example: with Od_(2) set and Do_(2) empty, only
                                                    ' the row "Vycházky 3 od" is added for that slot.
                                                    ' Od_ and Do_ must have at least five elements, or
                                                    ' the indexing throws and the Catch takes over.
                                                    If Je_Text(.VychDen.Od_(q)) Then
                                                        RText = RtbStr(RText, "Vycházky " & MyStr(q + 1, True) & " od", .VychDen.Od_(q))
                                                    End If
                                                    If Je_Text(.VychDen.Do_(q)) Then
                                                        RText = RtbStr(RText, "Vycházky " & MyStr(q + 1, True) & " do", .VychDen.Do_(q))
                                                    End If
                                                Next q
                                            End With
                                        End With
                                    ' Part 3 lists the same address and employment rows as part 1.
                                    ' Only its incapacity block differs.
                                    Case 3
                                        'Rdpn3
                                        With dpnPripravPodani.AdresaMistaPobytu
                                            RText = RtbStr(RText, "Ulice", .Uli)
                                            RText = RtbStr(RText, "Č.popis", .CisPop)
                                            RText = RtbStr(RText, "Č.ori", .CisOri)
                                            RText = RtbStr(RText, "Obec", .NazObce)
                                            RText = RtbStr(RText, "Dodatek", .Dodat)
                                            RText = RtbStr(RText, "PSČ", .Psc)
                                            RText = RtbStr(RText, "Kód státu", .KodStatu)
                                        End With
                                        With dpnPripravPodani.Zamestnani
                                            RText = RtbStr(RText, "ID zaměstnavatele", .IdZam)
                                            RText = RtbStr(RText, "Název zaměstnavatele", .Nazev)
                                            RText = RtbStr(RText, "VS zaměstnavatele", .VarSym)
                                            RText = RtbStr(RText, "Profese", .Profese)
                                            With .Adresa
                                                RText = RtbStr(RText, "Zam-Ulice", .Uli)
                                                RText = RtbStr(RText, "Zam-Č.popis", .CisPop)
                                                RText = RtbStr(RText, "Zam-Č.ori", .CisOri)
                                                RText = RtbStr(RText, "Zam-Obec", .NazObce)
                                                RText = RtbStr(RText, "Zam-Dodatek", .Dodat)
                                                RText = RtbStr(RText, "Zam-PSČ", .Psc)
                                                RText = RtbStr(RText, "Zam-Kód státu", .KodStatu)
                                            End With
                                        End With
                                        ' The end-of-leave part repeats the start data (issue
                                        ' date, from date, initial diagnosis, issuing doctor)
                                        ' before adding the end date, final diagnosis and deciding
                                        ' doctor.
                                        With dpnPripravPodani.PracovniNeschopnostUkonceni
                                            ' These rows use the same labels as the start block of
                                            ' part 1, so the repeated start data reads the same in
                                            ' both reports.
                                            RText = RtbStr(RText, "Datum vys", .DatVys)
                                            RText = RtbStr(RText, "Datum nesch.od", .DatNesOd)
                                            RText = RtbStr(RText, "Počáteční Dg", .Dg)
                                            With .LekarVystavil
                                                RText = RtbStr(RText, "Vystavil název", .NazevPzs)
                                                RText = RtbStr(RText, "Vystavil IČO", .IcoPzs)
                                                RText = RtbStr(RText, "Vystavil IČZ", .IczPzs)
                                                RText = RtbStr(RText, "Vystavil IČPE", .Icpe)
                                                RText = RtbStr(RText, "Vystavil jméno", .JmeLek)
                                            End With
                                            With .UpresneniNeschopnosti
                                                RText = RtbStr(RText, "Nemoc/úraz", .NemUrz)
                                                RText = RtbStr(RText, "Prac. úraz", .PracUraz)
                                                RText = RtbStr(RText, "Úraz jiná osoba", .UrazJOs)
                                                RText = RtbStr(RText, "Alkohol/om. látky", .AlkOma)
                                            End With
                                            ' From here on come the rows that part 1 lacks: the
                                            ' end issue date, the end date and the final
                                            ' diagnosis.
                                            RText = RtbStr(RText, "Datum vys.ukončení", .DatVysUkon)
                                            RText = RtbStr(RText, "Datum nesch.do", .DatNesDo)
                                            RText = RtbStr(RText, "Konečná Dg", .DgKonec)
                                            ' The deciding doctor's rows use "Rozhodl" labels to
                                            ' keep them apart from the issuing doctor's rows
                                            ' above.
                                            With .LekarRozhodl
                                                RText = RtbStr(RText, "Rozhodl název", .NazevPzs)
                                                RText = RtbStr(RText, "Rozhodl IČO", .IcoPzs)
                                                RText = RtbStr(RText, "Rozhodl IČZ", .IczPzs)
                                                RText = RtbStr(RText, "Rozhodl IČPE", .Icpe)
                                                RText = RtbStr(RText, "Rozhodl jméno", .JmeLek)
                                            End With
                                        End With

                                    ' The duration confirmation sends no address or employment
                                    ' block, so none is listed here.
                                    Case 4
                                        'Ptdpn
                                        With dpnPripravPodani.PracovniNeschopnostTrvani
                                            ' Part 4 lists the confirmation issue date, the date
                                            ' the duration is confirmed to, the confirming doctor
                                            ' and the expected end date.
                                            RText = RtbStr(RText, "Datum vys.trvání", .DatVysPtdpn)
                                            RText = RtbStr(RText, "Datum trvání PN", .DatVysKeDni)
                                            With .LekarPotvrdil
                                                RText = RtbStr(RText, "Potvrdil název", .NazevPzs)
                                                RText = RtbStr(RText, "Potvrdil IČO", .IcoPzs)
                                                RText = RtbStr(RText, "Potvrdil IČZ", .IczPzs)
                                                RText = RtbStr(RText, "Potvrdil IČPE", .Icpe)
                                                RText = RtbStr(RText, "Potvrdil jméno", .JmeLek)
                                            End With
                                            RText = RtbStr(RText, "Prav. doba trvání DPN do", .DatPravTrvDo)
                                        End With

                                    ' The reporting part lists only the sections of HlaOseLek.
                                    ' Empty fields are still passed to RtbStr.
                                    Case 5
                                        'Hol

                                        With dpnPripravPodani.HlaOseLek
                                            ' Labels in this part carry prefixes such as "Změna-"
                                            ' and "Předal". They separate the several addresses
                                            ' and doctors held in HlaOseLek.
                                            With .LekarVystavil
                                                RText = RtbStr(RText, "Vystavil název", .NazevPzs)
                                                RText = RtbStr(RText, "Vystavil IČO", .IcoPzs)
                                                RText = RtbStr(RText, "Vystavil IČZ", .IczPzs)
                                                RText = RtbStr(RText, "Vystavil IČPE", .Icpe)
                                                RText = RtbStr(RText, "Vystavil jméno", .JmeLek)
                                            End With
                                            ' The changed residence has its own validity range,
                                            ' PlatOd to PlatDo, listed after the address rows.
                                            With .ZmenaMistaPobytu
                                                RText = RtbStr(RText, "Změna-Ulice", .Uli)
                                                RText = RtbStr(RText, "Změna-Č.popis", .CisPop)
                                                RText = RtbStr(RText, "Změna-Č.ori", .CisOri)
                                                RText = RtbStr(RText, "Změna-Obec", .NazObce)
                                                RText = RtbStr(RText, "Změna-Dodatek", .Dodat)
                                                RText = RtbStr(RText, "Změna-PSČ", .Psc)
                                                RText = RtbStr(RText, "Změna-Kód státu", .KodStatu)
                                                RText = RtbStr(RText, "Změna-datum od", .PlatOd)
                                                RText = RtbStr(RText, "Změna-datum do", .PlatDo)
                                            End With
                                            With .ZmenaDiagnozy
                                                RText = RtbStr(RText, "Změna dg-datum od", .DatZme)
                                                RText = RtbStr(RText, "Změna Dg", .Dg)
                                            End With
                                            With .PoruseniLecebnehoRezimu
                                                ' A breach of the treatment regime is listed
                                                ' together with its note.
                                                RText = RtbStr(RText, "Poruš.léč.režimu", .PorusLecRez)
                                                RText = RtbStr(RText, "Poruš.léč.režimu pozn", .PoznPorRez)
                                            End With
                                            With .PredaniDoPece
                                                RText = RtbStr(RText, "Předání do péče", .PredDoPece)
                                                ' DatZme appears in several sections with different
                                                ' meanings. The label, not the field name, tells
                                                ' which date a row shows.
                                                RText = RtbStr(RText, "Datum předání do péče", .DatZme)
                                            End With
                                            With .PrevzetiDoPece
                                                RText = RtbStr(RText, "Převzetí do péče", .PrevDoPece)
                                                RText = RtbStr(RText, "Datum převzetí do péče", .DatZme)
                                                ' The handing-over doctor is nested under the
                                                ' taking-over section, PrevzetiDoPece.
                                                With .LekarPredal
                                                    RText = RtbStr(RText, "Předal název", .NazevPzs)
                                                    RText = RtbStr(RText, "Předal IČO", .IcoPzs)
                                                    RText = RtbStr(RText, "Předal IČZ", .IczPzs)
                                                    RText = RtbStr(RText, "Předal IČPE", .Icpe)
                                                    RText = RtbStr(RText, "Předal jméno", .JmeLek)
                                                End With
                                            End With
                                            With .ZmenaVychazek
                                                RText = RtbStr(RText, "Změna vycházek od", .Vychazky.DatVychOd)
                                                RText = RtbStr(RText, "Změna vycházek do", .Vychazky.DatVychDo)
                                                ' Same five walk-out slots as part 1, read from the
                                                ' change-of-walk-outs block.
                                                For p = 0 To 4
                                                    ' Example: with p = 0 and a "from" time set, the row
                                                    ' "Vycházky 1 od" is added. Each For starts its
                                                    ' counter at 0, so no value carries over between the
                                                    ' loops that use p and q.
                                                    If Je_Text(.Vychazky.VychDen.Od_(p)) Then
                                                        RText = RtbStr(RText, "Vycházky " & MyStr(p + 1, True) & " od", .Vychazky.VychDen.Od_(p))
                                                    End If
                                                    If Je_Text(.Vychazky.VychDen.Do_(p)) Then
                                                        RText = RtbStr(RText, "Vycházky " & MyStr(p + 1, True) & " do", .Vychazky.VychDen.Do_(p))
                                                    End If
                                                Next p
                                                ' These three rows follow the slots and are passed
                                                ' to RtbStr even when empty.
                                                RText = RtbStr(RText, "Povolení vycházek", .PovolVych)
                                                RText = RtbStr(RText, "Zrušení vycházek", .ZrusVych)
                                                RText = RtbStr(RText, "Individuální vycházky", .IndVych)
                                            End With
                                            ' The hospitalisation change is listed with its from
                                            ' and to dates.
                                            With .ZmenaHospitalizace
                                                RText = RtbStr(RText, "Změna hospital.", .ZmenaHosp)
                                                RText = RtbStr(RText, "Změna hospital. od", .HospOd)
                                                RText = RtbStr(RText, "Změna hospital. do", .HospDo)
                                            End With
                                        End With
                                End Select
                                ' The control dates and the mode come from Param. They are listed
                                ' for every part, after the part-specific block.
                                With dpnPripravPodani.Param
                                    ' Ten control-date slots, indexes 0 to 9, shown as 1 to 10.
                                    ' DatKon must have at least ten elements, and blank dates are
                                    ' skipped.
                                    For q = 0 To 9
                                        If Je_Text(.DatKon(q)) Then
                                            ' Example: if only DatKon(9) is filled, a single row
                                            ' "Datum kontroly 10" is added.
                                            RText = RtbStr(RText, "Datum kontroly " & MyStr(q + 1, True), .DatKon(q))
                                        End If
                                    Next q
                                    If Je_Text(.CoTiskDokl) Then
                                        ' On this path the value is "0" or "2", because only those
                                        ' modes lead to a response.
                                        RText = RtbStr(RText, "Odeslat/Tisk", .CoTiskDokl)
                                    End If
                                End With
                                ' The last section holds the values returned by the service. Here
                                ' += gives the same result as the concatenation used for the
                                ' earlier headings.
                                RText += "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & vbCrLf


                                ' Returned fields are each checked for Nothing, because the
                                ' service may leave any of them out of the response.
                                If Not IsNothing(WResponse1.verzeSluzby) Then
                                    ' The returned service version appears here, and the version
                                    ' that was sent appears in the header section above.
                                    RText = RtbStr(RText, "Verze služby", WResponse1.verzeSluzby)
                                End If
                                With WResponse1
                                    ' The submission ID and result notice are listed only when the
                                    ' response carries a data part.
                                    If Not IsNothing(.OdpovedData) Then
                                        With .OdpovedData
                                            If Not IsNothing(.IdPodani) Then
                                                RText = RtbStr(RText, "ID podání", .IdPodani)
                                            End If
                                            If Not IsNothing(.OznameniVysledku) Then
                                                RText = RtbStr(RText, "Oznámení výsledku", .OznameniVysledku)
                                            End If
                                        End With
                                    End If
                                    With .OdpovedHlavicka
                                        If Not IsNothing(.JednotneEvidencniCislo) Then RText = RtbStr(RText, "Jednotné evid. číslo", .JednotneEvidencniCislo)
                                        ' KlientInfo and the OrganizaceInfo nested in it are each
                                        ' checked before their members are read.
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                If Not IsNothing(.IdentifikatorDatoveSchranky) Then
                                                    RText = RtbStr(RText, "ID datové schránky", .IdentifikatorDatoveSchranky)
                                                End If
                                                If Not IsNothing(.JmenoUzivatele) Then
                                                    RText = RtbStr(RText, "Jméno uživatele", .JmenoUzivatele)
                                                End If
                                                If Not IsNothing(.KlientId) Then
                                                    RText = RtbStr(RText, "ID klienta", .KlientId)
                                                End If
                                                If Not IsNothing(.OrganizaceInfo) Then
                                                    With .OrganizaceInfo
                                                        If Not IsNothing(.CisloCertifikatu) Then
                                                            RText = RtbStr(RText, "Číslo certifikátu", .CisloCertifikatu)
                                                        End If
                                                        If Not IsNothing(.ICO) Then
                                                            RText = RtbStr(RText, "IČO", .ICO)
                                                        End If
                                                        If Not IsNothing(.NazevOrganizace) Then
                                                            RText = RtbStr(RText, "Název organizace", .NazevOrganizace)
                                                        End If
                                                        If Not IsNothing(.VariabilniSymbol) Then
                                                            RText = RtbStr(RText, "Variabilní symbol", .VariabilniSymbol)
                                                        End If
                                                    End With
                                                End If
                                            End With
                                        End If
                                        If Not IsNothing(.KodSluzby) Then RText = RtbStr(RText, "Kód služby", .KodSluzby)
                                        ' OdpovedInfo needs no check here, because the condition
                                        ' guarding this whole block already required it.
                                        With .OdpovedInfo
                                            If Not IsNothing(.Cas) Then
                                                RText = RtbStr(RText, "Čas odpovědi", .Cas)
                                            End If
                                            If Not IsNothing(.OdpovedId) Then
                                                RText = RtbStr(RText, "ID odpovědi", .OdpovedId)
                                            End If
                                            If Not IsNothing(.PozadavekId) Then
                                                RText = RtbStr(RText, "ID požadavku", .PozadavekId)
                                            End If
                                        End With
                                        With .PozadavekInfo
                                        End With
                                    End With
                                End With
                                ' The title names the service code for the part that was sent. The
                                ' background is white after success and misty rose otherwise.
                                ShowFormRtbTest("stav odeslání    " & Dej_KodSluzbyDpn(MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn)) & "    ...", RText, BArvaOZN)
                            End If
                        Else
                            ' Reached when the response exists but lacks its header, application
                            ' status, response info or status, so its outcome cannot be read.
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Dpn_PripravPodani")
                        End If
                    End With
                Else
                    ' A missing response is reached in three cases: CoTiskDokl is not "0", "1",
                    ' "2" or "4"; DilDpn is not 1, 3, 4 or 5; or the service call returned
                    ' Nothing. In each case nothing was written yet, so the no-answer message
                    ' becomes the answer.
                    If Not (MyCInt(dpnPripravPodani.HlavickaDpn.DilDpn) = 1 And dpnPripravPodani.Param.CoTiskDokl = "1") Then
                        ' Writes the no-answer message with this method's name as the source.
                        ' There are no response details to report on this path.
                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Dpn_PripravPodani")
                    End If

                End If

            End With

        Catch ex As Exception
            ' Any exception ends here: a certificate that cannot be found, a network or SOAP
            ' fault, or a missing response field while reporting. It is logged, and its message
            ' goes to the answer file so the caller sees the failure.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Dpn_PripravPodani")
        Finally
            ' A faulted WCF channel cannot be closed in an orderly way, so Abort releases it at
            ' once.
            If socket.State = CommunicationState.Faulted Then
                socket.Abort()
            Else
                Try
                    ' Close waits for an orderly shutdown and can still throw, for example on a
                    ' timeout or a communication error.
                    socket.Close()
                Catch
                    ' If Close fails, Abort releases the client instead. No exception then leaves
                    ' the Finally, and the answer already written remains the result.
                    socket.Abort()
                End Try
            End If
        End Try
    End Sub
#End Region

End Class
End Namespace
