' Queries the ČSSZ DPN case service by birth number (RC) and turns the reply into a line-per-value
' Answer.tmp file in the temp folder. DpnVratPripadyDleRc_CSSZ takes a TypDpnVratPripadyDleRc
' filled by the caller, builds the request through Fill_IkreDpnVratPripadyDleRc, and calls the
' service with a client certificate from the current user's store. It then writes the result or
' error details to Answer.tmp and, when GlobalParams.HlaAll is set, shows a report of sent and
' returned values. Vzorove_Naplneni_DpnVratPripadyDleRc uses Vynulovani_DpnVratPripadyDleRc to
' clear a record before filling it with sample values.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce

Namespace Dpn

Partial Public Class ClassDpnVratPripady

    ''' <summary>
    ''' Runs one request and reply cycle: fill request, call service, write Answer.tmp, optionally
    ''' show the report. The record supplies the request values and the certificate serial number.
    ''' Failures at each stage go to Zapis_Chyby_do_Answer_TMP with this method's name, so the
    ''' caller gets an error text instead of an exception.
    ''' </summary>
    Private Shared Sub DpnVratPripadyDleRc_CSSZ(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc)
        ' Shared by the file writer and the report. It stays 0 unless the success branch with
        ' OdpovedData sets it, so on an error reply the report's case loop does not run.
        Dim lPocet As Int64 = 0
        Dim strSukl_Sn As String
        Dim objDpnVratPripadyDleRc As DpnVratPripady.IkreDpnVratPripadyDleRcType
        ' Created before the Try so that the Finally block can always close or abort it, even when
        ' setting the certificate or building the request fails.
        Dim clsPort = New DpnVratPripady.IkreDpnVratPripadyPortTypev1Client
        Dim objOdpDpnVratPripadyDleRc As DpnVratPripady.IkreDpnVratPripadyOdpovedType
        ' Zapnutí vyšší úrčovnosti TLS a SSL
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Try
            ' SuklSn is the serial number used to find the client certificate in the CurrentUser
            ' personal (My) store. If no certificate matches, SetCertificate throws, and the Catch
            ' block below reports the message.
            strSukl_Sn = outDpnVratPripadyDleRc.SuklSn
            clsPort.ClientCredentials.ClientCertificate.SetCertificate(
                StoreLocation.CurrentUser,
                StoreName.My,
                X509FindType.FindBySerialNumber,
                strSukl_Sn)
            ' Nothing here means the request could not be built from the record, which leads to
            ' the error message in the outer Else branch.
            objDpnVratPripadyDleRc = Fill_IkreDpnVratPripadyDleRc(outDpnVratPripadyDleRc)
            ' MistyRose marks a failed call in the report window. It becomes White only when both
            ' the header status and the application status are OK.
            Dim _EHL_Color As Color = Color.MistyRose
            If IsNothing(objDpnVratPripadyDleRc) = False Then
                objOdpDpnVratPripadyDleRc = clsPort.IkreDpnVratPripadyDleRc(objDpnVratPripadyDleRc)
                If IsNothing(objOdpDpnVratPripadyDleRc) = False Then
                    With objOdpDpnVratPripadyDleRc
                        ' Every part checked here is read further on, so a reply missing any of
                        ' them is reported as "no reply" rather than being parsed.
                        If IsNothing(.OdpovedHlavicka) = False AndAlso IsNothing(.AplikacniStatus) = False _
                                AndAlso IsNothing(.OdpovedHlavicka.OdpovedInfo) = False AndAlso IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) = False Then
                            ' Append is False, so each call overwrites Answer.tmp. Text uses the
                            ' system default encoding.
                            Using writer As StreamWriter = New System.IO.StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)

                                ' Both the header status and the application status must be OK.
                                ' Otherwise the file gets error details instead of data.
                                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratPripady.StatusKodType.OK _
                                                    And .AplikacniStatus.VysledekKod = DpnVratPripady.AplikacniStatusKodType.OK Then
                                    ' Success layout: the line NOERRORS, then the case count, then
                                    ' 11 lines per case in the fixed order below. A reader of
                                    ' Answer.tmp depends on this exact order.
                                    Pis_Answer(writer, "NOERRORS")
                                    If IsNothing(.OdpovedData) = False Then
                                        With .OdpovedData
                                            ' The count is the smallest of the server's total, the
                                            ' requested page size and the array length. Example:
                                            ' total 25, requested 10, 8 cases returned gives 10
                                            ' here, then 8 after the length check below.
                                            If Convert.ToInt64(.CelkovyPocetZaznamu) > Convert.ToInt64(objDpnVratPripadyDleRc.PozadavekData.Strankovani.Pocet) Then
                                                lPocet = Convert.ToInt64(objDpnVratPripadyDleRc.PozadavekData.Strankovani.Pocet)
                                            Else
                                                lPocet = Convert.ToInt64(.CelkovyPocetZaznamu)
                                            End If
                                            ' With no case array the count becomes 0, which also
                                            ' keeps the loop and the report loop from indexing a
                                            ' missing array.
                                            If IsNothing(.PripadDpn) Then
                                                lPocet = 0
                                            ElseIf lPocet > .PripadDpn.Length Then
                                                lPocet = .PripadDpn.Length
                                            End If
                                            Pis_Answer(writer, MyStr(lPocet, True))
                                            If lPocet > 0 Then
                                                ' The loop reads PripadDpn by position from 0 up to
                                                ' the count, which is also capped at the number of
                                                ' cases returned.
                                                For i1 As Int64 = 0 To lPocet - 1
                                                    ' A Nothing entry is skipped and writes no lines,
                                                    ' while the count written above is unchanged.
                                                    If IsNothing(.PripadDpn(i1)) = False Then
                                                        With .PripadDpn(i1)
                                                            Pis_Answer(writer, .CisloRozhodnuti)
                                                            Pis_Answer(writer, .Icpe)
                                                            Pis_Answer(writer, .NazevPzs)
                                                            Pis_Answer(writer, .JmenoLekare)
                                                            Pis_Answer(writer, .RodneCislo)
                                                            Pis_Answer(writer, .Jmeno)
                                                            Pis_Answer(writer, .Prijmeni)
                                                            ' Dates use the dd.MM.yyyy format. Optional dates
                                                            ' that the reply marks as not specified write an
                                                            ' empty line, so the case still takes 11 lines.
                                                            Pis_Answer(writer, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                            If .DatumPotvrzeniTrvaniSpecified Then
                                                                Pis_Answer(writer, .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                            Else
                                                                Pis_Answer(writer, "")
                                                            End If
                                                            If .DatumUkonceniSpecified Then
                                                                Pis_Answer(writer, .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                            Else
                                                                Pis_Answer(writer, "")
                                                            End If
                                                            Pis_Answer(writer, .StavPripadu)
                                                        End With
                                                    End If
                                                Next
                                            End If
                                        End With
                                    Else
                                        ' Without OdpovedData the count line is still written, as
                                        ' 0, so the file keeps its header layout.
                                        Pis_Answer(writer, "0")
                                    End If
                                    _EHL_Color = Color.White
                                Else
                                    ' On a non-OK status the error details from the reply are
                                    ' written into the same Answer.tmp in place of NOERRORS and
                                    ' data.
                                    Pis_Chyba_Answer(NameOf(DpnVratPripadyDleRc_CSSZ), objOdpDpnVratPripadyDleRc, writer)
                                End If
                                writer.Close()
                            End Using

                            ' The report is built whenever HlaAll is set, whether the status was
                            ' OK or not. The background color tells the two apart.
                            If GlobalParams.HlaAll = True Then
                                Dim _TmpTxt = ""
                                Pis_Vysledky_FrmRtb(_TmpTxt, objOdpDpnVratPripadyDleRc)


                                ' ----------------------------- Odeslané hodnoty  ----------------------------
                                _TmpTxt += "  ---------------------  ODESLANÉ HODNOTY ------------------------" + vbNewLine

                                ' The "sent values" part mixes fields echoed in the reply header
                                ' with the values from the caller's record.
                                _TmpTxt = RtbStr(_TmpTxt, "Kód služby ADR", objOdpDpnVratPripadyDleRc.OdpovedHlavicka.KodSluzby)
                                If Not IsNothing(objOdpDpnVratPripadyDleRc.OdpovedHlavicka.PozadavekInfo) Then
                                    _TmpTxt = RtbStr(_TmpTxt, "Čas odeslání ADR", objOdpDpnVratPripadyDleRc.OdpovedHlavicka.PozadavekInfo.Cas)
                                    _TmpTxt = RtbStr(_TmpTxt, "Vstup.kanál(6=B2B)", objOdpDpnVratPripadyDleRc.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                    _TmpTxt = RtbStr(_TmpTxt, "Výstup.kanál(6=B2B)", objOdpDpnVratPripadyDleRc.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                End If
                                If Not IsNothing(objOdpDpnVratPripadyDleRc.OdpovedHlavicka.KlientInfo) Then _TmpTxt = RtbStr(_TmpTxt, "Typ klienta(4=PZS)", objOdpDpnVratPripadyDleRc.OdpovedHlavicka.KlientInfo.TypKlienta)
                                _TmpTxt = RtbStr(_TmpTxt, "Číslo Q cert", outDpnVratPripadyDleRc.CertSn)
                                _TmpTxt = RtbStr(_TmpTxt, "Číslo SÚKL cert", outDpnVratPripadyDleRc.SuklSn)
                                _TmpTxt = RtbStr(_TmpTxt, "Verze služby", outDpnVratPripadyDleRc.VerzeSluzby)
                                _TmpTxt = RtbStr(_TmpTxt, "Důvod/účel", outDpnVratPripadyDleRc.DuvodUcel)
                                _TmpTxt = RtbStr(_TmpTxt, "Popis", outDpnVratPripadyDleRc.Popis)
                                _TmpTxt = RtbStr(_TmpTxt, "IČPE", outDpnVratPripadyDleRc.IcpE)
                                _TmpTxt = RtbStr(_TmpTxt, "Příjmení lékaře", outDpnVratPripadyDleRc.PriJmeLek)
                                _TmpTxt = RtbStr(_TmpTxt, "Název ordinace", outDpnVratPripadyDleRc.NazOrd)
                                _TmpTxt = RtbStr(_TmpTxt, "IČO", outDpnVratPripadyDleRc.Ico)
                                _TmpTxt = RtbStr(_TmpTxt, "Var. symbol", outDpnVratPripadyDleRc.VarSym)
                                _TmpTxt = RtbStr(_TmpTxt, "Číslo certifikátu", outDpnVratPripadyDleRc.CisCer)
                                _TmpTxt = RtbStr(_TmpTxt, "ID datové schránky", outDpnVratPripadyDleRc.IdDatSchr)
                                _TmpTxt = RtbStr(_TmpTxt, "Bez podání", outDpnVratPripadyDleRc.BezPodani)
                                _TmpTxt = RtbStr(_TmpTxt, "Rodné číslo", outDpnVratPripadyDleRc.Rc)
                                _TmpTxt = RtbStr(_TmpTxt, "Start", outDpnVratPripadyDleRc.Strankovani.Start)
                                _TmpTxt = RtbStr(_TmpTxt, "Počet záznamů", outDpnVratPripadyDleRc.Strankovani.Pocet)
                                ' Sort attribute codes 1 to 11 follow the same field order as the
                                ' 11 lines per case in Answer.tmp. Any other value is shown as
                                ' DatumVystaveni.
                                Select Case outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut
                                    Case "1" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "CisloRozhodnuti")
                                    Case "2" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "Icpe")
                                    Case "3" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "NazevPzs")
                                    Case "4" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "JmenoLekare")
                                    Case "5" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "RodneCislo")
                                    Case "6" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "Jmeno")
                                    Case "7" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "Prijmeni")
                                    Case "8" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "DatumVystaveni")
                                    Case "9" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "DatumPotvrzeniTrvani")
                                    Case "10" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "DatumUkonceni")
                                    Case "11" : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "StavPripadu")
                                    Case Else : _TmpTxt = RtbStr(_TmpTxt, "Atribut třídění", "DatumVystaveni")
                                End Select
                                _TmpTxt = RtbStr(_TmpTxt, "Vzestupně", outDpnVratPripadyDleRc.Strankovani.Trideni.Vzestupne)


                                ' ----------------------------- Vrácené hodnoty  ----------------------------
                                _TmpTxt += "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" + vbNewLine
                                ' The same count as in the file is reused, so the report lists
                                ' exactly the cases that were written, or none after an error
                                ' status.
                                If IsNothing(.OdpovedData) = False Then
                                    With .OdpovedData
                                        _TmpTxt = RtbStr(_TmpTxt, "Celkový počet záznamů", .CelkovyPocetZaznamu)
                                        _TmpTxt = RtbStr(_TmpTxt, "Načtený počet záznamů", MyStr(lPocet, True))
                                        _TmpTxt += "  -------------------------------------------------------------------" + vbNewLine
                                        ' A positive count means the case array exists and holds
                                        ' at least this many items, so the indexing below stays in
                                        ' range.
                                        If lPocet > 0 Then
                                            For i1 As Int64 = 0 To lPocet - 1
                                                If IsNothing(.PripadDpn(i1)) = False Then
                                                    With .PripadDpn(i1)
                                                        ' AttrStr receives the sort code and this field's
                                                        ' position, 1 to 11, which matches the numbering in
                                                        ' the sort attribute mapping above.
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 1) + "Číslo rozhodnutí", .CisloRozhodnuti)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 2) + "IČPE u rozhodnutí", .Icpe)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 3) + "Název PZS", .NazevPzs)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 4) + "Jméno lékaře", .JmenoLekare)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 5) + "Rodné číslo", .RodneCislo)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 6) + "Jméno pacienta", .Jmeno)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 7) + "Příjmení pacienta", .Prijmeni)
                                                        _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 8) + "Datum vystavení", .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                        If .DatumPotvrzeniTrvaniSpecified Then _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 9) + "Datum potv. trvání", .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy")) Else _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 9) + "Datum potv. trvání", "")
                                                        If .DatumUkonceniSpecified Then _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 10) + "Datum ukončení", .DatumUkonceni.ToString("dd.MM.yyyy")) Else _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 10) + "Datum ukončení", "")
                                                        ' Codes OTV, RZP, UKC and STR are shown with their
                                                        ' Czech descriptions. Any other value is shown as
                                                        ' unknown ("neznámý").
                                                        Select Case .StavPripadu
                                                            Case "OTV" : _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 11) + "Stav případu", "OTV - otevřený – případ není ukončený (nedošel 3. díl RDPN)")
                                                            Case "RZP" : _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 11) + "Stav případu", "RZP - rozpracovaný - případ není ukončený a existuje k němu alespoň jedno ještě nezpracované podání")
                                                            Case "UKC" : _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 11) + "Stav případu", "UKC - ukončený – případ je ukončený (došel 3. díl RDPN)")
                                                            Case "STR" : _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 11) + "Stav případu", "STR - stornovaný – případ byl v agendovém systému ČSSZ stornován")
                                                            Case Else : _TmpTxt = RtbStr(_TmpTxt, AttrStr(outDpnVratPripadyDleRc.Strankovani.Trideni.Atribut, 11) + "Stav případu", "neznámý")
                                                        End Select
                                                        _TmpTxt += "  -------------------------------------------------------------------" + vbNewLine
                                                    End With
                                                End If
                                            Next
                                        End If
                                    End With
                                Else
                                    ' Without OdpovedData the report shows a total of 0 and no
                                    ' cases.
                                    _TmpTxt = RtbStr(_TmpTxt, "Celkový počet záznamů", CStr(0))
                                    _TmpTxt += "  -------------------------------------------------------------------" + vbNewLine
                                End If
                                _TmpTxt = RtbStr(_TmpTxt, "Verze služby", .verzeSluzby)

                                ' The header and its OdpovedInfo were checked for Nothing before
                                ' the file was written, so they can be read here. KlientInfo is
                                ' optional and checked separately.
                                With .OdpovedHlavicka
                                    _TmpTxt = RtbStr(_TmpTxt, "JEČ", .JednotneEvidencniCislo)
                                    _TmpTxt = RtbStr(_TmpTxt, "Kód služby", .KodSluzby)
                                    If Not IsNothing(.KlientInfo) Then
                                        With .KlientInfo
                                            _TmpTxt = RtbStr(_TmpTxt, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                            _TmpTxt = RtbStr(_TmpTxt, "Jméno uživatele", .JmenoUzivatele)
                                            _TmpTxt = RtbStr(_TmpTxt, "Klient ID", .KlientId)
                                            With .OrganizaceInfo
                                                _TmpTxt = RtbStr(_TmpTxt, "Číslo certifikátu", .CisloCertifikatu)
                                                _TmpTxt = RtbStr(_TmpTxt, "IČO", .ICO)
                                                _TmpTxt = RtbStr(_TmpTxt, "Název organizace", .NazevOrganizace)
                                                _TmpTxt = RtbStr(_TmpTxt, "Variabilní symbol", .VariabilniSymbol)
                                            End With
                                            ' The client type enum is turned into its short label.
                                            ' A value outside the five listed types is shown as
                                            ' "???".
                                            If .TypKlienta = DpnVratPripady.TypKlientaType.FO Then
                                                _TmpTxt = RtbStr(_TmpTxt, "Typ klienta", "FO")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.OSVC Then
                                                _TmpTxt = RtbStr(_TmpTxt, "Typ klienta", "OSVC")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.OVM Then
                                                _TmpTxt = RtbStr(_TmpTxt, "Typ klienta", "OVM")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.PO Then
                                                _TmpTxt = RtbStr(_TmpTxt, "Typ klienta", "PO")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.PZS Then
                                                _TmpTxt = RtbStr(_TmpTxt, "Typ klienta", "PZS")
                                            Else
                                                _TmpTxt = RtbStr(_TmpTxt, "Typ klienta", "???")
                                            End If
                                        End With
                                    End If
                                    With .OdpovedInfo
                                        ' Unlike the case dates, the response time includes hours,
                                        ' minutes and seconds.
                                        _TmpTxt = RtbStr(_TmpTxt, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                        _TmpTxt = RtbStr(_TmpTxt, "Odpověd ID", .OdpovedId)
                                        _TmpTxt = RtbStr(_TmpTxt, "Požadavek ID", .PozadavekId)
                                    End With
                                End With

                                ' The color is MistyRose unless both statuses were OK.
                                ShowFormRtbTest("vrať moje případy dle RČ ...", _TmpTxt, _EHL_Color)
                            End If
                        Else
                            ' The reply exists but lacks a header part or a status, so it is
                            ' reported the same way as a missing reply.
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", NameOf(DpnVratPripadyDleRc_CSSZ))
                        End If
                    End With
                Else
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", NameOf(DpnVratPripadyDleRc_CSSZ))
                End If
            Else
                ' Fill_IkreDpnVratPripadyDleRc returned Nothing, so no call was made.
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratPripadyDleRc.", NameOf(DpnVratPripadyDleRc_CSSZ))
            End If

        Catch ex As Exception
            ' Any exception, including a missing certificate or a communication error, is logged
            ' and its message is written as the answer error.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(DpnVratPripadyDleRc_CSSZ))
        Finally
            Try
                ' A faulted WCF channel must be aborted, because Close on it throws. If Close
                ' fails in the Else branch too, the Catch block still aborts, so the client is
                ' released either way.
                If clsPort.State = System.ServiceModel.CommunicationState.Faulted Then
                    clsPort.Abort()
                Else
                    clsPort.Close()
                End If
            Catch
                clsPort.Abort()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Clears every string field of the record, including the nested paging (Strankovani) and
    ''' sorting (Trideni) fields, to empty strings. It is passed ByRef so the caller's variable
    ''' receives the cleared values.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnVratPripadyDleRc(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc)
        With outDpnVratPripadyDleRc
            .CertSn = ""
            .SuklSn = ""
            .VerzeSluzby = ""
            .DuvodUcel = ""
            .Popis = ""
            .IcpE = ""
            .PriJmeLek = ""
            .NazOrd = ""
            .Ico = ""
            .VarSym = ""
            .CisCer = ""
            .IdDatSchr = ""
            .BezPodani = ""
            .Rc = ""
            With .Strankovani
                .Start = ""
                .Pocet = ""
                With .Trideni
                    .Atribut = ""
                    .Vzestupne = ""
                End With
            End With
        End With
    End Sub

    ''' <summary>
    ''' Builds a sample request record and returns True only if the header part was filled. It
    ''' returns False when Hlavicka_Dpn fails or an exception occurs.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnVratPripadyDleRc(ByRef outDpnVratPripadyDleRc As TypDpnVratPripadyDleRc) As Boolean
        Try
            ' Clearing first means fields that are not set below stay empty instead of keeping
            ' values from an earlier use of the record.
            Vynulovani_DpnVratPripadyDleRc(outDpnVratPripadyDleRc)
            With outDpnVratPripadyDleRc
                ' The header fields are passed to Hlavicka_Dpn. Only when it returns True are the
                ' request-specific fields set. Otherwise the record stays cleared apart from what
                ' Hlavicka_Dpn set, and the function returns False.
                If Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, .PriJmeLek, .VerzeSluzby, .VarSym, .IdDatSchr, "") = True Then
                    ' Each assignment to Rc replaces the previous one, so the record ends with the
                    ' last value, "7606071230".
                    .Rc = "7001011234"
                    .Rc = "7101021235"
                    .Rc = "7202031236"
                    .Rc = "7001011234"
                    .Rc = "7303041237"
                    .Rc = "7404051238"
                    .Rc = "7505061239"
                    .Rc = "7606071230"
                    .Popis = "QuadeDex;Medical;10.20/2025"
                    .BezPodani = "0"
                    .Strankovani.Start = "1"
                    ' A large page size asks for all cases. DpnVratPripadyDleRc_CSSZ still caps
                    ' what it writes at the server's total and the number of cases actually
                    ' returned.
                    .Strankovani.Pocet = "1000000"
                    ' Code 8 maps to DatumVystaveni in the report's sort attribute mapping, and
                    ' Vzestupne "0" is what is sent for the ascending flag.
                    .Strankovani.Trideni.Atribut = "8"
                    .Strankovani.Trideni.Vzestupne = "0"
                    Return True
                End If
            End With
            Return False
        Catch ex As Exception
            ' The exception text is shown in a message box only when HlaAll is set. Either way the
            ' function returns False.
            If GlobalParams.HlaAll = True Then
                MsgBox(ex.Message)
            End If
            Return False
        End Try
    End Function
End Class
End Namespace
