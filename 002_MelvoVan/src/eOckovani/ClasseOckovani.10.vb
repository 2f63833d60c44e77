' Reads one vaccination record from a remote SOAP service and reports the outcome through temp
' files and an optional diagnostic text window. Generace_NacistZaznamOckovaniVstup_Tmp writes the
' request parameters to NacistZaznamOckovani.tmp in the temp folder, one value per line in a fixed
' order. Nacteni_NacistZaznamOckovaniVstup_Tmp reads them back in that same order into a
' TypNacistZaznamOckovaniVstup. Send_NacistZaznamOckovani turns that structure and the access data
' into a request, calls the service and writes Answer.tmp. The file has no keys, only line
' positions, so writer and reader must change together, and every method reports failures through
' Zapis_Chyby_do_Answer_TMP instead of throwing.
Imports System.Security.Cryptography
Imports MelvoVan.Common
Imports NLog

Namespace eOckovani
Partial Public Class ClasseOckovani

#Region "Private variaveis"
#End Region

#Region "Function: Send_NacistZaznamOckovani"
    ''' <summary>
    ''' Sends the load-record request and records the result. On success, Answer.tmp starts with
    ''' NOERRORS. On any early exit or exception, the error goes through Zapis_Chyby_do_Answer_TMP
    ''' instead. The caller never gets an exception or a return value, so it must read the outcome
    ''' from the temp file.
    ''' </summary>
    Private Shared Sub Send_NacistZaznamOckovani(ByRef nacistZaznamOckovaniVstup As TypNacistZaznamOckovaniVstup, ByRef pristupoveUdaje As ClassDekl.TypPristupoveUdaje)
        ' Declared outside the Try so that the Finally block can reach it. It stays Nothing until
        ' the client is created, so the early exits above that point skip the Close/Abort cleanup
        ' entirely.
        Dim klient As CUZOService.CuzoWebServiceSoapClient = Nothing
        Try
            ' *** vytvoření struktury pro odeslání *** 
            Dim nacisteniDokladuDotaz As CUZOService.nacteni_dokladu_dotaz_type = Fill_NacteniOckovaniDotaz(nacistZaznamOckovaniVstup, pristupoveUdaje)
            ' Fill_NacteniOckovaniDotaz signals failure by returning Nothing. Exiting here happens
            ' before any certificate lookup or network work, and the error line is written to the
            ' answer file.
            If IsNothing(nacisteniDokladuDotaz) Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_NacteniOckovaniDotaz, zrušení dokladu nemohlo být provedeno.", "Send_NacistZaznamOckovani")
                Exit Sub
            End If
            ' This is only a presence check in the user's store by CertSn. When the lookup yields
            ' nothing, the method stops before any client or connection exists.
            Dim ccert As X509Certificates.X509Certificate2 = ClassFce.FindCertificateBySerialNumber(pristupoveUdaje.CertSn)
            If IsNothing(ccert) Then
                ' No client object exists yet at this point, so the Finally block has nothing to
                ' close.
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, zrušení dokladu nemohlo být provedeno.", "Send_NacistZaznamOckovani")
                Exit Sub
            End If
            ' The client is built only after both local checks pass, so a missing certificate
            ' never opens a channel.
            klient = New CUZOService.CuzoWebServiceSoapClient
            Dim sUserId As String = pristupoveUdaje.IdLekar
            Dim sPassword As String = pristupoveUdaje.Heslo
            ' The TLS client certificate comes from the CurrentUser\My store, matched by the
            ' SuklSn serial field, not the CertSn checked above. If no certificate matches,
            ' SetCertificate throws, and the Catch block reports the error.
            klient.ClientCredentials.ClientCertificate.SetCertificate(X509Certificates.StoreLocation.CurrentUser, X509Certificates.StoreName.My, X509Certificates.X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
            ' The behavior is built from the doctor ID and password in the access data. It has to
            ' be added before the first service call, because endpoint behaviors cannot be changed
            ' once the channel has opened.
            klient.Endpoint.Behaviors.Add(New HackBehavior(sUserId, sPassword, False, ""))

            ' *** odeslání *** 
            Dim nacteniOckovaniOdpoved As New CUZOService.nacteni_ockovani_odpoved_type
            ' A synchronous call that blocks until the service answers. A SOAP fault or a
            ' transport error surfaces as an exception and goes to the Catch block, not to the
            ' checks below.
            nacteniOckovaniOdpoved = klient.NacistZaznamOckovani(nacisteniDokladuDotaz)

            ' ********** zpracování errorů ********** 
            If IsNothing(nacteniOckovaniOdpoved) Then
                ' An empty response counts as failure. Answer.tmp receives the error text and not
                ' NOERRORS.
                ClassFce.Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (nacteniOckovaniOdpoved Is Nothing) .", "Send_NacistZaznamOckovani")
                Exit Sub
            End If
            ' A response without Doklad carries no record to report, so it is handled as an error
            ' in the same way as an empty response.
            If IsNothing(nacteniOckovaniOdpoved.Doklad) Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved.Doklad Is Nothing) .", "Send_NacistZaznamOckovani")
                Exit Sub
            End If

            ' ********** zpracování správného průchodu 1 ********** 
            With nacteniOckovaniOdpoved
                ' Overwrites Answer.tmp (append is False) using Encoding.Default. The layout is
                ' NOERRORS on the first line, then the code, the name and the quantity of the
                ' record, each on its own line.
                Using answerTmp As New IO.StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                    ClassFce.Pis_Answer(answerTmp, "NOERRORS")
                    ' Doklad was already proven non-null above, so on this path the three data
                    ' lines are always written.
                    If Not IsNothing(.Doklad) Then
                        With .Doklad
                            ClassFce.Pis_Answer(answerTmp, ClassFce.MyStr(.Kod, True))
                            ClassFce.Pis_Answer(answerTmp, ClassFce.MyStr(.Nazev, True))
                            ClassFce.Pis_Answer(answerTmp, ClassFce.MyStr(.Mnozstvi, True))
                        End With
                    End If
                    ' Flushes and closes the file before the optional diagnostic step, so
                    ' Answer.tmp is complete even if that step throws. The Using block would also
                    ' dispose it.
                    answerTmp.Close()
                End Using

                ' ********** zpracování správného průchodu 2 ********** 
                _rtfBackColor = Color.White
            End With

            ' A diagnostic dump, built only when HlaAll is set. Each RtbStr call takes the text
            ' built so far plus a label and a value, and returns the extended text. That is why
            ' every line reassigns dataOdeslani, and the order of the calls is the order shown in
            ' the window.
            If GlobalParams.HlaAll Then
                ' *** odeslano ***
                Dim dataOdeslani As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                ' Echoes only the user, workplace, document ID and submission ID from the sent
                ' request. Doklad, Pristupujici and Identifikator are dereferenced without null
                ' checks. An exception here lands in the Catch block after Answer.tmp already
                ' holds NOERRORS.
                With nacisteniDokladuDotaz
                    With .Doklad
                        With .Pristupujici
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Uživatel", ClassFce.MyStr(.Uzivatel, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pracovište", ClassFce.MyStr(.Pracoviste, True))
                        End With
                        With .Identifikator
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "ID_Dokladu", ClassFce.MyStr(.ID_Dokladu, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "ID_Podani", ClassFce.MyStr(.ID_Podani, True))
                        End With
                    End With
                End With

                ' *** přijato *** 
                dataOdeslani = dataOdeslani & "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                ' The received section walks the response tree. Each optional branch is guarded by
                ' IsNothing, so a missing part is left out of the text instead of failing.
                With nacteniOckovaniOdpoved

                    ' *** doklad ***
                    If Not IsNothing(.Doklad) Then
                        With .Doklad
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Kód", ClassFce.MyStr(.Kod, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Název", ClassFce.MyStr(.Nazev, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Množství", ClassFce.MyStr(.Mnozstvi, True))
                            ' Each optional value-typed field of the response comes with a
                            ' matching Specified flag. Listing both shows whether the value was
                            ' really present or is just the type's default.
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Množství specified", ClassFce.MyStr(.MnozstviSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "MJ", ClassFce.MyStr(.MJ, True))
                            ' If() replaces a Nothing dose list with an empty array, so a record
                            ' without doses loops zero times. Null entries inside the array are
                            ' skipped.
                            For Each davka As CUZOService.ockovani_davka_doklad_type In If(.Davka, New CUZOService.ockovani_davka_doklad_type() {})
                                If Not IsNothing(davka) Then
                                    With davka
                                        ' Unlike the other fields, the dose fields go to RtbStr
                                        ' directly without MyStr.
                                        dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Onemocnění", .Onemocneni)
                                        dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pořadí dávky", .PoradiDavky)
                                        ' The dates are boxed to Object before being passed to
                                        ' RtbStr. A date value type cannot be Nothing, so only
                                        ' DatumPristiDavkyOdSpecified tells whether the date came
                                        ' in the message.
                                        dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Datum příští dávky OD", CType(.DatumPristiDavkyOd, System.Object))
                                        dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Datum příští dávky OD specified", .DatumPristiDavkyOdSpecified)
                                        dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Datum příští dávky DO", CType(.DatumPristiDavkyDo, System.Object))
                                        dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Datum příští dávky DO specified", .DatumPristiDavkyDoSpecified)
                                    End With
                                End If
                            Next
                            ' Reimbursement, application date, expiry and the route, site, side
                            ' and quadrant of administration follow. Each value-typed field is
                            ' paired with its Specified flag for the reason described at the
                            ' quantity field.
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Úhrada", ClassFce.MyStr(.Uhrada, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Úhrada specified", ClassFce.MyStr(.UhradaSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Datum aplikace", ClassFce.MyStr(.DatumAplikace, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Exspirace", ClassFce.MyStr(.Exspirace, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Exspirace specified", ClassFce.MyStr(.ExspiraceSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Šarže", ClassFce.MyStr(.Sarze, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Cesta podání", ClassFce.MyStr(.CestaPodani, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Místo podání", ClassFce.MyStr(.MistoPodani, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Místo podání specified", ClassFce.MyStr(.MistoPodaniSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Strana podání", ClassFce.MyStr(.StranaPodani, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Strana podání specified", ClassFce.MyStr(.StranaPodaniSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Kvadrant podání", ClassFce.MyStr(.KvadrantPodani, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Kvadrant podání specified", ClassFce.MyStr(.KvadrantPodaniSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Členění očkování", ClassFce.MyStr(.CleneniOckovani, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Členění očkování specified", ClassFce.MyStr(.CleneniOckovaniSpecified, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Původ", ClassFce.MyStr(.Puvod, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkovací schéma", ClassFce.MyStr(.OckovaciSchema, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Poznámka", ClassFce.MyStr(.Pozn, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Založení", ClassFce.MyStr(.Zalozeni, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Změna", ClassFce.MyStr(.Zmena, True))

                            ' The document ID as returned by the service. It can be compared with
                            ' the ID_Dokladu shown in the sent section above.
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "ID dokladu", ClassFce.MyStr(.ID_Dokladu, True))

                            ' *** pacient ***
                            If Not IsNothing(.Pacient) Then
                                ' Patient data is nested in two levels: identity (with its name
                                ' and address sub-objects) and contact data. Each optional
                                ' sub-object has its own null check.
                                With .Pacient

                                    If Not IsNothing(.Totoznost) Then
                                        With .Totoznost
                                            If Not IsNothing(.Jmeno) Then
                                                With .Jmeno
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient jména", ClassFce.MyStr(.Jmena, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient příjmení", ClassFce.MyStr(.Prijmeni, True))
                                                End With
                                            End If
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient datum narození", ClassFce.MyStr(.DatumNarozeni, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient DatumNarozeniSpecified", ClassFce.MyStr(.DatumNarozeniSpecified, True))

                                            ' The address is optional inside the identity. Without
                                            ' it, the eight address lines are omitted, but the
                                            ' identity-document and ROB lines below still appear.
                                            If Not IsNothing(.Adresa) Then
                                                With .Adresa
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient NazevUlice", ClassFce.MyStr(.NazevUlice, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient CisloPopisne", ClassFce.MyStr(.CisloPopisne, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient CisloEvidencni", ClassFce.MyStr(.CisloEvidencni, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient CisloOrientacni", ClassFce.MyStr(.CisloOrientacni, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient NazevObce", ClassFce.MyStr(.NazevObce, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient NazevCastiObce", ClassFce.MyStr(.NazevCastiObce, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient NazevOkresu", ClassFce.MyStr(.NazevOkresu, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient PSC", ClassFce.MyStr(.PSC, True))
                                                End With
                                            End If
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient DruhDokladu", ClassFce.MyStr(.DruhDokladu, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient CisloDokladu", ClassFce.MyStr(.CisloDokladu, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient ROB", ClassFce.MyStr(.ROB, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient ROBSpecified", ClassFce.MyStr(.ROBSpecified, True))
                                        End With
                                    End If

                                    ' These patient fields sit directly on Pacient, outside
                                    ' Totoznost. They are listed even when the identity block was
                                    ' missing.
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient Očkovací průkaz", ClassFce.MyStr(.OckovaciPrukaz, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient Číslo pacienta", ClassFce.MyStr(.CP, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient Pojišťovna", ClassFce.MyStr(.ZP, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient Telefon", ClassFce.MyStr(.Telefon, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "EmailPacient ", ClassFce.MyStr(.Email, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient Pohlaví", ClassFce.MyStr(.Pohlavi, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Pacient Pohlaví specified", ClassFce.MyStr(.PohlaviSpecified, True))
                                End With
                            End If

                            ' *** ockujici ***
                            If Not IsNothing(.Ockujici) Then
                                ' The vaccinating party is reported as the user with name, then
                                ' department and the IČZ/IČP codes, then the care provider with
                                ' its optional address, and finally contact data and specialty.
                                With .Ockujici
                                    If Not IsNothing(.Uzivatel) Then
                                        With .Uzivatel
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující uživatel kód", ClassFce.MyStr(.Kod, True))
                                            If Not IsNothing(.Jmeno) Then
                                                With .Jmeno
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující uživatel jména", ClassFce.MyStr(.Jmena, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující uživatel příjmení", ClassFce.MyStr(.Prijmeni, True))
                                                End With
                                            End If
                                        End With
                                    End If
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující oddělení", ClassFce.MyStr(.Oddeleni, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující IČZ", ClassFce.MyStr(.ICZ, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující IČP", ClassFce.MyStr(.ICP, True))
                                    ' Provider details are optional. When PZS is missing, every
                                    ' PZS line is skipped, including AdresaTextem, while the
                                    ' telephone, email and specialty below still print.
                                    If Not IsNothing(.PZS) Then
                                        With .PZS
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující PZS kód", ClassFce.MyStr(.Kod, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující PZS název", ClassFce.MyStr(.Nazev, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující PZS IČ", ClassFce.MyStr(.IC, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující PZS DIČ", ClassFce.MyStr(.DIC, True))
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující PZS telefon", ClassFce.MyStr(.Telefon, True))
                                            If Not IsNothing(.Adresa) Then
                                                With .Adresa
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa nazev Ulice", ClassFce.MyStr(.NazevUlice, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa čislo popisne", ClassFce.MyStr(.CisloPopisne, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa čisloEvidencni", ClassFce.MyStr(.CisloEvidencni, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa čisloOrientacni", ClassFce.MyStr(.CisloOrientacni, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa nazev obce", ClassFce.MyStr(.NazevObce, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa nazev Casti Obce", ClassFce.MyStr(.NazevCastiObce, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa nazev okresu", ClassFce.MyStr(.NazevOkresu, True))
                                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující adresa PSČ", ClassFce.MyStr(.PSC, True))
                                                End With
                                            End If
                                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující AdresaTextem", ClassFce.MyStr(.AdresaTextem, True))
                                        End With
                                    End If
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující Telefon", ClassFce.MyStr(.Telefon, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující Email", ClassFce.MyStr(.Email, True))
                                    dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Očkující Odbornost", ClassFce.MyStr(.Odbornost, True))
                                End With
                            End If

                        End With
                    End If

                    ' *** zprava odpověd ***
                    If Not IsNothing(.ZpravaOdpoved) Then
                        ' Message-level metadata of the response, kept separate from the record
                        ' itself.
                        With .ZpravaOdpoved
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "ID_Zpravy", ClassFce.MyStr(.ID_Zpravy, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Verze", ClassFce.MyStr(.Verze, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Odesláno", ClassFce.MyStr(.Odeslano, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Aplikace", ClassFce.MyStr(.Aplikace, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "ID podání", ClassFce.MyStr(.ID_Podani, True))
                            dataOdeslani = ClassFce.RtbStr(dataOdeslani, "Přijato", ClassFce.MyStr(.Prijato, True))
                        End With
                    End If

                End With

                ' Shows the collected text in a window titled for this operation. The background
                ' colour is taken from _rtfBackColor, which the success path above set to white.
                ClassFce.ShowFormRtbTest("načíst záznam očkování ...", dataOdeslani, _rtfBackColor)
            End If

        Catch ex As Exception
            ' The full exception goes to the NLog logger, and only its message goes to the answer
            ' file, tagged with this method's name.
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_NacistZaznamOckovani")
        Finally
            ' Cleanup runs on every path once a client exists, including after an exception.
            If Not IsNothing(klient) Then
                Try
                    ' Close may throw when the channel is faulted, for example after a failed
                    ' call.
                    klient.Close()
                Catch
                    ' Abort tears the channel down without throwing, so cleanup never replaces the
                    ' original error with a new one.
                    klient.Abort()
                End Try
            End If
        End Try
    End Sub
#End Region

#Region "Function: Generace NacistZaznamOckovani_Tmp"
    ' *** generování vstupního temp ***
    Private Shared Function Generace_NacistZaznamOckovaniVstup_Tmp() As Boolean
        Try
            ' With ZVb6 set, nothing is generated and True is returned. Whatever
            ' NacistZaznamOckovani.tmp already exists is left for the reader to use as input.
            If GlobalParams.ZVb6 Then Return True
            ' vygeneruje (připraví) temp pro naplnění vstupní struktury 
            Dim nacistZaznamOckovaniVstup As New TypNacistZaznamOckovaniVstup
            ' *** soukromé medium ***
            nacistZaznamOckovaniVstup.CestaData = ClassDekl.GCestaData
            ' Maps Medical codes 1 to 6 to a record-database file name. Codes 5 and 6 both map to
            ' KartotekaP.mdb. Any other value, including 0, gives an empty name, which is written
            ' as an empty line so the positions of the following lines do not shift.
            If ClassDekl.Medical = 1 Then
                nacistZaznamOckovaniVstup.KartotekaMdb = "KartotekaD.mdb"
            ElseIf ClassDekl.Medical = 2 Then
                nacistZaznamOckovaniVstup.KartotekaMdb = "KartotekaI.mdb"
            ElseIf ClassDekl.Medical = 3 Then
                nacistZaznamOckovaniVstup.KartotekaMdb = "KartotekaS.mdb"
            ElseIf ClassDekl.Medical = 4 Then
                nacistZaznamOckovaniVstup.KartotekaMdb = "KartotekaG.mdb"
            ElseIf ClassDekl.Medical = 5 Then
                nacistZaznamOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            ElseIf ClassDekl.Medical = 6 Then
                nacistZaznamOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            Else
                nacistZaznamOckovaniVstup.KartotekaMdb = ""
            End If
            ' *** veřejné medium ***
            nacistZaznamOckovaniVstup.CestaCise = ClassDekl.GCestaCise
            ' The codelist database name is fixed, and its folder comes from GCestaCise.
            nacistZaznamOckovaniVstup.CiselnikyMdb = "Ciselniky.mdb"
            nacistZaznamOckovaniVstup.QCertSn = "01689B4D"
            nacistZaznamOckovaniVstup.QCertSn = "015F177F"
            nacistZaznamOckovaniVstup.QCertSn = "6D85DC19"
            nacistZaznamOckovaniVstup.PassWord = "<PASSWORD_1>"
            nacistZaznamOckovaniVstup.PassWord = "<PASSWORD_2>"
            nacistZaznamOckovaniVstup.PassWord = "<PASSWORD_3>"
            nacistZaznamOckovaniVstup.VerzeDr = "202201B"
            nacistZaznamOckovaniVstup.IdDokladu = _gIdDokladu
            nacistZaznamOckovaniVstup.IdDokladu = "DEWHXSO9I4"
            ' The five reserve fields are always set, even to empty strings, so the generated file
            ' always has exactly thirteen lines.
            nacistZaznamOckovaniVstup.Rez1 = ""
            nacistZaznamOckovaniVstup.Rez2 = ""
            nacistZaznamOckovaniVstup.Rez3 = ""
            nacistZaznamOckovaniVstup.Rez4 = ""
            nacistZaznamOckovaniVstup.Rez5 = ""
            ' zápis do tempu
            Using inputTmp As New IO.StreamWriter(ClassDekl.GCestaTemp & "NacistZaznamOckovani.tmp", False, System.Text.Encoding.Default)
                ' WriteLine with an empty or Nothing string still writes a line break, so an empty
                ' field keeps its slot in the file.
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.CestaData)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.KartotekaMdb)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.CestaCise)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.CiselnikyMdb)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.QCertSn)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.PassWord)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.VerzeDr)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.IdDokladu)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.Rez1)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.Rez2)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.Rez3)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.Rez4)
                inputTmp.WriteLine(nacistZaznamOckovaniVstup.Rez5)
                ' Flushes before the Using block ends, so the file is complete when True is
                ' returned.
                inputTmp.Close()
            End Using
            ' True means the file was written, or that generation was skipped because of ZVb6.
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_NacistZaznamOckovaniVstup_Tmp")
            ' False is returned only after the error has been logged and written to the answer
            ' file.
            Return False
        End Try
    End Function
#End Region

#Region "Function: Nacteni NacistZaznamOckovani_Tmp"

    ''' <summary>
    ''' Fills the passed structure from NacistZaznamOckovani.tmp, in the same thirteen-field order
    ''' the generator writes. The parameter is ByRef, so the assignments reach the caller's variable
    ''' even if the type is a structure. A missing or unreadable file raises an exception, which
    ''' turns into a False result.
    ''' </summary>
    Private Shared Function Nacteni_NacistZaznamOckovaniVstup_Tmp(ByRef nacistZaznamOckovaniVstup As TypNacistZaznamOckovaniVstup) As Boolean
        Try
            ' The file is read with the same Encoding.Default the generator uses, and relative to
            ' the same temp folder, GCestaTemp.
            Using vstup As New IO.StreamReader(ClassDekl.GCestaTemp & "NacistZaznamOckovani.tmp", System.Text.Encoding.Default)
                ' Each Peek guard stops reading at end of file. Fields past the last line keep
                ' whatever values the caller passed in. For example, a file of eight lines fills
                ' CestaData through IdDokladu and leaves Rez1 to Rez5 unchanged. An empty line
                ' that is not at the end still reads back as an empty string.
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.CestaData = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.KartotekaMdb = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.CestaCise = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.CiselnikyMdb = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.QCertSn = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.PassWord = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.VerzeDr = vstup.ReadLine()
                ' The document ID is the eighth line. The service request is filled from it, so
                ' changing the order in either the writer or the reader would send the wrong
                ' value.
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.IdDokladu = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.Rez1 = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.Rez2 = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.Rez3 = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.Rez4 = vstup.ReadLine()
                If vstup.Peek() >= 0 Then nacistZaznamOckovaniVstup.Rez5 = vstup.ReadLine()
                vstup.Close()
            End Using
            ' True only says that the file was read. It does not check that all thirteen fields
            ' were present or that their values are usable.
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_NacistZaznamOckovaniVstup_Tmp")
            ' On failure, the caller receives False, and the fields read before the exception are
            ' already stored in the structure.
            Return False
        End Try
    End Function

#End Region

End Class
End Namespace
