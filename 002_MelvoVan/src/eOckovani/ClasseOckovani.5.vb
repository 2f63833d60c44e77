' Sends one new vaccination record to the SÚKL registry through the CUZO SOAP client and reports
' the outcome to the calling program through text files. TypZalozitZaznamOckovaniVstup carries the
' record's input. Generace_ZalozitZaznamOckovaniVstup_Tmp writes it to ZalozitZaznamOckovani.tmp
' in GCestaTemp, one field per line, and Nacteni_ZalozitZaznamOckovaniVstup_Tmp reads the lines
' back in the same order. Send_ZalozitZaznamOckovani builds the request from that object, calls
' the service, and writes the result to Answer.tmp. On success it also appends the new document id
' to ID_eOckovani.txt and stores it in the shared field _gIdDokladu. Both temp-file methods report
' failure by logging, calling Zapis_Chyby_do_Answer_TMP and returning False rather than throwing.
Imports System.IO
Imports System.Text
Imports System.ServiceModel
Imports MelvoVan.CUZOService
Imports Microsoft.VisualBasic
Imports RestSharp
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports Newtonsoft
Imports Newtonsoft.Json

Namespace eOckovani
Partial Public Class ClasseOckovani

    ''' <summary>
    ''' Returns nothing to the caller. The outcome is reported through Answer.tmp in GCestaTemp, the
    ''' shared _gIdDokladu and, on success, an appended line in ID_eOckovani.txt under CestaData.
    ''' The ByRef parameters are only read here and are never reassigned.
    ''' </summary>
    Private Shared Sub Send_ZalozitZaznamOckovani(ByRef zalozitZaznamOckovaniVstup As TypZalozitZaznamOckovaniVstup, ByRef pacient As TypPacientEOckovani, ByRef pristupoveUdaje As TypPristupoveUdaje)
        Try
            ' Cleared first so that any early exit, rejection or exception leaves no id from an
            ' earlier call. Only the success branch assigns a new value.
            _gIdDokladu = ""

            ' Fill_ZalozeniOckovaniDotaz returns Nothing when it cannot build the request. In that
            ' case the error goes to Answer.tmp and the service is never contacted.
            Dim zalozitZaznamOckovani As zalozeni_ockovani_dotaz_type = Fill_ZalozeniOckovaniDotaz(zalozitZaznamOckovaniVstup, pacient, pristupoveUdaje)
            If IsNothing(zalozitZaznamOckovani) Then
                Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_ZalozeniOckovaniDotaz, očkování nemohlo být odesláno.", "Send_ZalozitZaznamOckovani")
                Exit Sub
            End If

            ' The CertSn serial number has to match an installed certificate before anything is
            ' sent. If no certificate matches, the method stops here with an error in Answer.tmp.
            Dim certSerNumHex = pristupoveUdaje.CertSn
            Dim certificate = FindCertificateBySerialNumber(certSerNumHex)
            If IsNothing(certificate) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát s příslušným sériovám číslem, očkování nemohlo být odesláno.", "Send_ZalozitZaznamOckovani")
                Exit Sub
            End If

            ' A new client is created for each call and is closed in the Finally below, so no
            ' channel is kept between records.
            Dim Client As New CuzoWebServiceSoapClient
            Dim ID_User As String = pristupoveUdaje.IdLekar
            Dim Heslo As String = pristupoveUdaje.Heslo

            ' The transport client certificate is taken from the current user's personal store by
            ' SuklSn. This is a different field from the CertSn that was checked above and that is
            ' passed to HackBehavior.
            Client.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
            ' Endpoint behaviors must be added before the channel opens, which WCF requires.
            ' Moving this line after the service call would have no effect or would throw.
            Client.Endpoint.Behaviors.Add(New HackBehavior(ID_User, Heslo, True, pristupoveUdaje.CertSn))

            Dim ulozeniDokladuOdpoved As New ulozeni_dokladu_odpoved_type
            ' The inner Try has no Catch. A fault from the service still reaches ZavritKlienta and
            ' then propagates to the outer Catch, which logs it and writes its message to
            ' Answer.tmp.
            Try
                ulozeniDokladuOdpoved = Client.ZalozitZaznamOckovani(zalozitZaznamOckovani)
            Finally
                ZavritKlienta(Client)
            End Try
            ' Covers a call that completes without a response object. The default instance created
            ' above is replaced by Nothing in that case.
            If IsNothing(ulozeniDokladuOdpoved) Then
                Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (" & NameOf(ulozeniDokladuOdpoved) & " Is Nothing) .", "Send_ZalozitZaznamOckovani") : Exit Sub
            End If


            ' A non-null Chyba collection is treated as a rejection, even when it is empty.
            ' Answer.tmp then starts with the method name instead of NOERRORS.
            If Not IsNothing(ulozeniDokladuOdpoved.Chyba) Then
                'Chyba 
                Using StreamWriterX = New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                    Pis_Answer(StreamWriterX, "Send_ZalozitZaznamOckovani")
                    For Each chyba As chyba_type In ulozeniDokladuOdpoved.Chyba
                        If Not IsNothing(chyba) Then
                            With chyba
                                ' Missing fields are written as empty entries. This keeps every
                                ' error at exactly four entries (code, group, description,
                                ' recommendation), so a reader can parse them by position.
                                If Not IsNothing(.Kod) Then Pis_Answer(StreamWriterX, MyStr(.Kod, True)) Else Pis_Answer(StreamWriterX, MyStr("", True))
                                If Not IsNothing(.Skupina) Then Pis_Answer(StreamWriterX, MyStr(.Skupina, True)) Else Pis_Answer(StreamWriterX, MyStr("", True))
                                If Not IsNothing(.Popis) Then Pis_Answer(StreamWriterX, MyStr(.Popis, True)) Else Pis_Answer(StreamWriterX, MyStr("", True))
                                If Not IsNothing(.Doporuceni) Then Pis_Answer(StreamWriterX, MyStr(.Doporuceni, True)) Else Pis_Answer(StreamWriterX, MyStr("", True))
                            End With
                        End If
                    Next
                    StreamWriterX.Close()
                End Using
            Else
                ' The local database insert runs before Answer.tmp is written. If the insert
                ' throws, the error is only logged, so the caller still sees NOERRORS and the
                ' id of the record the registry has already accepted.
                Try
                    InsertZaznamOckovaniMdb(zalozitZaznamOckovaniVstup, pacient, pristupoveUdaje, zalozitZaznamOckovani, ulozeniDokladuOdpoved)
                Catch exMdb As Exception
                    Logger.Error(exMdb)
                End Try

                'No Chyba 
                Using StreamWriterX = New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                    ' Success layout: a NOERRORS marker followed by the document id returned by
                    ' the registry.
                    Pis_Answer(StreamWriterX, "NOERRORS")
                    Pis_Answer(StreamWriterX, MyStr(ulozeniDokladuOdpoved.Doklad.ID_Dokladu, True))
                    StreamWriterX.Close()
                End Using
                ' The id is kept in shared state for code outside this method. It is set only
                ' after Answer.tmp has been written.
                _gIdDokladu = ulozeniDokladuOdpoved.Doklad.ID_Dokladu

                ' True opens the file in append mode, so each accepted record adds one id line and
                ' earlier ids stay in the file.
                Using StreamWriterY = New StreamWriter(zalozitZaznamOckovaniVstup.CestaData & "ID_eOckovani.txt", True, Encoding.Default)
                    Pis_Answer(StreamWriterY, MyStr(ulozeniDokladuOdpoved.Doklad.ID_Dokladu, True))
                    StreamWriterY.Close()
                End Using

                ' Only the success branch sets the background colour. After a rejection, the dump
                ' below reuses whatever colour _rtfBackColor already held.
                _rtfBackColor = Color.White
            End If


            ' When GlobalParams.HlaAll is set, a text dump of every sent field and every received
            ' field is built and shown. Each RtbStr call returns the accumulated text with one
            ' labelled value added.
            If GlobalParams.HlaAll Then
                Dim rtfText As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                With zalozitZaznamOckovani
                    ' Each nested part of the request is checked for Nothing before its fields are
                    ' read, so optional sections are simply left out of the dump.
                    If Not IsNothing(.Doklad) Then
                        With .Doklad
                            If Not IsNothing(.Pacient) Then
                                With .Pacient
                                    rtfText = RtbStr(rtfText, "Pohlaví", .Pohlavi)
                                    rtfText = RtbStr(rtfText, "Pohlaví specified", .PohlaviSpecified)

                                    rtfText = RtbStr(rtfText, "Očkovací průkaz", .OckovaciPrukaz)
                                    rtfText = RtbStr(rtfText, "RČ", .CP)
                                    If Not IsNothing(.Totoznost) Then
                                        With .Totoznost
                                            If Not IsNothing(.Jmeno) Then
                                                With .Jmeno
                                                    rtfText = RtbStr(rtfText, "Jméno", .Jmena)
                                                    rtfText = RtbStr(rtfText, "Příjmení", .Prijmeni)
                                                End With
                                            End If

                                            rtfText = RtbStr(rtfText, "Datum narození", .DatumNarozeni)
                                            rtfText = RtbStr(rtfText, "Datum narození specified", .DatumNarozeniSpecified)

                                            If Not IsNothing(.Adresa) Then
                                                With .Adresa
                                                    rtfText = RtbStr(rtfText, "ČP", .CisloPopisne)
                                                    rtfText = RtbStr(rtfText, "Město", .NazevObce)
                                                    rtfText = RtbStr(rtfText, "Ulice", .NazevUlice)
                                                    rtfText = RtbStr(rtfText, "PSČ", .PSC)
                                                End With
                                            End If

                                            rtfText = RtbStr(rtfText, "Číslo dokladu", .CisloDokladu)
                                            rtfText = RtbStr(rtfText, "Druh dokladu", .DruhDokladu)
                                            rtfText = RtbStr(rtfText, "ROB", .ROB)
                                            rtfText = RtbStr(rtfText, "ROB specified", .ROBSpecified)
                                        End With
                                    End If

                                    rtfText = RtbStr(rtfText, "Email", .Email)
                                    rtfText = RtbStr(rtfText, "Číslo pojištěnce", .CP)
                                    rtfText = RtbStr(rtfText, "Telefon", .Telefon)

                                    rtfText = RtbStr(rtfText, "Notifikace", .Notifikace)
                                    rtfText = RtbStr(rtfText, "NotifikaceSpecified", .NotifikaceSpecified)
                                End With
                            End If
                            rtfText = RtbStr(rtfText, "Kód", .Kod)
                            rtfText = RtbStr(rtfText, "Název", .Nazev)
                            rtfText = RtbStr(rtfText, "Množství", .Mnozstvi)
                            rtfText = RtbStr(rtfText, "Množství specified", .MnozstviSpecified)
                            rtfText = RtbStr(rtfText, "Měrná jednotka", .MJ)

                            ' Adds one block of disease, dose order and next-dose window per dose
                            ' entry. Null entries are skipped.
                            For Each davka As ockovani_davka_doklad_type In .Davka
                                If Not IsNothing(davka) Then
                                    With davka
                                        rtfText = RtbStr(rtfText, "Onemocnění", .Onemocneni)
                                        rtfText = RtbStr(rtfText, "Pořadí dávky", .PoradiDavky)
                                        rtfText = RtbStr(rtfText, "Datum příští dávky OD", .DatumPristiDavkyOd)
                                        rtfText = RtbStr(rtfText, "Datum příští dávky OD specified", .DatumPristiDavkyOdSpecified)
                                        rtfText = RtbStr(rtfText, "Datum příští dávky DO", .DatumPristiDavkyDo)
                                        rtfText = RtbStr(rtfText, "Datum příští dávky DO specified", .DatumPristiDavkyDoSpecified)
                                    End With
                                End If
                            Next

                            rtfText = RtbStr(rtfText, "Úhrada", .Uhrada)
                            rtfText = RtbStr(rtfText, "Úhrada specified", .UhradaSpecified)

                            If Not IsNothing(.Ockujici) Then
                                With .Ockujici
                                    rtfText = RtbStr(rtfText, "ID lékaře", .Uzivatel)
                                    rtfText = RtbStr(rtfText, "IČZ", .ICZ)
                                    rtfText = RtbStr(rtfText, "IČP", .ICP)
                                    rtfText = RtbStr(rtfText, "Kód pracoviště", .PZS)
                                    rtfText = RtbStr(rtfText, "Telefon", .Telefon)
                                    rtfText = RtbStr(rtfText, "Email", .Email)

                                    rtfText = RtbStr(rtfText, "Odbornost", .Odbornost)
                                    rtfText = RtbStr(rtfText, "Oddělení", .Oddeleni)
                                End With
                            End If

                            rtfText = RtbStr(rtfText, "DatumAplikace", .DatumAplikace)
                            rtfText = RtbStr(rtfText, "Exspirace", .Exspirace)
                            rtfText = RtbStr(rtfText, "ExspiraceSpecified", .ExspiraceSpecified)

                            rtfText = RtbStr(rtfText, "Šarze", .Sarze)
                            rtfText = RtbStr(rtfText, "CestaPodani", .CestaPodani)
                            rtfText = RtbStr(rtfText, "MistoPodani", .MistoPodani)
                            rtfText = RtbStr(rtfText, "MistoPodaniSpecified", .MistoPodaniSpecified)
                            rtfText = RtbStr(rtfText, "StranaPodani", .StranaPodani)
                            rtfText = RtbStr(rtfText, "StranaPodaniSpecified", .StranaPodaniSpecified)
                            rtfText = RtbStr(rtfText, "KvadrantPodani", .KvadrantPodani)
                            rtfText = RtbStr(rtfText, "KvadrantPodaniSpecified", .KvadrantPodaniSpecified)
                            rtfText = RtbStr(rtfText, "CleneniOckovani", .CleneniOckovani)
                            rtfText = RtbStr(rtfText, "CleneniOckovaniSpecified", .CleneniOckovaniSpecified)
                            rtfText = RtbStr(rtfText, "Puvod", .Puvod)
                            rtfText = RtbStr(rtfText, "OckovaciSchema", .OckovaciSchema)

                            rtfText = RtbStr(rtfText, "Poznámka", .Pozn)
                            rtfText = RtbStr(rtfText, "ID_Pripravy", .ID_Pripravy)
                        End With
                    End If

                    ' Message metadata of the sent request: message id, send time, version and
                    ' client software.
                    With .Zprava
                        rtfText = RtbStr(rtfText, "ID_Zpravy", .ID_Zpravy)
                        rtfText = RtbStr(rtfText, "Odeslání", .Odeslano)
                        rtfText = RtbStr(rtfText, "Verze", .Verze)
                        rtfText = RtbStr(rtfText, "SW_Klienta", .SW_Klienta)
                    End With
                End With

                ' Second half of the dump, built from the registry's response.
                rtfText = rtfText & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                With ulozeniDokladuOdpoved
                    If Not IsNothing(.Doklad) Then
                        With .Doklad
                            ' MyStr is applied to the returned id here, as it is when the id is
                            ' written to Answer.tmp.
                            rtfText = RtbStr(rtfText, "ID_Dokladu", MyStr(.ID_Dokladu, True))
                        End With
                    End If
                    ' Lists every returned error with the same four fields that go to Answer.tmp.
                    If Not IsNothing(.Chyba) Then
                        For Each chyba As chyba_type In ulozeniDokladuOdpoved.Chyba
                            If Not IsNothing(chyba) Then
                                With chyba
                                    rtfText = RtbStr(rtfText, "Chyba kód", MyStr(.Kod, True))
                                    rtfText = RtbStr(rtfText, "Chyba skupina", MyStr(.Skupina, True))
                                    rtfText = RtbStr(rtfText, "Chyba popis", MyStr(.Popis, True))
                                    rtfText = RtbStr(rtfText, "Chyba doporučení", MyStr(.Doporuceni, True))
                                End With
                            End If
                        Next
                    Else
                        ' An explicit Nothing marker makes an absent error list visible in the
                        ' dump instead of leaving the section empty.
                        rtfText = RtbStr(rtfText, "Chyba", "Nothing")
                    End If
                    If Not IsNothing(.ZpravaOdpoved) Then
                        With .ZpravaOdpoved
                            rtfText = RtbStr(rtfText, "Verze", .Verze)
                            rtfText = RtbStr(rtfText, "ID_Zpravy", .ID_Zpravy)
                            rtfText = RtbStr(rtfText, "Odeslano", .Odeslano)
                            rtfText = RtbStr(rtfText, "Aplikace", .Aplikace)
                            rtfText = RtbStr(rtfText, "ID_Podani", .ID_Podani)
                            rtfText = RtbStr(rtfText, "Prijato", .Prijato)
                        End With
                    End If
                End With

                ' The dump is shown with the colour chosen above, so a successful send is shown on
                ' white.
                ShowFormRtbTest("založit záznam očkování ...", rtfText, _rtfBackColor)
            End If
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_ZalozitZaznamOckovani")
        End Try
    End Sub

    ''' <summary>
    ''' Fills a TypZalozitZaznamOckovaniVstup with fixed values and writes it to
    ''' ZalozitZaznamOckovani.tmp in the layout that Nacteni_ZalozitZaznamOckovaniVstup_Tmp reads.
    ''' It returns True when the file is written or skipped, and False after logging an error.
    ''' </summary>
    Private Shared Function Generace_ZalozitZaznamOckovaniVstup_Tmp() As Boolean
        Try
            ' With GlobalParams.ZVb6 set, no file is written, and an existing
            ' ZalozitZaznamOckovani.tmp is left as it is.
            If GlobalParams.ZVb6 Then Return True

            Dim zalozitZaznamOckovaniVstup As New TypZalozitZaznamOckovaniVstup
            zalozitZaznamOckovaniVstup.CestaData = GCestaData
            ' Medical selects the card-file database name. Values 5 and 6 both give the same file,
            ' and any other value gives an empty name.
            If Medical = 1 Then
                zalozitZaznamOckovaniVstup.KartotekaMdb = "KartotekaD.mdb"
            ElseIf Medical = 2 Then
                zalozitZaznamOckovaniVstup.KartotekaMdb = "KartotekaI.mdb"
            ElseIf Medical = 3 Then
                zalozitZaznamOckovaniVstup.KartotekaMdb = "KartotekaS.mdb"
            ElseIf Medical = 4 Then
                zalozitZaznamOckovaniVstup.KartotekaMdb = "KartotekaG.mdb"
            ElseIf Medical = 5 Then
                zalozitZaznamOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            ElseIf Medical = 6 Then
                zalozitZaznamOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            Else
                zalozitZaznamOckovaniVstup.KartotekaMdb = ""
            End If
            zalozitZaznamOckovaniVstup.CestaCise = GCestaCise
            zalozitZaznamOckovaniVstup.CiselnikyMdb = "Ciselniky.mdb"
            ' Several properties are assigned more than once in a row. Only the last assignment of
            ' each reaches the file.
            zalozitZaznamOckovaniVstup.IdPacKar = "3400"
            zalozitZaznamOckovaniVstup.IdPacKar = "5974"
            zalozitZaznamOckovaniVstup.IdPacKar = "4"
            zalozitZaznamOckovaniVstup.IdPacKar = "2110"
            zalozitZaznamOckovaniVstup.QCertSn = "01689B4D"

            zalozitZaznamOckovaniVstup.QCertSn = "015F177F"
            zalozitZaznamOckovaniVstup.QCertSn = "6D85DC19"
            zalozitZaznamOckovaniVstup.PassWord = "PASSWORD_PLACEHOLDER"
            zalozitZaznamOckovaniVstup.PassWord = "PASSWORD_PLACEHOLDER"
            zalozitZaznamOckovaniVstup.PassWord = "PASSWORD_PLACEHOLDER"

            zalozitZaznamOckovaniVstup.VerzeDr = "202201B"
            zalozitZaznamOckovaniVstup.CisloDokladu = ""
            zalozitZaznamOckovaniVstup.DruhDokladu = ""
            zalozitZaznamOckovaniVstup.OckovaciPrukaz = ""
            zalozitZaznamOckovaniVstup.Kod = "0231888"
            zalozitZaznamOckovaniVstup.Nazev = "INFLUVAC TETRA"
            zalozitZaznamOckovaniVstup.Mnozstvi = 0.5
            zalozitZaznamOckovaniVstup.Mj = "ml"
            zalozitZaznamOckovaniVstup.Onemocneni = "J10"
            zalozitZaznamOckovaniVstup.PoradiDavky = "1"
            zalozitZaznamOckovaniVstup.Uhrada = "PACIENT"
            ' Formatting Now as day.month.year and parsing it back drops the time of day.
            ' Convert.ToDateTime parses with the current culture, so the result depends on that
            ' culture accepting this pattern.
            zalozitZaznamOckovaniVstup.DatumAplikace = Convert.ToDateTime(Format(Now, "dd.MM.yyyy"))
            ' This date string is also parsed with the current culture. A culture whose date order
            ' differs would throw here, and the Catch would then return False.
            zalozitZaznamOckovaniVstup.Exspirace = Convert.ToDateTime("25.10.2022")
            zalozitZaznamOckovaniVstup.Sarze = "Z33A"
            zalozitZaznamOckovaniVstup.CestaPodani = "s.c."
            zalozitZaznamOckovaniVstup.MistoPodani = "P"
            zalozitZaznamOckovaniVstup.StranaPodani = "L"
            zalozitZaznamOckovaniVstup.KvadrantPodani = "H"
            zalozitZaznamOckovaniVstup.CleneniOckovani = "PRAVIDELNE"
            zalozitZaznamOckovaniVstup.Puvod = "STANDARDNI"
            zalozitZaznamOckovaniVstup.OckovaciSchema = ""
            zalozitZaznamOckovaniVstup.Pozn = ""
            zalozitZaznamOckovaniVstup.IdPripravy = ""
            zalozitZaznamOckovaniVstup.Icp = "00000000"
            zalozitZaznamOckovaniVstup.Icp = "57158311"
            zalozitZaznamOckovaniVstup.Icp = "57156252"
            zalozitZaznamOckovaniVstup.Rez1 = ""
            zalozitZaznamOckovaniVstup.Rez2 = ""
            zalozitZaznamOckovaniVstup.Rez3 = ""
            zalozitZaznamOckovaniVstup.Rez4 = ""
            zalozitZaznamOckovaniVstup.Rez5 = ""

            ' The file is written one field per line in a fixed order, and that order is the whole
            ' format. A field added, removed or moved here must be changed at the same position in
            ' Nacteni_ZalozitZaznamOckovaniVstup_Tmp, or every later field shifts by one.
            Using StreamWriterX As StreamWriter = New StreamWriter(GCestaTemp & "ZalozitZaznamOckovani.tmp", False, Encoding.Default)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.CestaData)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.KartotekaMdb)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.CestaCise)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.CiselnikyMdb)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.IdPacKar)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.QCertSn)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.PassWord)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.VerzeDr)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.CisloDokladu)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.DruhDokladu)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.OckovaciPrukaz)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Kod)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Nazev)
                ' WriteLine formats the value with the current culture. For a numeric Mnozstvi,
                ' 0.5 becomes "0,5" under a comma-decimal culture, so writer and reader must run
                ' under the same culture.
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Mnozstvi)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Mj)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Onemocneni)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.PoradiDavky)
                ' The next-dose dates are not assigned above, so whatever the type holds by
                ' default is written for them.
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.DatumPristiDavkyOd)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.DatumPristiDavkyDo)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Uhrada)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.DatumAplikace)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Exspirace)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Sarze)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.CestaPodani)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.MistoPodani)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.StranaPodani)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.KvadrantPodani)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.CleneniOckovani)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Puvod)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.OckovaciSchema)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Pozn)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.IdPripravy)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Icp)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Rez1)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Rez2)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Rez3)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Rez4)
                StreamWriterX.WriteLine(zalozitZaznamOckovaniVstup.Rez5)
                StreamWriterX.Close()
            End Using

            ' True is returned only after the Using block has flushed and closed the file.
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_ZrusitZaznamOckovaniVstup_Tmp")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads ZalozitZaznamOckovani.tmp into the passed object in the line order written by
    ''' Generace_ZalozitZaznamOckovaniVstup_Tmp. It returns False, logs the exception and writes it
    ''' to Answer.tmp if the file is missing or a value cannot be converted.
    ''' </summary>
    Private Shared Function Nacteni_ZalozitZaznamOckovaniVstup_Tmp(ByRef zalozitZaznamOckovaniVstup As TypZalozitZaznamOckovaniVstup) As Boolean
        Try
            ' Encoding.Default matches the encoding used by the writer, which keeps non-ASCII text
            ' such as Czech letters intact in both directions.
            Using StreamReaderX As StreamReader = New StreamReader(GCestaTemp & "ZalozitZaznamOckovani.tmp", Encoding.Default)
                ' Each Peek guard stops assigning once the end of the file is reached. A short
                ' file leaves the remaining properties of the ByRef object unchanged, and an empty
                ' file returns True with nothing read.
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.CestaData = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.KartotekaMdb = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.CestaCise = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.CiselnikyMdb = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.IdPacKar = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.QCertSn = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.PassWord = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.VerzeDr = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.CisloDokladu = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.DruhDokladu = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.OckovaciPrukaz = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Kod = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Nazev = StreamReaderX.ReadLine()
                ' Each line is read as a String, and assigning it to a non-string property
                ' converts it implicitly with the current culture. A value that does not parse
                ' throws and ends the read with False.
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Mnozstvi = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Mj = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Onemocneni = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.PoradiDavky = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.DatumPristiDavkyOd = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.DatumPristiDavkyDo = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Uhrada = StreamReaderX.ReadLine()
                ' The application date and expiry are converted here the same way. The file must
                ' therefore carry dates in a form the current culture accepts.
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.DatumAplikace = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Exspirace = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Sarze = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.CestaPodani = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.MistoPodani = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.StranaPodani = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.KvadrantPodani = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.CleneniOckovani = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Puvod = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.OckovaciSchema = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Pozn = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.IdPripravy = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Icp = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Rez1 = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Rez2 = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Rez3 = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Rez4 = StreamReaderX.ReadLine()
                If StreamReaderX.Peek >= 0 Then zalozitZaznamOckovaniVstup.Rez5 = StreamReaderX.ReadLine()

                StreamReaderX.Close()
            End Using

            ' True means every line present was read. It does not guarantee that all fields were
            ' in the file, because the Peek guards tolerate a short file.
            Return True
        Catch ex As Exception
            ' The error is written through Zapis_Chyby_do_Answer_TMP, so a caller that reads
            ' Answer.tmp sees why loading failed.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_ZalozitZaznamOckovaniVstup_Tmp")
            Return False
        End Try
    End Function

End Class
End Namespace
