' Asks the CUZO SOAP service for a patient's record of administered vaccinations and reports the
' outcome through the Answer.tmp file in the temp folder. Fill_VypisProvedenehoOckovaniDotaz
' builds the request. A client authenticated with a certificate from the current user's store and
' the doctor's credentials sends it. A usable answer goes to Zobraz_VypisProvedenehoOckovani for
' display. On success Answer.tmp starts with NOERRORS and the receipt time; when the service
' returns errors it starts with the method name, followed by the error fields; other failures go
' through Zapis_Chyby_do_Answer_TMP. When GlobalParams.HlaAll is set, a text dump of the request
' and response is shown, and a created client is closed or aborted in Finally.
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl

Imports System.Text
Imports System.IO

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography

Imports System.ServiceModel


Namespace eOckovani

    Partial Public Class ClasseOckovani

        ''' <summary>
        ''' Sends one vaccination-record query and leaves its result in Answer.tmp rather than
        ''' returning it, so the caller reads that file after the call. Every early exit before the
        ''' service call writes an error message first, so the file always reflects this run. The
        ''' parameters are passed on ByRef to the fill and display helpers.
        ''' </summary>
        Private Shared Sub Send_NacistVypisProvedenehoOckovani(ByRef nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup,
            ByRef pacient As TypPacientEOckovani, ByRef pristupoveUdaje As TypPristupoveUdaje)
            ' Declared outside the Try so the Finally block can still close or abort the client
            ' when the call or the diagnostic dump throws.
            Dim cuzoClient As CUZOService.CuzoWebServiceSoapClient = Nothing
            Try
                ' Shared counters for numbering the diagnostic headings: p for prescribers and
                ' then vaccinations, k for doses within one vaccination.
                Dim p As Integer
                Dim k As Integer

                ' The request must be built before anything else. A Nothing result means the input
                ' could not be turned into a request, and the method stops before any network
                ' work.
                Dim cuzo_VypisProvedenehoOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type = Fill_VypisProvedenehoOckovaniDotaz(nacistVypisProvedenehoOckovaniVstup, pacient, pristupoveUdaje)
                If IsNothing(cuzo_VypisProvedenehoOckovaniDotaz) Then
                    Zapis_Chyby_do_Answer_TMP("Chybné načtení Fill_VypisProvedenehoOckovaniDotaz, výpis očkování nemohl být proveden.", "Send_NacistVypisProvedenehoOckovani")
                    Exit Sub
                End If

                ' The qualified certificate is looked up by CertSn and must exist for the send to
                ' go ahead. A missing one ends the method with a message instead of an exception.
                Dim certificate As X509Certificate2 = FindCertificateBySerialNumber(pristupoveUdaje.CertSn)
                If IsNothing(certificate) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, výpis očkování nemohl být proveden.", "Send_NacistVypisProvedenehoOckovani")
                    Exit Sub
                End If

                ' A new client is created per call and disposed of in Finally, so no channel state
                ' carries over between queries.
                cuzoClient = New CUZOService.CuzoWebServiceSoapClient()
                Dim sUser As String = pristupoveUdaje.IdLekar
                Dim sPassw As String = pristupoveUdaje.Heslo
                ' The transport certificate is found in the current user's personal store by
                ' SuklSn, a different serial from the one checked above. If no match exists,
                ' SetCertificate throws and the Catch below reports the message.
                cuzoClient.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
                ' The endpoint behavior carrying the doctor's ID and password has to be added
                ' before the first operation call. WCF applies behaviors when the channel opens,
                ' so adding it later would have no effect.
                cuzoClient.Endpoint.Behaviors.Add(New HackBehavior(sUser, sPassw, False, ""))

                Dim vypisProvedenehoOckovaniOdpoved As New MelvoVan.CUZOService.vypis_provedeneho_ockovani_odpoved_type
                ' Synchronous SOAP call. Communication faults throw here and end up in the Catch,
                ' leaving the client Faulted for the Finally block.
                vypisProvedenehoOckovaniOdpoved = cuzoClient.NacistVypisProvedenehoOckovani(cuzo_VypisProvedenehoOckovaniDotaz)
                If IsNothing(vypisProvedenehoOckovaniOdpoved) Then
                    Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (vypisProvedenehoOckovaniOdpoved Is Nothing) .", "Send_NacistVypisProvedenehoOckovani")
                    Exit Sub
                Else
                    ' A non-Nothing Chyba array means the service rejected the query. The errors
                    ' are written instead of calling the display routine, and the diagnostic dump
                    ' below still runs.
                    If Not (IsNothing(vypisProvedenehoOckovaniOdpoved.Chyba)) Then

                        ' False means overwrite, so Answer.tmp only ever holds the latest answer.
                        ' GCestaTemp is joined to the file name without a separator, so it has to
                        ' end with one.
                        Using ASEND2 As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)

                            Pis_Answer(ASEND2, "Send_NacistVypisProvedenehoOckovani")

                            ' Each non-Nothing error adds four values in a fixed order: Kod,
                            ' Skupina, Popis, Doporuceni. Missing fields are written as empty
                            ' strings so the positions never shift. With two errors, Pis_Answer is
                            ' called 1 + 2×4 = 9 times: the method name, then the four fields of
                            ' each error.
                            For Each s As MelvoVan.CUZOService.chyba_type In vypisProvedenehoOckovaniOdpoved.Chyba

                                If Not (IsNothing(s)) Then

                                    With s
                                        ' Writing an empty value instead of skipping keeps a
                                        ' reader that takes fields by position aligned with the
                                        ' next error.
                                        If Not (IsNothing(.Kod)) Then
                                            Pis_Answer(ASEND2, MyStr(.Kod, True))
                                        Else
                                            Pis_Answer(ASEND2, MyStr("", True))
                                        End If
                                        If Not (IsNothing(.Skupina)) Then
                                            Pis_Answer(ASEND2, MyStr(.Skupina, True))
                                        Else
                                            Pis_Answer(ASEND2, MyStr("", True))
                                        End If
                                        If Not (IsNothing(.Popis)) Then
                                            Pis_Answer(ASEND2, MyStr(.Popis, True))
                                        Else
                                            Pis_Answer(ASEND2, MyStr("", True))
                                        End If
                                        If Not (IsNothing(.Doporuceni)) Then
                                            Pis_Answer(ASEND2, MyStr(.Doporuceni, True))
                                        Else
                                            Pis_Answer(ASEND2, MyStr("", True))
                                        End If
                                    End With

                                End If

                            Next

                            ASEND2.Close()
                        End Using

                    Else

                        ' On success, three conditions are checked in order: a Doklad exists, it
                        ' has an OckovaniSeznam, and that list is not empty. Only when all hold
                        ' does the display routine run.
                        With vypisProvedenehoOckovaniOdpoved
                            If IsNothing(.Doklad) Then
                                Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (vypisProvedenehoOckovaniOdpoved.Doklad Is Nothing) .", "Send_NacistVypisProvedenehoOckovani")
                                Exit Sub
                            Else
                                With .Doklad
                                    If IsNothing(.OckovaniSeznam) Then
                                        Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (vypisProvedenehoOckovaniOdpoved.Doklad.OckovaniSeznam Is Nothing) .", "Send_NacistVypisProvedenehoOckovani")
                                        Exit Sub
                                    Else
                                        ' An empty list is a valid answer, yet it is reported as a
                                        ' message and returns early. That means no NOERRORS line
                                        ' and no diagnostic dump for a patient without recorded
                                        ' vaccinations.
                                        If vypisProvedenehoOckovaniOdpoved.Doklad.OckovaniSeznam.Length = 0 Then
                                            Zapis_Chyby_do_Answer_TMP("Tento pacient nemá evidováno žádné očkování na SÚKL.", "Send_NacistVypisProvedenehoOckovani")
                                            Exit Sub
                                        End If
                                    End If
                                End With
                            End If
                        End With

                        ' Displays the record only after the checks above, so the display routine
                        ' can rely on Doklad and a non-empty OckovaniSeznam.
                        Zobraz_VypisProvedenehoOckovani(nacistVypisProvedenehoOckovaniVstup, vypisProvedenehoOckovaniOdpoved, pacient, pristupoveUdaje)

                        ' Written after the display call, so an exception during display leaves
                        ' Answer.tmp without the NOERRORS line and routes to the Catch instead.
                        Using ASEND2 As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                            Pis_Answer(ASEND2, "NOERRORS")
                            ' The receipt timestamp from ZpravaOdpoved is written as a short date,
                            ' two spaces and a long time, both in the current culture's format.
                            Pis_Answer(ASEND2, vypisProvedenehoOckovaniOdpoved.ZpravaOdpoved.Prijato.ToShortDateString & "  " & vypisProvedenehoOckovaniOdpoved.ZpravaOdpoved.Prijato.ToLongTimeString)
                            ASEND2.Close()
                        End Using

                        ' A white background for the diagnostic window is set only on the success
                        ' path. After a service error, _rtfBackColor keeps whatever value it held
                        ' before.
                        _rtfBackColor = Color.White

                    End If
                End If

                ' The dump is reached only when no early exit happened above. That covers both the
                ' success path and the service-error path.
                If GlobalParams.HlaAll Then
                    Dim r_w As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                    ' r_w grows by reassignment: each RtbStr call takes the text so far plus a
                    ' label and value, and the result replaces r_w.
                    With cuzo_VypisProvedenehoOckovaniDotaz
                        If Not IsNothing(.Doklad) Then
                            With .Doklad
                                If Not IsNothing(.Pristupujici) Then
                                    With .Pristupujici
                                        r_w = RtbStr(r_w, "Pristupujici uzivatel", MyStr(.Uzivatel, True))
                                        r_w = RtbStr(r_w, "Pristupujici pracoviste", MyStr(.Pracoviste, True))
                                    End With
                                End If
                                If Not IsNothing(.Pacient) Then
                                    With .Pacient
                                        r_w = RtbStr(r_w, "Očkovací průkaz", MyStr(.OckovaciPrukaz, True))
                                        With .Totoznost
                                            With .Jmeno
                                                r_w = RtbStr(r_w, "Jméno", MyStr(.Jmena, True))
                                                r_w = RtbStr(r_w, "Příjmení", MyStr(.Prijmeni, True))
                                            End With
                                            r_w = RtbStr(r_w, "Datum narození", MyStr(.DatumNarozeni, True))
                                            ' The proxy's Specified flags decide whether optional
                                            ' value-type fields such as dates are actually
                                            ' serialized. Both the value and its flag are dumped,
                                            ' so an unsent date is visible as False.
                                            r_w = RtbStr(r_w, "Datum narození specified", MyStr(.DatumNarozeniSpecified, True))
                                            With .Adresa
                                                r_w = RtbStr(r_w, "ČP", MyStr(.CisloPopisne, True))
                                                r_w = RtbStr(r_w, "Město", MyStr(.NazevObce, True))
                                                r_w = RtbStr(r_w, "Ulice", MyStr(.NazevUlice, True))
                                                r_w = RtbStr(r_w, "PSČ", MyStr(.PSC, True))
                                            End With
                                            r_w = RtbStr(r_w, "Číslo dokladu", MyStr(.CisloDokladu, True))
                                            r_w = RtbStr(r_w, "Druh dokladu", MyStr(.DruhDokladu, True))
                                            r_w = RtbStr(r_w, "ROB", MyStr(.ROB, True))
                                            r_w = RtbStr(r_w, "ROB specified", MyStr(.ROBSpecified, True))
                                        End With
                                    End With
                                End If
                                If Not IsNothing(.Filtr) Then
                                    With .Filtr
                                        r_w = RtbStr(r_w, "Filtr ID_Dokladu", MyStr(.ID_Dokladu, True))
                                        r_w = RtbStr(r_w, "Filtr DatumOd", MyStr(.DatumOd, True))
                                        r_w = RtbStr(r_w, "Filtr DatumOdSpecified", MyStr(.DatumOdSpecified, True))
                                        r_w = RtbStr(r_w, "Filtr DatumDo", MyStr(.DatumDo, True))
                                        r_w = RtbStr(r_w, "Filtr DatumDoSpecified", MyStr(.DatumDoSpecified, True))
                                        r_w = RtbStr(r_w, "Filtr NemocKod", MyStr(.NemocKod, True))
                                    End With
                                End If
                            End With
                        End If
                        If Not IsNothing(.Zprava) Then
                            With .Zprava
                                r_w = RtbStr(r_w, "ID_Zpravy", MyStr(.ID_Zpravy, True))
                                r_w = RtbStr(r_w, "Odeslání", MyStr(.Odeslano, True))
                                r_w = RtbStr(r_w, "Verze", MyStr(.Verze, True))
                                r_w = RtbStr(r_w, "SW_Klienta", MyStr(.SW_Klienta, True))
                            End With
                        End If
                    End With
                    ' The separator marks where the sent request ends and the received response
                    ' begins in the same text.
                    r_w = r_w & "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine

                    With vypisProvedenehoOckovaniOdpoved
                        If Not IsNothing(.Doklad) Then
                            With .Doklad
                                If Not IsNothing(.Pacient) Then
                                    With .Pacient
                                        If Not IsNothing(.Jmeno) Then
                                            With .Jmeno
                                                r_w = RtbStr(r_w, "Jmena", .Jmena)
                                                r_w = RtbStr(r_w, "Prijmeni", .Prijmeni)
                                            End With
                                        End If
                                        r_w = RtbStr(r_w, "Datum narození", .DatumNarozeni)
                                        r_w = RtbStr(r_w, "Datum narození specified", .DatumNarozeniSpecified)

                                    End With
                                End If

                                ' p restarts at 0 and counts only non-Nothing entries, so headings
                                ' have no gaps. A list of A, Nothing, B gives headings 1 and 2.
                                If Not IsNothing(.OckujiciSeznam) Then
                                    p = 0
                                    ' Each prescriber contributes its user code and name, its ICZ
                                    ' and ICP codes, the facility and its address, and contact
                                    ' details. The nested blocks are skipped when the facility or
                                    ' address is Nothing.
                                    For Each o As MelvoVan.CUZOService.lz_nacteni_ockujici_type In .OckujiciSeznam
                                        If Not (IsNothing(o)) Then
                                            p = p + 1
                                            r_w = r_w & "    --- očkující ---  " & MyStr(p, True) & vbNewLine
                                            With o
                                                If Not IsNothing(.Uzivatel) Then
                                                    With .Uzivatel
                                                        r_w = RtbStr(r_w, "uživatel kód", MyStr(.Kod, True))
                                                        If Not IsNothing(.Jmeno) Then
                                                            With .Jmeno
                                                                r_w = RtbStr(r_w, "jména", MyStr(.Jmena, True))
                                                                r_w = RtbStr(r_w, "příjmení", MyStr(.Prijmeni, True))
                                                            End With
                                                        End If
                                                    End With
                                                End If

                                                r_w = RtbStr(r_w, "IČZ", MyStr(.ICZ, True))
                                                r_w = RtbStr(r_w, "IČP", MyStr(.ICP, True))

                                                If Not IsNothing(.PZS) Then
                                                    With .PZS
                                                        r_w = RtbStr(r_w, "název", MyStr(.Nazev, True))

                                                        If Not IsNothing(.Adresa) Then
                                                            With .Adresa
                                                                r_w = RtbStr(r_w, "nazev Ulice", MyStr(.NazevUlice, True))
                                                                r_w = RtbStr(r_w, "čislo popisne", MyStr(.CisloPopisne, True))
                                                                r_w = RtbStr(r_w, "čisloEvidencni", MyStr(.CisloEvidencni, True))
                                                                r_w = RtbStr(r_w, "čisloOrientacni", MyStr(.CisloOrientacni, True))
                                                                r_w = RtbStr(r_w, "nazev obce", MyStr(.NazevObce, True))
                                                                r_w = RtbStr(r_w, "nazev Casti Obce", MyStr(.NazevCastiObce, True))
                                                                r_w = RtbStr(r_w, "nazev okresu", MyStr(.NazevOkresu, True))
                                                                r_w = RtbStr(r_w, "PSČ", MyStr(.PSC, True))
                                                            End With
                                                        End If

                                                    End With
                                                End If
                                                r_w = RtbStr(r_w, "Telefon", MyStr(.Telefon, True))
                                                r_w = RtbStr(r_w, "Email", MyStr(.Email, True))
                                                r_w = RtbStr(r_w, "Odbornost", MyStr(.Odbornost, True))
                                            End With
                                        End If
                                    Next
                                End If

                                If Not IsNothing(.OckovaniSeznam) Then
                                    p = 0
                                    ' p is reset above so vaccinations are numbered from 1
                                    ' independently of the prescriber headings printed before
                                    ' them.
                                    For Each o As MelvoVan.CUZOService.lz_nacteni_ockovani_doklad_odpoved_type In .OckovaniSeznam
                                        If Not (IsNothing(o)) Then
                                            With o
                                                p = p + 1
                                                r_w = r_w & "    --- očkování ---  " & MyStr(p, True) & vbNewLine
                                                r_w = RtbStr(r_w, "kód", MyStr(.Kod, True))
                                                r_w = RtbStr(r_w, "nazev", MyStr(.Nazev, True))
                                                r_w = RtbStr(r_w, "množství", MyStr(.Mnozstvi, True))
                                                r_w = RtbStr(r_w, "množství specified", MyStr(.MnozstviSpecified, True))
                                                r_w = RtbStr(r_w, "MJ", MyStr(.MJ, True))
                                                ' k restarts for every vaccination, so doses are
                                                ' numbered within each vaccination. Two vaccinations
                                                ' with two doses each both print dose headings 1 and
                                                ' 2.
                                                k = 0
                                                If Not IsNothing(.Davka) Then
                                                    For Each d As MelvoVan.CUZOService.ockovani_davka_doklad_type In .Davka
                                                        If Not (IsNothing(d)) Then
                                                            k = k + 1
                                                            r_w = r_w & "    --- dávka ---  " & MyStr(k, True) & vbNewLine
                                                            With d
                                                                r_w = RtbStr(r_w, "Onemocneni", MyStr(.Onemocneni, True))
                                                                r_w = RtbStr(r_w, "poradiDavky", MyStr(.PoradiDavky, True))
                                                                r_w = RtbStr(r_w, "datumPristiDavkyOd", MyStr(.DatumPristiDavkyOd, True))
                                                                r_w = RtbStr(r_w, "datumPristiDavkyOdSpecified", MyStr(.DatumPristiDavkyOdSpecified, True))
                                                                r_w = RtbStr(r_w, "datumPristiDavkyDo", MyStr(.DatumPristiDavkyDo, True))
                                                                r_w = RtbStr(r_w, "datumPristiDavkyDoSpecified", MyStr(.DatumPristiDavkyDoSpecified, True))
                                                            End With
                                                        End If
                                                    Next
                                                End If
                                                r_w = RtbStr(r_w, "úhrada", MyStr(.Uhrada, True))
                                                r_w = RtbStr(r_w, "úhrada specified", MyStr(.UhradaSpecified, True))
                                                r_w = RtbStr(r_w, "DatumAplikace", MyStr(.DatumAplikace, True))
                                                r_w = RtbStr(r_w, "Exspirace", MyStr(.Exspirace, True))
                                                r_w = RtbStr(r_w, "ExspiraceSpecified", MyStr(.ExspiraceSpecified, True))
                                                r_w = RtbStr(r_w, "Sarze", MyStr(.Sarze, True))
                                                r_w = RtbStr(r_w, "CestaPodani", MyStr(.CestaPodani, True))
                                                r_w = RtbStr(r_w, "MistoPodani", MyStr(.MistoPodani, True))
                                                r_w = RtbStr(r_w, "MistoPodaniSpecified", MyStr(.MistoPodaniSpecified, True))
                                                r_w = RtbStr(r_w, "StranaPodani", MyStr(.StranaPodani, True))
                                                r_w = RtbStr(r_w, "StranaPodaniSpecified", MyStr(.StranaPodaniSpecified, True))
                                                r_w = RtbStr(r_w, "KvadrantPodani", MyStr(.KvadrantPodani, True))
                                                r_w = RtbStr(r_w, "KvadrantPodaniSpecified", MyStr(.KvadrantPodaniSpecified, True))
                                                r_w = RtbStr(r_w, "CleneniOckovani", MyStr(.CleneniOckovani, True))
                                                r_w = RtbStr(r_w, "CleneniOckovaniSpecified", MyStr(.CleneniOckovaniSpecified, True))
                                                r_w = RtbStr(r_w, "Puvod", MyStr(.Puvod, True))
                                                r_w = RtbStr(r_w, "OckovaciSchema", MyStr(.OckovaciSchema, True))
                                                r_w = RtbStr(r_w, "Pozn", MyStr(.Pozn, True))
                                                r_w = RtbStr(r_w, "Zalozeni", MyStr(.Zalozeni, True))
                                                r_w = RtbStr(r_w, "Zmena", MyStr(.Zmena, True))
                                                r_w = RtbStr(r_w, "ID_Dokladu", MyStr(.ID_Dokladu, True))
                                                r_w = RtbStr(r_w, "KodOckujiciho", MyStr(.KodOckujiciho, True))
                                            End With
                                        End If
                                    Next
                                End If
                            End With
                        End If

                        ' Errors are dumped here as well as written to Answer.tmp, so the window
                        ' shows them next to the request that caused them.
                        If Not IsNothing(.Chyba) Then
                            For Each c As MelvoVan.CUZOService.chyba_type In vypisProvedenehoOckovaniOdpoved.Chyba
                                If Not IsNothing(c) Then
                                    With c
                                        r_w = RtbStr(r_w, "Chyba kód", MyStr(.Kod, True))
                                        r_w = RtbStr(r_w, "Chyba skupina", MyStr(.Skupina, True))
                                        r_w = RtbStr(r_w, "Chyba popis", MyStr(.Popis, True))
                                        r_w = RtbStr(r_w, "Chyba doporučení", MyStr(.Doporuceni, True))
                                    End With
                                End If
                            Next
                        End If

                        ' Message metadata, including the receipt time also written to Answer.tmp
                        ' on success, is appended last.
                        If Not IsNothing(.ZpravaOdpoved) Then
                            r_w = r_w & "    --- zpráva odpověď ---" & vbNewLine
                            With .ZpravaOdpoved
                                r_w = RtbStr(r_w, "Verze", .Verze)
                                r_w = RtbStr(r_w, "ID_Zpravy", .ID_Zpravy)
                                r_w = RtbStr(r_w, "Odeslano", .Odeslano)
                                r_w = RtbStr(r_w, "Aplikace", .Aplikace)
                                r_w = RtbStr(r_w, "ID_Podani", .ID_Podani)
                                r_w = RtbStr(r_w, "Prijato", .Prijato)
                            End With
                        End If

                    End With

                    ' Shows the full sent-and-received text in a window, using the background
                    ' color left in _rtfBackColor.
                    ShowFormRtbTest("načíst výpis provedeného očkování ...", r_w, _rtfBackColor)

                End If

            Catch ex As Exception
                ' Any exception, from the call, the display routine or the dump, is logged and its
                ' message written to Answer.tmp. This replaces whatever the file held before only
                ' if Zapis_Chyby_do_Answer_TMP overwrites it.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_NacistVypisProvedenehoOckovani")
                Exit Sub
            Finally
                ' Nothing here means the method exited before the client was created, so there is
                ' no channel to release.
                If cuzoClient IsNot Nothing Then
                    Try
                        ' Close on a Faulted channel would throw, so Abort is used to tear it down
                        ' without the graceful shutdown.
                        If cuzoClient.State = CommunicationState.Faulted Then
                            cuzoClient.Abort()
                        Else
                            cuzoClient.Close()
                        End If
                    Catch
                        ' Close itself can fail, for example on a timeout or a connection drop
                        ' during shutdown. Abort then releases the channel without throwing, so
                        ' Finally never raises a second exception.
                        cuzoClient.Abort()
                    End Try
                End If
            End Try
        End Sub

    End Class
End Namespace
