' Sends a request for DPN cases to a web service and writes the reply to Answer.tmp in the temp
' folder. The public entry point DpnVratCiziPripadyDleRc deletes the old Answer.tmp and lets
' Generace_DpnVratPripadyDleRc and Nacteni_DpnVratPripadyDleRc fill a TypDpnVratPripadyDleRc from
' DpnVratPripadyDleRc.tmp. It then passes that record to DpnVratCiziPripadyDleRc_CSSZ, which picks
' the client certificate by serial number, sends the request built by
' Fill_IkreDpnVratCiziPripadyDleRc, and writes either a NOERRORS block with a case count and
' eleven values per case, or an error block. Problems are written through
' Zapis_Chyby_do_Answer_TMP and exceptions are caught rather than rethrown, so these subs return
' no result and Answer.tmp carries the outcome. When Common.GlobalParams.HlaAll is True, a text
' dump of the sent and returned values is also shown in a window.
Imports System.IO
Imports System.Net
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports NLog
Imports MelvoVan.Common.ClassFce

Namespace Dpn

    Partial Public Class ClassDpnVratPripady


        ''' <summary>
        ''' Performs the service call for one request record and turns the reply into Answer.tmp.
        ''' The record is only read here, despite ByRef. Its SuklSn selects the certificate, and its
        ''' other fields are echoed in the optional dump. Every path writes something: the answer
        ''' block, an error block from Pis_Chyba_Answer, or a message through
        ''' Zapis_Chyby_do_Answer_TMP. The client is closed or aborted in all cases.
        ''' </summary>
        Private Shared Sub DpnVratCiziPripadyDleRc_CSSZ(ByRef outDpnVratCiziPripadyDleRc As TypDpnVratPripadyDleRc)
            ' Holds the number of cases written to Answer.tmp. The dump later reuses it, so it
            ' stays 0 whenever the reply is not fully OK. In that case the dump lists no cases
            ' even if the reply carries data.
            Dim VyrNo3 As Long = 0
            ' Stays MistyRose unless both reply statuses are OK, and it only affects the colour of
            ' the dump window.
            Dim VyrNo3Color As System.Drawing.Color = Color.MistyRose

            Dim SerialNumber As String = Nothing
            Dim destinationMessage As DpnVratPripady.IkreDpnVratCiziPripadyDleRcType = Nothing

            Dim cl As New DpnVratPripady.IkreDpnVratPripadyPortTypev1Client()
            Dim answerMessage As DpnVratPripady.IkreDpnVratPripadyOdpovedType = Nothing

            ' This sets a process-wide setting before the client opens its connection. It
            ' therefore also applies to any other HTTPS connection the process makes afterwards.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            Try
                ' SuklSn must be the serial number of a certificate in the current user's personal
                ' store. Any exception from the lookup or the later call lands in the Catch below
                ' and is written as an error answer.
                SerialNumber = outDpnVratCiziPripadyDleRc.SuklSn
                cl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, SerialNumber)
                ' Fill_IkreDpnVratCiziPripadyDleRc signals failure by returning Nothing, and that
                ' case is reported at the Else below without calling the service.
                destinationMessage = Fill_IkreDpnVratCiziPripadyDleRc(outDpnVratCiziPripadyDleRc)

                If Not IsNothing(destinationMessage) Then
                    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    answerMessage = cl.IkreDpnVratCiziPripadyDleRc(destinationMessage)
                    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

                    If Not IsNothing(answerMessage) Then
                        With answerMessage
                            ' All four parts must be present before anything is read from them. A
                            ' reply missing any of them is treated the same as no reply and
                            ' reported as such.
                            If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                                'Start test prázdného Answer
                                Using objWriter As New StreamWriter(Common.ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                    ' Both the header status and the application status must be
                                    ' OK. Otherwise the whole answer is written by
                                    ' Pis_Chyba_Answer instead of the data block.
                                    If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratPripady.StatusKodType.OK And .AplikacniStatus.VysledekKod = DpnVratPripady.AplikacniStatusKodType.OK Then
                                        ' NOERRORS is the first value in a successful Answer.tmp.
                                        ' It is followed by the case count and then the case
                                        ' values, so a reader can tell success from an error block
                                        ' by the first line.
                                        Pis_Answer(objWriter, "NOERRORS")
                                        If Not IsNothing(.OdpovedData) Then
                                            With .OdpovedData
                                                ' The count written is capped at the requested page
                                                ' size Pocet and at the number of cases actually
                                                ' returned. For example, a total of 25 with Pocet
                                                ' 10 writes 10, and a total of 3 with Pocet 10
                                                ' writes 3.
                                                If Convert.ToInt64(.CelkovyPocetZaznamu) > Convert.ToInt64(destinationMessage.PozadavekData.Strankovani.Pocet) Then
                                                    ' Pocet is taken from the request that was actually
                                                    ' sent, not from the caller's record.
                                                    VyrNo3 = Convert.ToInt64(destinationMessage.PozadavekData.Strankovani.Pocet)
                                                Else
                                                    VyrNo3 = Convert.ToInt64(.CelkovyPocetZaznamu)
                                                End If

                                                ' This cap keeps every later index in range. For
                                                ' example, a total of 25 with Pocet 10 but only 7
                                                ' entries returned gives 7. A missing array gives 0,
                                                ' so neither loop reads PripadDpn.
                                                If IsNothing(.PripadDpn) Then
                                                    VyrNo3 = 0
                                                ElseIf VyrNo3 > .PripadDpn.Length Then
                                                    VyrNo3 = .PripadDpn.Length
                                                End If

                                                ' The count is written before the cases, and a
                                                ' reader of Answer.tmp relies on it to know how many
                                                ' groups of eleven values follow.
                                                Pis_Answer(objWriter, MyStr(VyrNo3, True))

                                                If VyrNo3 > 0 Then
                                                    For i As Long = 0 To VyrNo3 - 1
                                                        ' A Nothing entry writes no values at all, even
                                                        ' though it is included in the count written above.
                                                        If Not IsNothing(.PripadDpn(i)) Then
                                                            With .PripadDpn(i)
                                                                ' Each case is written as exactly eleven values in a
                                                                ' fixed order, which matches sort attribute codes 1
                                                                ' to 11 in the dump below. Any change here must be
                                                                ' mirrored by whatever reads Answer.tmp.
                                                                Pis_Answer(objWriter, .CisloRozhodnuti)
                                                                Pis_Answer(objWriter, .Icpe)
                                                                Pis_Answer(objWriter, .NazevPzs)
                                                                Pis_Answer(objWriter, .JmenoLekare)
                                                                Pis_Answer(objWriter, .RodneCislo)
                                                                Pis_Answer(objWriter, .Jmeno)
                                                                Pis_Answer(objWriter, .Prijmeni)
                                                                ' DatumVystaveni is always written. The two optional
                                                                ' dates follow the XML serializer's Specified-flag
                                                                ' pattern, so an unset date would otherwise appear
                                                                ' as a default value rather than as absent.
                                                                Pis_Answer(objWriter, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                                If .DatumPotvrzeniTrvaniSpecified Then
                                                                    Pis_Answer(objWriter, .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    ' An empty value keeps the case at eleven positions
                                                                    ' when no confirmation date was sent. For example,
                                                                    ' an open case writes an empty line here and again
                                                                    ' for DatumUkonceni.
                                                                    Pis_Answer(objWriter, "")
                                                                End If
                                                                If .DatumUkonceniSpecified Then
                                                                    Pis_Answer(objWriter, .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    Pis_Answer(objWriter, "")
                                                                End If
                                                                ' The raw status code is written to the file,
                                                                ' whereas the dump shows a Czech description of it.
                                                                Pis_Answer(objWriter, .StavPripadu)
                                                            End With
                                                        End If
                                                    Next
                                                End If
                                            End With
                                        Else
                                            ' A successful reply without a data part still writes
                                            ' a count of 0, so the file always has a count after
                                            ' NOERRORS.
                                            Pis_Answer(objWriter, "0")
                                        End If

                                        ' White marks a fully OK reply in the dump window, and it
                                        ' is set only on this path.
                                        VyrNo3Color = Color.White
                                    Else
                                        ' On a non-OK status the error details of the reply are
                                        ' written instead, and no count or cases follow.
                                        Pis_Chyba_Answer("DpnVratCiziPripadyDleRc_CSSZ", answerMessage, objWriter)
                                    End If

                                    objWriter.Close()
                                End Using

                                ' The dump is only built when HlaAll is True, and it never changes
                                ' Answer.tmp. It runs after the Using block has ended, so the file
                                ' is already complete.
                                If Common.GlobalParams.HlaAll = True Then
                                    Dim RtbText As String = ""

                                    ' Each later RtbStr call returns the text extended by one
                                    ' labelled value, and its result replaces RtbText.
                                    Pis_Vysledky_FrmRtb(RtbText, answerMessage)
                                    'Konec testu prázdného Answer

                                    RtbText = RtbText & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf
                                    ' These header values come from the reply's echo of the
                                    ' request.
                                    RtbText = RtbStr(RtbText, "Kód služby ADR", .OdpovedHlavicka.KodSluzby)
                                    If Not IsNothing(.OdpovedHlavicka.PozadavekInfo) Then
                                        RtbText = RtbStr(RtbText, "Čas odeslání ADR", .OdpovedHlavicka.PozadavekInfo.Cas)
                                        RtbText = RtbStr(RtbText, "Vstup.kanál(6=B2B)", .OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        RtbText = RtbStr(RtbText, "Výstup.kanál(6=B2B)", .OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    If Not IsNothing(.OdpovedHlavicka.KlientInfo) Then RtbText = RtbStr(RtbText, "Typ klienta(4=PZS)", .OdpovedHlavicka.KlientInfo.TypKlienta)
                                    ' From here down to the sort settings, the values come from
                                    ' the caller's record, so they show what was asked for rather
                                    ' than what the service confirmed.
                                    RtbText = RtbStr(RtbText, "Číslo Q cert", outDpnVratCiziPripadyDleRc.CertSn)
                                    RtbText = RtbStr(RtbText, "Číslo SÚKL cert", outDpnVratCiziPripadyDleRc.SuklSn)
                                    RtbText = RtbStr(RtbText, "Verze služby", outDpnVratCiziPripadyDleRc.VerzeSluzby)
                                    RtbText = RtbStr(RtbText, "Důvod/účel", outDpnVratCiziPripadyDleRc.DuvodUcel)
                                    RtbText = RtbStr(RtbText, "Popis", outDpnVratCiziPripadyDleRc.Popis)

                                    RtbText = RtbStr(RtbText, "IČPE", outDpnVratCiziPripadyDleRc.IcpE)
                                    RtbText = RtbStr(RtbText, "Příjmení lékaře", outDpnVratCiziPripadyDleRc.PriJmeLek)
                                    RtbText = RtbStr(RtbText, "Název ordinace", outDpnVratCiziPripadyDleRc.NazOrd)
                                    RtbText = RtbStr(RtbText, "IČO", outDpnVratCiziPripadyDleRc.Ico)
                                    RtbText = RtbStr(RtbText, "Var. symbol", outDpnVratCiziPripadyDleRc.VarSym)
                                    RtbText = RtbStr(RtbText, "Číslo certifikátu", outDpnVratCiziPripadyDleRc.CisCer)
                                    RtbText = RtbStr(RtbText, "ID datové schránky", outDpnVratCiziPripadyDleRc.IdDatSchr)
                                    RtbText = RtbStr(RtbText, "Bez podání", outDpnVratCiziPripadyDleRc.BezPodani)
                                    RtbText = RtbStr(RtbText, "Rodné číslo", outDpnVratCiziPripadyDleRc.Rc)

                                    RtbText = RtbStr(RtbText, "Start", outDpnVratCiziPripadyDleRc.Strankovani.Start)
                                    RtbText = RtbStr(RtbText, "Počet záznamů", outDpnVratCiziPripadyDleRc.Strankovani.Pocet)

                                    ' Maps the sort attribute code to the name of the case field
                                    ' it refers to. Codes 1 to 11 follow the order in which fields
                                    ' are written per case. Any other value, including a missing
                                    ' one, is shown as DatumVystaveni.
                                    Select Case outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut
                                        Case "1"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "CisloRozhodnuti")
                                        Case "2"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "Icpe")
                                        Case "3"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "NazevPzs")
                                        Case "4"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "JmenoLekare")
                                        Case "5"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "RodneCislo")
                                        Case "6"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "Jmeno")
                                        Case "7"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "Prijmeni")
                                        Case "8"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "DatumVystaveni")
                                        Case "9"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "DatumPotvrzeniTrvani")
                                        Case "10"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "DatumUkonceni")
                                        Case "11"
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "StavPripadu")
                                        Case Else
                                            RtbText = RtbStr(RtbText, "Atribut třídění", "DatumVystaveni")
                                    End Select

                                    RtbText = RtbStr(RtbText, "Vzestupně", outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Vzestupne)
                                    RtbText = RtbText & "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf

                                    ' This list uses the data part and VyrNo3 from the
                                    ' file-writing step. After a non-OK status, VyrNo3 is still 0,
                                    ' so only the totals are shown.
                                    If Not IsNothing(.OdpovedData) Then
                                        With .OdpovedData
                                            RtbText = RtbStr(RtbText, "Celkový počet záznamů", .CelkovyPocetZaznamu)
                                            RtbText = RtbStr(RtbText, "Načtený počet záznamů", MyStr(VyrNo3, True))
                                            RtbText = RtbText & "  -------------------------------------------------------------------" & vbCrLf

                                            ' VyrNo3 is at most PripadDpn.Length here, and it is 0
                                            ' when the array is missing, so the indexing below
                                            ' cannot go out of range.
                                            If VyrNo3 > 0 Then
                                                For i As Long = 0 To VyrNo3 - 1
                                                    If Not IsNothing(.PripadDpn(i)) Then
                                                        With .PripadDpn(i)
                                                            ' Cases are numbered from 1 in the dump. For
                                                            ' example, index 0 is shown as "1.  případ".
                                                            RtbText = RtbStr(RtbText, MyStr(i + 1, True) & ".  případ", "")
                                                            ' AttrStr receives the sort attribute code and the
                                                            ' field's own number from 1 to 11, using the same
                                                            ' numbering as the Select Case above. Each label is
                                                            ' then prefixed with whatever AttrStr returns for
                                                            ' that pair.
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 1) & "Číslo rozhodnutí", .CisloRozhodnuti)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 2) & "IČPE u rozhodnutí", .Icpe)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 3) & "Název PZS", .NazevPzs)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 4) & "Jméno lékaře", .JmenoLekare)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 5) & "Rodné číslo", .RodneCislo)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 6) & "Jméno pacienta", .Jmeno)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 7) & "Příjmení pacienta", .Prijmeni)
                                                            RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 8) & "Datum vystavení", .DatumVystaveni.ToString("dd.MM.yyyy"))

                                                            If .DatumPotvrzeniTrvaniSpecified Then
                                                                RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 9) & "Datum potv. trvání", .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                            Else
                                                                RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 9) & "Datum potv. trvání", "")
                                                            End If
                                                            If .DatumUkonceniSpecified Then
                                                                RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 10) & "Datum ukončení", .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                            Else
                                                                RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 10) & "Datum ukončení", "")
                                                            End If

                                                            ' Known status codes OTV, RZP, UKC and STR are
                                                            ' expanded to Czech descriptions. Any other code,
                                                            ' including an empty one, is shown as neznámý.
                                                            Select Case .StavPripadu
                                                                Case "OTV"
                                                                    RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 11) & "Stav případu", "OTV - otevřený – případ není ukončený (nedošel 3. díl RDPN)")
                                                                Case "RZP"
                                                                    RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 11) & "Stav případu", "RZP - rozpracovaný - případ není ukončený a existuje k němu alespoň jedno ještě nezpracované podání")
                                                                Case "UKC"
                                                                    RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 11) & "Stav případu", "UKC - ukončený – případ je ukončený (došel 3. díl RDPN)")
                                                                Case "STR"
                                                                    RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 11) & "Stav případu", "STR - stornovaný – případ byl v agendovém systému ČSSZ stornován")
                                                                Case Else
                                                                    RtbText = RtbStr(RtbText, AttrStr(outDpnVratCiziPripadyDleRc.Strankovani.Trideni.Atribut, 11) & "Stav případu", "neznámý")
                                                            End Select

                                                            RtbText = RtbText & "  -------------------------------------------------------------------" & vbCrLf
                                                        End With
                                                    End If
                                                Next
                                            End If
                                        End With
                                    Else
                                        ' Without a data part, the dump shows a total of 0 and no
                                        ' cases, just as the file does.
                                        RtbText = RtbStr(RtbText, "Celkový počet záznamů", "0")
                                        RtbText = RtbText & "  -------------------------------------------------------------------" & vbCrLf
                                    End If

                                    ' This is the service version reported in the reply, while the
                                    ' earlier Verze služby line shows the version from the
                                    ' caller's record.
                                    RtbText = RtbStr(RtbText, "Verze služby", .verzeSluzby)

                                    With .OdpovedHlavicka
                                        RtbText = RtbStr(RtbText, "JEČ", .JednotneEvidencniCislo)
                                        RtbText = RtbStr(RtbText, "Kód služby", .KodSluzby)

                                        ' Client details are optional in the reply header and are
                                        ' skipped entirely when missing.
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                RtbText = RtbStr(RtbText, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                                RtbText = RtbStr(RtbText, "Jméno uživatele", .JmenoUzivatele)
                                                RtbText = RtbStr(RtbText, "Klient ID", .KlientId)

                                                With .OrganizaceInfo
                                                    RtbText = RtbStr(RtbText, "Číslo certifikátu", .CisloCertifikatu)
                                                    RtbText = RtbStr(RtbText, "IČO", .ICO)
                                                    RtbText = RtbStr(RtbText, "Název organizace", .NazevOrganizace)
                                                    RtbText = RtbStr(RtbText, "Variabilní symbol", .VariabilniSymbol)
                                                End With

                                                ' Each known client type is shown by its enum name,
                                                ' and any other value appears as "???".
                                                If .TypKlienta = DpnVratPripady.TypKlientaType.FO Then
                                                    RtbText = RtbStr(RtbText, "Typ klienta", "FO")
                                                ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.OSVC Then
                                                    RtbText = RtbStr(RtbText, "Typ klienta", "OSVC")
                                                ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.OVM Then
                                                    RtbText = RtbStr(RtbText, "Typ klienta", "OVM")
                                                ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.PO Then
                                                    RtbText = RtbStr(RtbText, "Typ klienta", "PO")
                                                ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.PZS Then
                                                    RtbText = RtbStr(RtbText, "Typ klienta", "PZS")
                                                Else
                                                    RtbText = RtbStr(RtbText, "Typ klienta", "???")
                                                End If
                                            End With
                                        End If

                                        With .OdpovedInfo
                                            ' The reply time is shown with seconds in 24-hour
                                            ' format, unlike the date-only case fields.
                                            RtbText = RtbStr(RtbText, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                            RtbText = RtbStr(RtbText, "Odpověd ID", .OdpovedId)
                                            RtbText = RtbStr(RtbText, "Požadavek ID", .PozadavekId)
                                        End With
                                    End With

                                    ' The window colour tells the user whether both reply statuses
                                    ' were OK.
                                    ShowFormRtbTest("vrať cizí případy dle RČ ...", RtbText, VyrNo3Color)
                                End If
                            Else
                                ' This covers a reply that arrived without all the header and
                                ' status parts checked above. It is reported with the same message
                                ' as a missing reply.
                                Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratCiziPripadyDleRc_CSSZ")
                            End If
                        End With
                    Else
                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratCiziPripadyDleRc_CSSZ")
                    End If
                Else
                    ' Fill_IkreDpnVratCiziPripadyDleRc returned Nothing, so no request was sent.
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratCiziPripadyDleRc.", "DpnVratCiziPripadyDleRc_CSSZ")
                End If
            Catch ex As Exception
                ' The exception is logged and its message goes to Answer.tmp, so the caller still
                ' gets a file rather than an exception.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratCiziPripadyDleRc_CSSZ")
            Finally
                ' Close can throw on a faulted channel. Abort then tears the channel down without
                ' throwing, so the Finally never raises a new exception that would hide the
                ' outcome written above.
                Try
                    cl.Close()
                Catch
                    cl.Abort()
                End Try
            End Try
        End Sub

        ''' <summary>
        ''' Entry point, with a fixed order: clear the old answer, generate and then read the input
        ''' record, and only then call the service. Each step runs only if the previous one
        ''' succeeded.
        ''' </summary>
        Public Shared Sub DpnVratCiziPripadyDleRc()
            Try
                ' The record starts empty, and Generace_DpnVratPripadyDleRc and
                ' Nacteni_DpnVratPripadyDleRc fill it in turn before it is passed on.
                Dim outDpnVratPripadyDleRc As New TypDpnVratPripadyDleRc

                ' Deleting Answer.tmp first means that a path which writes nothing leaves no file
                ' rather than an earlier run's result. One such path is
                ' Generace_DpnVratPripadyDleRc returning False.
                If Common.ClassFce.File_Kill(Common.ClassDekl.GCestaTemp & "Answer.tmp") Then
                    If Generace_DpnVratPripadyDleRc(outDpnVratPripadyDleRc) Then
                        ' DpnVratPripadyDleRc.tmp is the input file read by
                        ' Nacteni_DpnVratPripadyDleRc, and a missing file is reported instead of
                        ' being read.
                        If Common.ClassFce.File_Exists(Common.ClassDekl.GCestaTemp & "DpnVratPripadyDleRc.tmp") Then
                            ' If reading fails, nothing more is written here, and the service is
                            ' not called.
                            If Nacteni_DpnVratPripadyDleRc(outDpnVratPripadyDleRc) Then
                                DpnVratCiziPripadyDleRc_CSSZ(outDpnVratPripadyDleRc)
                            End If
                        Else
                            ' Errors raised at this level are reported under the name
                            ' DpnVratPripadyDleRc. Errors from the service call use
                            ' DpnVratCiziPripadyDleRc_CSSZ.
                            Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  '" & "DpnVratPripadyDleRc.tmp" & "' !", "DpnVratPripadyDleRc")
                        End If
                    End If
                Else
                    ' If the old answer cannot be deleted, the request is not attempted, so the
                    ' stale file is not silently overwritten or mistaken for a new result.
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  '" & "Answer.tmp" & "' !", "DpnVratPripadyDleRc")
                End If
            Catch ex As Exception
                ' Unlike DpnVratCiziPripadyDleRc_CSSZ, this Catch does not log the exception and
                ' only writes its message.
                Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPripadyDleRc")
            End Try
        End Sub
    End Class
End Namespace
