' Sends one prepared submission to a SOAP service through a generated WCF client, choosing one of
' four operations from the part number in the header (11 to 14), and records the outcome in
' Answer.tmp in the temp folder. When GlobalParams.HlaAll is set, it also builds a text report of
' sent and returned values and shows it in a form. The data flows from the caller's
' TypDpnPripravPodaniZol through a matching Fill_ builder into the request, then from the response
' into the answer file. Vynulovani_DpnPripravPodaniZol empties that same structure for reuse. The
' two ConvertFileToBase64 functions turn a file's bytes into Base64.
Option Explicit On
Imports System.Security
Imports System.Net
Imports System.Text
Imports System.Data
Imports System.ServiceModel
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Net.Security
Imports System.Net.Mime
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports PdfFileWriter
Imports MelvoVan.Common
Imports NLog


Namespace Dpn
Partial Public Class ClassDpnPripravPodani

    ''' <summary>
    ''' Signs the call with a client certificate from the current user's personal store, sends the
    ''' request built by the Fill_ function for the header's DilDpn, and writes either a success
    ''' record or an error into Answer.tmp. Any exception is logged and written as an error. The
    ''' client is always closed or aborted in Finally, including after the early Exit Sub paths.
    ''' </summary>
    Private Shared Sub Send_Dpn_PripravPodaniZol(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol)
        ' Report background colour: it stays MistyRose unless both statuses come back OK, where it
        ' becomes White.
        Dim barvaPozadi As Drawing.Color = Drawing.Color.MistyRose
        Dim suklSn As String = Nothing
        Dim ikreDpnPripravPodaniOdpoved As DpnPripravPodani.IkreDpnPripravPodaniOdpovedType = Nothing
        ' The parameterless generated client takes its endpoint and binding from the application's
        ' configuration.
        Dim ikreDpnPripravPodaniPortTypev1Cl As New DpnPripravPodani.IkreDpnPripravPodaniPortTypev1Client()
        ' Sets the protocol process-wide before the first call on this client, so later
        ' connections from the same process also negotiate TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Try
            suklSn = dpnPripravPodaniZol.HlavickaDpn.SuklSn
            ' The certificate is looked up by the serial number stored in HlavickaDpn.SuklSn. If
            ' no certificate matches, SetCertificate throws, and the Catch writes that message to
            ' Answer.tmp before any request is sent.
            ikreDpnPripravPodaniPortTypev1Cl.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, suklSn)
            ' Each part number maps to its own request type, builder and service operation. Any
            ' other value matches no case, so no request is sent and the response stays Nothing,
            ' which skips all later output.
            Select Case ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn)
                Case 11
                    Dim ikreDpnPripravPodaniZol As DpnPripravPodani.IkreDpnPripravPodaniZolusuType = Fill_IkreDpnPripravPodaniZolusu(dpnPripravPodaniZol)
                    ' Each Fill_ function signals a failed build by returning Nothing. The error
                    ' goes to Answer.tmp and the Sub leaves at once, while Finally still releases
                    ' the client.
                    If IsNothing(ikreDpnPripravPodaniZol) Then ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniZolusu.", "Send_Dpn_PripravPodaniZol") : Exit Sub
                    ikreDpnPripravPodaniOdpoved = ikreDpnPripravPodaniPortTypev1Cl.IkreDpnPripravPodaniZolusu(ikreDpnPripravPodaniZol)
                Case 12
                    Dim ikreDpnPripravPodaniZolusou As DpnPripravPodani.IkreDpnPripravPodaniZolusouType = Fill_IkreDpnPripravPodaniZolusou(dpnPripravPodaniZol)
                    If IsNothing(ikreDpnPripravPodaniZolusou) Then ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniZolusou.", "Send_Dpn_PripravPodaniZol") : Exit Sub
                    ikreDpnPripravPodaniOdpoved = ikreDpnPripravPodaniPortTypev1Cl.IkreDpnPripravPodaniZolusou(ikreDpnPripravPodaniZolusou)
                Case 13
                    Dim ikreDpnPripravPodaniZuspvy As DpnPripravPodani.IkreDpnPripravPodaniZuspvyType = Fill_IkreDpnPripravPodaniZuspvy(dpnPripravPodaniZol)
                    If IsNothing(ikreDpnPripravPodaniZuspvy) Then ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniZuspvy.", "Send_Dpn_PripravPodaniZol") : Exit Sub
                    ikreDpnPripravPodaniOdpoved = ikreDpnPripravPodaniPortTypev1Cl.IkreDpnPripravPodaniZuspvy(ikreDpnPripravPodaniZuspvy)
                Case 14
                    Dim ikreDpnPripravPodaniZpnpus As DpnPripravPodani.IkreDpnPripravPodaniZpnpusType = Fill_IkreDpnPripravPodaniZpnpus(dpnPripravPodaniZol)
                    If IsNothing(ikreDpnPripravPodaniZpnpus) Then ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnPripravPodaniZpnpus.", "Send_Dpn_PripravPodaniZol") : Exit Sub
                    ikreDpnPripravPodaniOdpoved = ikreDpnPripravPodaniPortTypev1Cl.IkreDpnPripravPodaniZpnpus(ikreDpnPripravPodaniZpnpus)
            End Select

            ' A missing response writes nothing here. The Else below only covers a response whose
            ' header or status parts are missing.
            If Not IsNothing(ikreDpnPripravPodaniOdpoved) Then
                With ikreDpnPripravPodaniOdpoved
                    ' All four parts are checked before use because both VysledekKod values and
                    ' the header fields are read below.
                    If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                        ' Answer.tmp is overwritten (append is False) in the system's default ANSI
                        ' encoding, so each call leaves only its own result.
                        Using sw As New StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                            ' Success needs both the transport status and the application status
                            ' to be OK. If either one fails, the error branch writes the details
                            ' instead.
                            If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnPripravPodani.StatusKodType.OK And .AplikacniStatus.VysledekKod = DpnPripravPodani.AplikacniStatusKodType.OK Then
                                ' These eight lines are written in a fixed order: two marker
                                ' words, then time, result notice, submission ID, registry number,
                                ' response ID and request ID. Changing the order changes the
                                ' position at which each value appears in the file.
                                ClassFce.Pis_Answer(sw, "NOERRORS")
                                ClassFce.Pis_Answer(sw, "WASSEND")
                                ClassFce.Pis_Answer(sw, .OdpovedHlavicka.OdpovedInfo.Cas)
                                ClassFce.Pis_Answer(sw, .OdpovedData.OznameniVysledku)
                                ClassFce.Pis_Answer(sw, .OdpovedData.IdPodani)
                                ClassFce.Pis_Answer(sw, .OdpovedHlavicka.JednotneEvidencniCislo)
                                ClassFce.Pis_Answer(sw, .OdpovedHlavicka.OdpovedInfo.OdpovedId)
                                ClassFce.Pis_Answer(sw, .OdpovedHlavicka.OdpovedInfo.PozadavekId)

                                If GlobalParams.ZVb6 = False And ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn) = 1 Then
                                    Zapis_CisloRozh(dpnPripravPodaniZol.HlavickaDpn.CisloRozh)
                                End If
                                barvaPozadi = Drawing.Color.White
                            Else
                                'zápis chyby do Answer.tmp
                                Pis_Chyba_Answer("Send_Dpn_PripravPodaniZol", ikreDpnPripravPodaniOdpoved, sw)
                            End If
                            sw.Close()
                        End Using

                        ' The report is built only for HlaAll. It reads the response header
                        ' freely, since the check above has already guaranteed it is not Nothing.
                        If GlobalParams.HlaAll = True Then
                            Dim str As String = ""
                            ' The report text starts with the result summary from
                            ' Pis_Vysledky_FrmRtb, and the sent and returned values are appended
                            ' after it.
                            Pis_Vysledky_FrmRtb(str, ikreDpnPripravPodaniOdpoved)
                            'zbytek uživatelsky zajímavých věcí
                            str &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf
                            With dpnPripravPodaniZol.HlavickaDpn
                                ' Shows the part name for the numeric DilDpn, with question marks
                                ' for a number outside 11 to 14.
                                Select Case ClassFce.MyCInt(.DilDpn)
                                    Case 11 : str = ClassFce.RtbStr(str, "Díl EPN", "Zolusu".ToUpper)
                                    Case 12 : str = ClassFce.RtbStr(str, "Díl EPN", "Zolusou".ToUpper)
                                    Case 13 : str = ClassFce.RtbStr(str, "Díl EPN", "Zuspvy".ToUpper)
                                    Case 14 : str = ClassFce.RtbStr(str, "Díl EPN", "Zpnpus".ToUpper)
                                    Case Else : str = ClassFce.RtbStr(str, "Díl EPN", "????????????")
                                End Select
                                str = ClassFce.RtbStr(str, "Kód služby", ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.KodSluzby)
                                ' PozadavekInfo and KlientInfo are optional in the response, so
                                ' they are only read when present.
                                If Not IsNothing(ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.PozadavekInfo) Then
                                    str = ClassFce.RtbStr(str, "Čas odeslání", ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.PozadavekInfo.Cas)
                                    str = ClassFce.RtbStr(str, "Vstup.kanál(6=B2B)", ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                    str = ClassFce.RtbStr(str, "Výstup.kanál(6=B2B)", ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                End If
                                If Not IsNothing(ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.KlientInfo) Then str = ClassFce.RtbStr(str, "Typ klienta(4=PZS)", ikreDpnPripravPodaniOdpoved.OdpovedHlavicka.KlientInfo.TypKlienta)
                                ' The values below echo the caller's header as it was sent, not
                                ' what the service returned.
                                str = ClassFce.RtbStr(str, "Číslo Q cert", .CertSn)
                                str = ClassFce.RtbStr(str, "Subjekt Q cert", .CertSubj)
                                str = ClassFce.RtbStr(str, "Číslo SÚKL cert", .SuklSn)
                                str = ClassFce.RtbStr(str, "Subjekt SÚKL cert", .SuklSubj)
                                str = ClassFce.RtbStr(str, "Verze služby", .VerzeSluzby)
                                str = ClassFce.RtbStr(str, "Důvod/účel", .DuvodUcel)
                                str = ClassFce.RtbStr(str, "Popis", .Popis)
                                str = ClassFce.RtbStr(str, "IČPE", .IcpE)
                                str = ClassFce.RtbStr(str, "Příjmení lékaře", .PriJmeLek)
                                str = ClassFce.RtbStr(str, "Název ordinace", .NazOrd)
                                str = ClassFce.RtbStr(str, "IČO", .Ico)
                                str = ClassFce.RtbStr(str, "IČZ", .Icz)
                                str = ClassFce.RtbStr(str, "IČP", .Icp)
                                str = ClassFce.RtbStr(str, "Var. symbol", .VarSym)
                                str = ClassFce.RtbStr(str, "Číslo certifikátu", .CisCer)
                                str = ClassFce.RtbStr(str, "ID datové schránky", .IdDatSchr)
                                str = ClassFce.RtbStr(str, "Kód OSSZ", .KodSsz)
                                str = ClassFce.RtbStr(str, "Správce pojištění", .SpravcePoj)
                                str = ClassFce.RtbStr(str, "Číslo rozhodnutí", .CisloRozh)
                                str = ClassFce.RtbStr(str, "Opravné podání", .OprPod)
                            End With
                            str &= "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & vbCrLf
                            With dpnPripravPodaniZol.Pojistenec
                                str = ClassFce.RtbStr(str, "Jméno", .Jme)
                                str = ClassFce.RtbStr(str, "Příjmení", .Pri)
                                str = ClassFce.RtbStr(str, "Titul", .Tit)
                                str = ClassFce.RtbStr(str, "RČ", .Rc)
                                str = ClassFce.RtbStr(str, "Dat.narození", .DatNar)
                                str = ClassFce.RtbStr(str, "Telefon", .Tel)
                            End With
                            With dpnPripravPodaniZol.VstupDataZol
                                With .LekarZazadal
                                    str = ClassFce.RtbStr(str, "Zažádal název", .NazevPzs)
                                    str = ClassFce.RtbStr(str, "Zažádal IČO", .IcoPzs)
                                    str = ClassFce.RtbStr(str, "Zažádal IČZ", .IczPzs)
                                    str = ClassFce.RtbStr(str, "Zažádal IČPE", .Icpe)
                                    str = ClassFce.RtbStr(str, "Zažádal jméno", .JmeLek)
                                End With
                                str = ClassFce.RtbStr(str, "Datum vystavení", .DatumVystaveni)
                                str = ClassFce.RtbStr(str, "Důvod žád.", .DuvodZadosti)
                                str = ClassFce.RtbStr(str, "Počet příloh", .PocetPriloh)
                                ' Lists attachment entries 0 to PocetPriloh−1. For example,
                                ' PocetPriloh "2" prints entries 0 and 1 under the labels for the
                                ' 1st and 2nd attachment.
                                If ClassFce.MyCInt(.PocetPriloh) > 0 Then
                                    For i As Integer = 0 To ClassFce.MyCInt(.PocetPriloh) - 1
                                        With .Priloha(i)
                                            str = ClassFce.RtbStr(str, "---" & ClassFce.MyStr(i + 1, True) & ". příloha", "")
                                            str = ClassFce.RtbStr(str, " Druh prilohy", .DruhPrilohy)
                                            str = ClassFce.RtbStr(str, " Nazev prilohy", .NazevPrilohy)
                                            str = ClassFce.RtbStr(str, " Cesta souboru", .CestaSouboru)
                                            str = ClassFce.RtbStr(str, " Mime Typ", .MimeTyp)
                                            str = ClassFce.RtbStr(str, " Nazev souboru", .NazevSouboru)
                                        End With
                                    Next
                                End If

                                ' Only the fields specific to the part sent are shown: 11 has the
                                ' date-to field, 12 has none, 13 has the outing range, and 14 has
                                ' the stay range plus the stay address.
                                Select Case ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn)
                                    Case 11 : str = ClassFce.RtbStr(str, "DatumVystaveniKeDni", .DatumVystaveniKeDni)
                                    Case 12 'nic
                                    Case 13 : str = ClassFce.RtbStr(str, "Datum vychazek od", .DatumVychazekOd)
                                        str = ClassFce.RtbStr(str, "Datum vychazek do", .DatumVychazekDo)
                                    Case 14 : str = ClassFce.RtbStr(str, "Datum pobytu od", .DatumPobytuOd)
                                        str = ClassFce.RtbStr(str, "Datum pobytu do", .DatumPobytuDo)
                                        With .Adresa
                                            str = ClassFce.RtbStr(str, "Ulice", .Uli)
                                            str = ClassFce.RtbStr(str, "Č.popis", .CisPop)
                                            str = ClassFce.RtbStr(str, "Č.ori", .CisOri)
                                            str = ClassFce.RtbStr(str, "Obec", .NazObce)
                                            str = ClassFce.RtbStr(str, "Dodatek", .Dodat)
                                            str = ClassFce.RtbStr(str, "PSČ", .Psc)
                                            str = ClassFce.RtbStr(str, "Kód státu", .KodStatu)
                                        End With
                                End Select
                            End With

                            ' Every returned field is tested before use, because the service may
                            ' omit any of them.
                            str &= "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & vbCrLf
                            If Not IsNothing(ikreDpnPripravPodaniOdpoved.verzeSluzby) Then str = ClassFce.RtbStr(str, "Verze služby", ikreDpnPripravPodaniOdpoved.verzeSluzby)
                            If Not IsNothing(ikreDpnPripravPodaniOdpoved.OdpovedData) Then
                                With ikreDpnPripravPodaniOdpoved.OdpovedData
                                    If Not IsNothing(.IdPodani) Then str = ClassFce.RtbStr(str, "ID podání", .IdPodani)
                                    If Not IsNothing(.OznameniVysledku) Then str = ClassFce.RtbStr(str, "Oznámení výsledku", .OznameniVysledku)
                                End With
                            End If
                            With ikreDpnPripravPodaniOdpoved.OdpovedHlavicka
                                If Not IsNothing(.JednotneEvidencniCislo) Then str = ClassFce.RtbStr(str, "Jednotné evid. číslo", .JednotneEvidencniCislo)
                                If Not IsNothing(.KlientInfo) Then
                                    With .KlientInfo
                                        If Not IsNothing(.IdentifikatorDatoveSchranky) Then str = ClassFce.RtbStr(str, "ID datové schránky", .IdentifikatorDatoveSchranky)
                                        If Not IsNothing(.JmenoUzivatele) Then str = ClassFce.RtbStr(str, "Jméno uživatele", .JmenoUzivatele)
                                        If Not IsNothing(.KlientId) Then str = ClassFce.RtbStr(str, "ID klienta", .KlientId)
                                        If Not IsNothing(.OrganizaceInfo) Then
                                            With .OrganizaceInfo
                                                If Not IsNothing(.CisloCertifikatu) Then str = ClassFce.RtbStr(str, "Číslo certifikátu", .CisloCertifikatu)
                                                If Not IsNothing(.ICO) Then str = ClassFce.RtbStr(str, "IČO", .ICO)
                                                If Not IsNothing(.NazevOrganizace) Then str = ClassFce.RtbStr(str, "Název organizace", .NazevOrganizace)
                                                If Not IsNothing(.VariabilniSymbol) Then str = ClassFce.RtbStr(str, "Variabilní symbol", .VariabilniSymbol)
                                            End With
                                        End If
                                    End With
                                End If
                                If Not IsNothing(.KodSluzby) Then str = ClassFce.RtbStr(str, "Kód služby", .KodSluzby)
                                With .OdpovedInfo
                                    If Not IsNothing(.Cas) Then str = ClassFce.RtbStr(str, "Čas odpovědi", .Cas)
                                    If Not IsNothing(.OdpovedId) Then str = ClassFce.RtbStr(str, "ID odpovědi", .OdpovedId)
                                    If Not IsNothing(.PozadavekId) Then str = ClassFce.RtbStr(str, "ID požadavku", .PozadavekId)
                                End With
                                With .PozadavekInfo
                                End With
                            End With

                            ' The window title carries the service code that Dej_KodSluzbyDpn
                            ' derives from the same part number, and the colour marks success
                            ' (White) or failure (MistyRose).
                            ClassFce.ShowFormRtbTest("stav odeslání    " & Dej_KodSluzbyDpn(ClassFce.MyCInt(dpnPripravPodaniZol.HlavickaDpn.DilDpn)) & "    ...", str, barvaPozadi)
                        End If

                    Else
                        ' Reached when a response object arrived but lacked its header,
                        ' application status, status info or status.
                        ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Dpn_PripravPodaniZol")
                    End If
                End With
            End If
        Catch ex As Exception
            ' The exception is logged first and then passed to the answer file. This way a failed
            ' call, such as a network, certificate or SOAP fault, still leaves an error result for
            ' whoever reads Answer.tmp.
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Dpn_PripravPodaniZol")
        Finally
            Try
                ' Close on a faulted channel would throw, so a faulted client is aborted instead.
                ' If Close itself fails in any other state, the Catch aborts so the channel's
                ' resources are still released.
                If ikreDpnPripravPodaniPortTypev1Cl.State = CommunicationState.Faulted Then ikreDpnPripravPodaniPortTypev1Cl.Abort() Else ikreDpnPripravPodaniPortTypev1Cl.Close()
            Catch
                ikreDpnPripravPodaniPortTypev1Cl.Abort()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Resets every text field of the structure to an empty string so that it can be filled again
    ''' without values left over from a previous submission. ByRef makes the reset reach the
    ''' caller's variable even if the type is a value type.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnPripravPodaniZol(ByRef dpnPripravPodaniZol As TypDpnPripravPodaniZol)
        Try
            With dpnPripravPodaniZol.HlavickaDpn
                .CertSn = ""
                .CertSubj = ""
                .SuklSn = ""
                .SuklSubj = ""
                .VerzeSluzby = ""
                .DuvodUcel = ""
                .Popis = ""
                .IcpE = ""
                .PriJmeLek = ""
                .NazOrd = ""
                .Ico = ""
                .Icz = ""
                .Icp = ""
                .VarSym = ""
                .CisCer = ""
                .IdDatSchr = ""
                .KodSsz = ""
                .SpravcePoj = ""
                .CisloRozh = ""
                .OprPod = ""
            End With
            With dpnPripravPodaniZol.Pojistenec
                .Jme = ""
                .Pri = ""
                .Tit = ""
                .Rc = ""
                .DatNar = ""
                .Tel = ""
            End With
            With dpnPripravPodaniZol.VstupDataZol
                With .LekarZazadal
                    .NazevPzs = ""
                    .IcoPzs = ""
                    .IczPzs = ""
                    .Icpe = ""
                    .JmeLek = ""
                End With
                .DatumVystaveni = ""
                .DuvodZadosti = ""
                .PocetPriloh = ""
                ' Clears ten attachment slots, indices 0 to 9, no matter what PocetPriloh held. An
                ' array shorter than ten slots raises an index exception, which the Catch handles.
                For i As Integer = 0 To 9
                    With .Priloha(i)
                        .DruhPrilohy = ""
                        .NazevPrilohy = ""
                        .CestaSouboru = ""
                        .MimeTyp = ""
                        .NazevSouboru = ""
                    End With
                Next
                .DatumVystaveniKeDni = ""
                .DatumVychazekOd = ""
                .DatumVychazekDo = ""
                .DatumPobytuOd = ""
                .DatumPobytuDo = ""
                With .Adresa
                    .Uli = ""
                    .CisPop = ""
                    .CisOri = ""
                    .NazObce = ""
                    .Dodat = ""
                    .Psc = ""
                    .KodStatu = ""
                End With
            End With
        Catch ex As Exception
            ' Errors are shown only in HlaAll mode. Otherwise they are dropped, and the fields
            ' cleared before the failure stay cleared.
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and returns it as Base64 text. For example, 3 file bytes
    ''' become 4 characters. A missing file raises the exception from File.ReadAllBytes to the
    ''' caller.
    ''' </summary>
    Public Shared Function ConvertFileToBase64_1(fileName As String) As String
        Dim byteFile() As Byte = IO.File.ReadAllBytes(fileName)
        Return Convert.ToBase64String(byteFile)
    End Function

    ''' <summary>
    ''' Returns the Base64 form of the file as bytes instead of as a string, or Nothing when the
    ''' file does not exist.
    ''' </summary>
    Public Shared Function ConvertFileToBase64(fileName As String) As Byte()
        Dim stringFile As String = ""
        Dim byteFile() As Byte = Nothing
        If My.Computer.FileSystem.FileExists(fileName) Then
            ' FileShare.ReadWrite allows the file to be read while another process still has it
            ' open for writing.
            Using fileStream As FileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim binaryReader As BinaryReader = New BinaryReader(fileStream)
                ' The whole file is read in one call sized from its length. CInt overflows for a
                ' file of 2 GB or more, and that exception reaches the caller.
                Dim vysledek_Stream() As Byte = binaryReader.ReadBytes(CInt(fileStream.Length))
                stringFile = Convert.ToBase64String(vysledek_Stream)
                ' Base64 uses only ASCII characters, so each character becomes one byte in the
                ' default encoding. For example, a 4-byte file gives 8 characters and so 8 bytes.
                byteFile = System.Text.Encoding.Default.GetBytes(stringFile)
                fileStream.Close()
            End Using
        End If
        Return byteFile
    End Function

End Class
End Namespace
