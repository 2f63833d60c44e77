' Sends a paged query for cases belonging to one IcpE through a WCF service client and writes the
' outcome, one value per Pis_Answer call, to Answer.tmp in the GCestaTemp folder.
' DpnVratPripadyDleIcpe_CSSZ picks a client certificate by the serial number in SuklSn, builds the
' request with Fill_IkreDpnVratPripadyDleIcpe and, on success, writes NOERRORS, a case count and
' eleven fields per case; failures go to Pis_Chyba_Answer or Zapis_Chyby_do_Answer_TMP instead.
' When HlaAll is set it also builds a readable report of sent and returned values and shows it
' with ShowFormRtbTest. Vzorove_Naplneni_DpnVratPripadyDleIcpe prepares a sample request record by
' blanking it and then filling the header and fixed paging and sort values, and AttrStr stars the
' sorted field in the report.
Imports System.IO
Imports System.ServiceModel
Imports System.Text
Imports NLog

Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.DpnVratPripady

Namespace Dpn

    Partial Public Class ClassDpnVratPripady

        ''' <summary>
        ''' Calls the service once for the request described by the record and produces Answer.tmp,
        ''' or an error entry, plus the optional report. The record is passed ByRef but is only read
        ''' here.
        ''' </summary>
        Private Shared Sub DpnVratPripadyDleIcpe_CSSZ(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe)
            ' Despite its prefix this is a Long holding the number of cases actually written. The
            ' file output and the report both use it, so they list the same cases. It stays 0
            ' unless both status codes are OK, so on an error reply the report lists no cases even
            ' when OdpovedData is present.
            Dim dblPocZaz As Long = 0
            ' Report background; it stays MistyRose unless both status codes are OK, when it is
            ' switched to White.
            Dim colColorBack As Color = Color.MistyRose

            Dim strCertSerNum As String = Nothing
            Dim objOut As IkreDpnVratPripadyDleIcpeType = Nothing
            ' The client is created before the Try so the Finally can close or abort it on every
            ' path that enters the Try; an exception from this constructor is not caught here and
            ' goes to the caller.
            Dim objService As New IkreDpnVratPripadyPortTypev1Client
            Dim objIn As IkreDpnVratPripadyOdpovedType = Nothing
            ' This setting is process-wide, so it limits every later ServicePointManager
            ' connection in the process to TLS 1.2, not only this call.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            Try
                strCertSerNum = outDpnVratPripadyDleIcpe.SuklSn
                ' The certificate is searched in the current user's personal store by the serial
                ' number taken from SuklSn; if the lookup fails, the exception is handled by the
                ' Catch below like any other failure.
                objService.ClientCredentials.ClientCertificate.SetCertificate(
                            System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser,
                            System.Security.Cryptography.X509Certificates.StoreName.My,
                            System.Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber,
                            strCertSerNum)

                ' A Nothing result means the request could not be built; no call is made, and the
                ' error message in the outer Else is written instead.
                objOut = Fill_IkreDpnVratPripadyDleIcpe(outDpnVratPripadyDleIcpe)
                If Not IsNothing(objOut) Then
                    ' The request object objOut is kept after the call because its
                    ' Strankovani.Pocet is needed below to cap the number of cases written.
                    objIn = objService.IkreDpnVratPripadyDleIcpe(objOut)
                    If Not IsNothing(objIn) Then
                        With objIn
                            ' All four nodes must exist before any status code is read; if one is
                            ' missing, the reply is treated as no answer, no Answer.tmp is written
                            ' by this block and the HlaAll report is not shown.
                            If Not IsNothing(.OdpovedHlavicka) AndAlso
                            Not IsNothing(.AplikacniStatus) AndAlso
                            Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso
                            Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then

                                ' Append is False, so each call overwrites Answer.tmp;
                                ' Encoding.Default writes in the system ANSI code page. The Using
                                ' block closes the file even if writing throws.
                                Using objWriter As New IO.StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                    ' Success requires both the header status and the application
                                    ' status to be OK. Both parents were checked for Nothing
                                    ' above, so evaluating both sides of this non-short-circuit
                                    ' And cannot fail on a missing node.
                                    If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And
                                .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                                        ' NOERRORS comes first, then the case count, then eleven
                                        ' values per case, so a reader of the file can tell
                                        ' success from an error reply by the first value.
                                        Pis_Answer(objWriter, "NOERRORS")

                                        If Not IsNothing(.OdpovedData) Then
                                            With .OdpovedData
                                                ' The number of cases written is the smallest of the
                                                ' service's total, the requested page size and the
                                                ' number of cases returned. For example, a total
                                                ' of 250 with Pocet "100" writes 100 cases, and a
                                                ' total of 40 writes 40. Both
                                                ' values are converted with Convert.ToInt64, so a
                                                ' non-numeric Pocet throws and ends in the catch
                                                ' below.
                                                If System.Convert.ToInt64(.CelkovyPocetZaznamu) > System.Convert.ToInt64(objOut.PozadavekData.Strankovani.Pocet) Then
                                                    dblPocZaz = System.Convert.ToInt64(objOut.PozadavekData.Strankovani.Pocet)
                                                Else
                                                    dblPocZaz = System.Convert.ToInt64(.CelkovyPocetZaznamu)
                                                End If
                                                ' A missing PripadDpn array forces the count to
                                                ' zero, so neither loop below ever indexes it.
                                                If IsNothing(.PripadDpn) Then
                                                    dblPocZaz = 0
                                                ElseIf dblPocZaz > .PripadDpn.Length Then
                                                    dblPocZaz = .PripadDpn.Length
                                                End If
                                                ' The count precedes the case blocks so the reader
                                                ' knows how many eleven-value groups to expect.
                                                Pis_Answer(objWriter, MyStr(dblPocZaz, True))
                                                'vlastni pripady
                                                If dblPocZaz > 0 Then
                                                    ' Indexes 0 to count minus one stay inside PripadDpn
                                                    ' because the count was capped to its length above.
                                                    ' A Nothing entry is skipped with no placeholder
                                                    ' values written for it.
                                                    For I As Long = 0 To dblPocZaz - 1
                                                        If Not IsNothing(.PripadDpn(I)) Then
                                                            With .PripadDpn(I)
                                                                Pis_Answer(objWriter, .CisloRozhodnuti)
                                                                Pis_Answer(objWriter, .Icpe)
                                                                Pis_Answer(objWriter, .NazevPzs)
                                                                Pis_Answer(objWriter, .JmenoLekare)
                                                                Pis_Answer(objWriter, .RodneCislo)
                                                                Pis_Answer(objWriter, .Jmeno)
                                                                Pis_Answer(objWriter, .Prijmeni)
                                                                ' DatumVystaveni is always written; the two optional
                                                                ' dates are written only when their Specified flag
                                                                ' is set and otherwise as an empty string, so each
                                                                ' case keeps exactly eleven values in a fixed order.
                                                                Pis_Answer(objWriter, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                                If .DatumPotvrzeniTrvaniSpecified Then
                                                                    Pis_Answer(objWriter, .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    Pis_Answer(objWriter, "")
                                                                End If
                                                                If .DatumUkonceniSpecified Then
                                                                    Pis_Answer(objWriter, .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    Pis_Answer(objWriter, "")
                                                                End If
                                                                Pis_Answer(objWriter, .StavPripadu)
                                                            End With
                                                        End If
                                                    Next I
                                                End If
                                            End With
                                        Else
                                            ' Without OdpovedData a count of 0 is still written,
                                            ' so the file keeps its NOERRORS-then-count layout.
                                            Pis_Answer(objWriter, "0")
                                        End If
                                        ' Only a fully successful reply turns the report
                                        ' background white.
                                        colColorBack = Color.White
                                    Else
                                        ' On a non-OK status the whole response and the open
                                        ' writer are handed to Pis_Chyba_Answer, so the error
                                        ' details land in the same Answer.tmp.
                                        Pis_Chyba_Answer("DpnVratPripadyDleIcpe_CSSZ", objIn, objWriter)
                                    End If
                                    objWriter.Close()
                                End Using
                                ' The report is built after Answer.tmp is closed and reads objIn
                                ' again. It is shown for error replies too, with the MistyRose
                                ' background.
                                If HlaAll Then
                                    Dim strStr As String = ""
                                    Pis_Vysledky_FrmRtb(strStr, objIn)
                                    strStr &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbNewLine
                                    ' Each RtbStr call receives the text built so far and its
                                    ' result replaces strStr, so the order of these calls is the
                                    ' order of lines in the report. OdpovedHlavicka needs no check
                                    ' here because it was checked above.
                                    strStr = RtbStr(strStr, "Kód služby ADR", objIn.OdpovedHlavicka.KodSluzby)
                                    ' PozadavekInfo and KlientInfo are optional in the reply, so
                                    ' their lines are skipped when they are missing.
                                    If Not IsNothing(objIn.OdpovedHlavicka.PozadavekInfo) Then
                                        strStr = RtbStr(strStr, "Čas odeslání ADR", objIn.OdpovedHlavicka.PozadavekInfo.Cas)
                                        strStr = RtbStr(strStr, "Vstup.kanál(6=B2B)", objIn.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        strStr = RtbStr(strStr, "Výstup.kanál(6=B2B)", objIn.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    If Not IsNothing(objIn.OdpovedHlavicka.KlientInfo) Then strStr = RtbStr(strStr, "Typ klienta(4=PZS)", objIn.OdpovedHlavicka.KlientInfo.TypKlienta)
                                    strStr = RtbStr(strStr, "Číslo Q cert", outDpnVratPripadyDleIcpe.CertSn)
                                    strStr = RtbStr(strStr, "Číslo SÚKL cert", outDpnVratPripadyDleIcpe.SuklSn)
                                    strStr = RtbStr(strStr, "Verze služby", outDpnVratPripadyDleIcpe.VerzeSluzby)
                                    strStr = RtbStr(strStr, "Důvod/účel", outDpnVratPripadyDleIcpe.DuvodUcel)
                                    strStr = RtbStr(strStr, "Popis", outDpnVratPripadyDleIcpe.Popis)
                                    strStr = RtbStr(strStr, "IČPE", outDpnVratPripadyDleIcpe.IcpE)
                                    strStr = RtbStr(strStr, "Příjmení lékaře", outDpnVratPripadyDleIcpe.PriJmeLek)
                                    strStr = RtbStr(strStr, "Název ordinace", outDpnVratPripadyDleIcpe.NazOrd)
                                    strStr = RtbStr(strStr, "IČO", outDpnVratPripadyDleIcpe.Ico)
                                    strStr = RtbStr(strStr, "Var. symbol", outDpnVratPripadyDleIcpe.VarSym)
                                    strStr = RtbStr(strStr, "Číslo certifikátu", outDpnVratPripadyDleIcpe.CisCer)
                                    strStr = RtbStr(strStr, "ID datové schránky", outDpnVratPripadyDleIcpe.IdDatSchr)
                                    strStr = RtbStr(strStr, "Bez podání", outDpnVratPripadyDleIcpe.BezPodani)
                                    strStr = RtbStr(strStr, "Start", outDpnVratPripadyDleIcpe.Strankovani.Start)
                                    strStr = RtbStr(strStr, "Počet záznamů", outDpnVratPripadyDleIcpe.Strankovani.Pocet)
                                    ' Sort codes 1 to 11 name the eleven case fields in the same
                                    ' order they are written to the file. Any other value,
                                    ' including an empty string, is shown as DatumVystaveni, the
                                    ' same field the sample request selects with "8".
                                    Select Case outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut
                                        Case "1" : strStr = RtbStr(strStr, "Atribut třídění", "CisloRozhodnuti")
                                        Case "2" : strStr = RtbStr(strStr, "Atribut třídění", "Icpe")
                                        Case "3" : strStr = RtbStr(strStr, "Atribut třídění", "NazevPzs")
                                        Case "4" : strStr = RtbStr(strStr, "Atribut třídění", "JmenoLekare")
                                        Case "5" : strStr = RtbStr(strStr, "Atribut třídění", "RodneCislo")
                                        Case "6" : strStr = RtbStr(strStr, "Atribut třídění", "Jmeno")
                                        Case "7" : strStr = RtbStr(strStr, "Atribut třídění", "Prijmeni")
                                        Case "8" : strStr = RtbStr(strStr, "Atribut třídění", "DatumVystaveni")
                                        Case "9" : strStr = RtbStr(strStr, "Atribut třídění", "DatumPotvrzeniTrvani")
                                        Case "10" : strStr = RtbStr(strStr, "Atribut třídění", "DatumUkonceni")
                                        Case "11" : strStr = RtbStr(strStr, "Atribut třídění", "StavPripadu")
                                        Case Else : strStr = RtbStr(strStr, "Atribut třídění", "DatumVystaveni")
                                    End Select
                                    strStr = RtbStr(strStr, "Vzestupně", outDpnVratPripadyDleIcpe.Strankovani.Trideni.Vzestupne)
                                    strStr &= "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbNewLine
                                    ' The cases listed here use the capped count from above, so
                                    ' the report shows exactly the cases written to Answer.tmp;
                                    ' the total from the service is shown alongside for
                                    ' comparison.
                                    If Not IsNothing(.OdpovedData) Then
                                        With .OdpovedData
                                            strStr = RtbStr(strStr, "Celkový počet případů", .CelkovyPocetZaznamu)
                                            strStr = RtbStr(strStr, "Načtený počet záznamů", MyStr(dblPocZaz, True))
                                            strStr &= "  -------------------------------------------------------------------" & vbNewLine
                                            'vlastni pripady
                                            If dblPocZaz > 0 Then
                                                For I As Long = 0 To dblPocZaz - 1
                                                    If Not IsNothing(.PripadDpn(I)) Then
                                                        With .PripadDpn(I)
                                                            ' AttrStr puts "*" in front of the label of the
                                                            ' field the results are sorted by. For example, with
                                                            ' Atribut "8" only "Datum vystavení" gets the star,
                                                            ' because only index 8 matches.
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 1) & "Číslo rozhodnutí", .CisloRozhodnuti)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 2) & "IČPE u rozhodnutí", .Icpe)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 3) & "Název PZS", .NazevPzs)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 4) & "Jméno lékaře", .JmenoLekare)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 5) & "Rodné číslo", .RodneCislo)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 6) & "Jméno pacienta", .Jmeno)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 7) & "Příjmení pacienta", .Prijmeni)
                                                            strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 8) & "Datum vystavení", .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                            ' As in the file output, an unspecified optional
                                                            ' date is shown as an empty value instead of a
                                                            ' default date.
                                                            If .DatumPotvrzeniTrvaniSpecified Then
                                                                strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 9) & "Datum potv. trvání", .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                            Else
                                                                strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 9) & "Datum potv. trvání", "")
                                                            End If
                                                            If .DatumUkonceniSpecified Then
                                                                strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 10) & "Datum ukončení", .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                            Else
                                                                strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 10) & "Datum ukončení", "")
                                                            End If
                                                            ' The four known status codes OTV, RZP, UKC and STR
                                                            ' get a descriptive text; any other code, including
                                                            ' an empty one, is shown as unknown.
                                                            Select Case .StavPripadu
                                                                Case "OTV" : strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 11) & "Stav případu", "OTV - otevřený – případ není ukončený (nedošel 3. díl RDPN)")
                                                                Case "RZP" : strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 11) & "Stav případu", "RZP - rozpracovaný - případ není ukončený a existuje k němu alespoň jedno ještě nezpracované podání")
                                                                Case "UKC" : strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 11) & "Stav případu", "UKC - ukončený – případ je ukončený (došel 3. díl RDPN)")
                                                                Case "STR" : strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 11) & "Stav případu", "STR - stornovaný – případ byl v agendovém systému ČSSZ stornován")
                                                                Case Else : strStr = RtbStr(strStr, AttrStr(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut, 11) & "Stav případu", "neznámý")
                                                            End Select
                                                            strStr &= "  -------------------------------------------------------------------" & vbNewLine
                                                        End With
                                                    End If
                                                Next I
                                            End If
                                        End With
                                    Else
                                        ' With no OdpovedData the report still shows a total of 0
                                        ' so its layout stays the same as in the data case.
                                        strStr = RtbStr(strStr, "Celkový počet případů", "0")
                                        strStr &= "  -------------------------------------------------------------------" & vbNewLine
                                    End If
                                    ' Inside the With objIn block this reads the version reported
                                    ' in the reply, while the version sent is shown earlier from
                                    ' the request record.
                                    strStr = RtbStr(strStr, "Verze služby", .verzeSluzby)
                                    'hlavicka
                                    With .OdpovedHlavicka
                                        strStr = RtbStr(strStr, "JEČ", .JednotneEvidencniCislo)
                                        strStr = RtbStr(strStr, "Kód služby", .KodSluzby)
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                strStr = RtbStr(strStr, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                                strStr = RtbStr(strStr, "Jméno uživatele", .JmenoUzivatele)
                                                strStr = RtbStr(strStr, "Klient ID", .KlientId)
                                                With .OrganizaceInfo
                                                    strStr = RtbStr(strStr, "Číslo certifikátu", .CisloCertifikatu)
                                                    strStr = RtbStr(strStr, "IČO", .ICO)
                                                    strStr = RtbStr(strStr, "Název organizace", .NazevOrganizace)
                                                    strStr = RtbStr(strStr, "Variabilní symbol", .VariabilniSymbol)
                                                End With
                                                ' The client type enum is turned into its short
                                                ' name; a value outside the five handled members is
                                                ' shown as "???".
                                                If .TypKlienta = TypKlientaType.FO Then : strStr = RtbStr(strStr, "Typ klienta", "FO")
                                                ElseIf .TypKlienta = TypKlientaType.OSVC Then : strStr = RtbStr(strStr, "Typ klienta", "OSVC")
                                                ElseIf .TypKlienta = TypKlientaType.OVM Then : strStr = RtbStr(strStr, "Typ klienta", "OVM")
                                                ElseIf .TypKlienta = TypKlientaType.PO Then : strStr = RtbStr(strStr, "Typ klienta", "PO")
                                                ElseIf .TypKlienta = TypKlientaType.PZS Then : strStr = RtbStr(strStr, "Typ klienta", "PZS")
                                                Else : strStr = RtbStr(strStr, "Typ klienta", "???")
                                                End If
                                            End With
                                        End If
                                        With .OdpovedInfo
                                            ' Unlike the case dates, the reply time is shown with
                                            ' hours, minutes and seconds.
                                            strStr = RtbStr(strStr, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                            strStr = RtbStr(strStr, "Odpověd ID", .OdpovedId)
                                            strStr = RtbStr(strStr, "Požadavek ID", .PozadavekId)
                                        End With
                                    End With
                                    ' The color chosen above tells a successful reply from an
                                    ' error reply at a glance.
                                    ShowFormRtbTest("vrať případy dle IčpE ...", strStr, colColorBack)
                                End If
                            Else
                                ' This and the message below share the same text for two different
                                ' causes: incomplete reply nodes here, a Nothing reply below.
                                Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPripadyDleIcpe_CSSZ")
                            End If
                        End With
                    Else
                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPripadyDleIcpe_CSSZ")
                    End If
                Else
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratPripadyDleIcpe.", "DpnVratPripadyDleIcpe_CSSZ")
                End If
            Catch ex As Exception
                ' Any exception, including a failed certificate lookup, a non-numeric count or a
                ' network error, is logged and written as an error entry; nothing is rethrown to
                ' the caller.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPripadyDleIcpe_CSSZ")
            Finally
                ' A faulted WCF channel cannot be closed gracefully, so it is aborted. Close
                ' itself can throw, so a failed Close falls back to Abort to release the channel
                ' either way.
                If objService.State = CommunicationState.Faulted Then
                    objService.Abort()
                Else
                    Try
                        objService.Close()
                    Catch
                        objService.Abort()
                    End Try
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Returns "*" when the sort code converts with MyCInt to a number equal to inIndex and an
        ''' empty string otherwise. For example, AttrStr("8", 8) gives "*" and AttrStr("8", 9) gives
        ''' "". If the conversion throws, the error is shown only when HlaAll is set and an empty
        ''' string is returned, so no star is drawn.
        ''' </summary>
        Private Shared Function AttrStr(ByVal inAttribut As String, ByVal inIndex As Integer) As String
            Try
                If MyCInt(inAttribut) = inIndex Then
                    Return "*"
                Else
                    Return ""
                End If
            Catch ex As Exception
                If HlaAll Then MsgBox(ex.Message, vbCritical, "Chyba ...")
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' Sets every field of the record to an empty string, including the nested paging and sort
        ''' fields, so a reused record keeps no values from an earlier request.
        ''' </summary>
        Private Shared Sub Vynulovani_DpnVratPripadyDleIcpe(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe)
            With outDpnVratPripadyDleIcpe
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
        ''' Builds a sample request and returns True only when Hlavicka_Dpn reports success. Any
        ''' exception is caught here, and False is returned.
        ''' </summary>
        Private Shared Function Vzorove_Naplneni_DpnVratPripadyDleIcpe(ByRef outDpnVratPripadyDleIcpe As TypDpnVratPripadyDleIcpe) As Boolean
            Try
                ' Blanking comes first so that the record's header fields are empty before they
                ' are passed to Hlavicka_Dpn; any field it leaves unchanged stays empty.
                Vynulovani_DpnVratPripadyDleIcpe(outDpnVratPripadyDleIcpe)
                If Hlavicka_Dpn(outDpnVratPripadyDleIcpe.SuklSn,
                            outDpnVratPripadyDleIcpe.Ico,
                            outDpnVratPripadyDleIcpe.IcpE,
                            outDpnVratPripadyDleIcpe.NazOrd,
                            outDpnVratPripadyDleIcpe.PriJmeLek,
                            outDpnVratPripadyDleIcpe.VerzeSluzby,
                            outDpnVratPripadyDleIcpe.VarSym,
                            outDpnVratPripadyDleIcpe.IdDatSchr,
                            "") Then
                    With outDpnVratPripadyDleIcpe
                        ' Only on the True branch are the body fields filled; on False the record
                        ' keeps the blanks from above plus whatever Hlavicka_Dpn set.
                        .BezPodani = "0"
                        .Popis = "QuadeDex;Medical;10.20/2025"

                        With .Strankovani
                            ' Paging starts at 1 with a page size of 1000000. This value is the
                            ' Pocet that caps the case count in DpnVratPripadyDleIcpe_CSSZ, so for
                            ' example a service total of 250 with 250 returned cases writes all
                            ' 250.
                            .Start = "1"
                            .Pocet = "1000000"
                            With .Trideni
                                ' Sort code "8" is the one the report maps to DatumVystaveni, so
                                ' the sample request sorts by that date and the report stars it.
                                .Atribut = "8"
                                .Vzestupne = "0"
                            End With
                        End With
                    End With
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                ' The message box appears only when HlaAll is set; otherwise the failure is
                ' visible to the caller only through the False result, and the record may be
                ' partly filled.
                If HlaAll Then MsgBox(ex.Message)
                Return False
            End Try
        End Function
    End Class
End Namespace
