' Sends ePoukaz requests to the CUEP SOAP web service and reports each outcome by rewriting
' Answer.tmp in the GCestaTemp folder. Each request goes through a CuepWebServiceSoapClient that
' carries the prescriber's user name and password, a client certificate chosen by serial number
' from the current user's personal store, and a HackBehavior added to its endpoint. Zalozit_Poukaz
' turns a filled TypZalozitPoukaz into a request and sends it. When HlaAll is set, it also shows
' and logs what was sent and received. It then writes the returned identifiers and can go on to
' call Stahnout_Pruvodku. Stahnout_Vydeje sends a davka_dokladu_dotaz_type query built from fixed
' values, and Vynulovani_ZalozitPoukaz resets a TypZalozitPoukaz to empty text.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Text
Imports System.Web
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports NLog
Imports RestSharp
Imports RestSharp.Serializers.NewtonsoftJson
Imports MelvoVan.CUEPService
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.ePoukazy.ClassEPoukazy
Imports MelvoVan.Extensions

Namespace ePoukazy

    Partial Public Class ClassEPoukazy

        ''' <summary>
        ''' Creates one ePoukaz on the service from ePoukaz. Failures are logged and passed to
        ''' Zapis_Chyby_do_Answer_TMP instead of being thrown. The test flag only chooses the TEST
        ''' or OSTRÝ label in ID_ePoukazu.txt, so it matters only while HlaAll is set.
        ''' </summary>
        Private Shared Sub Zalozit_Poukaz(ByRef ePoukaz As TypZalozitPoukaz, Optional test As Boolean = False)
            Dim u As CuepWebServiceSoapClient = Nothing
            Try
                ' When Fill_ZalozitPoukazDotaz returns Nothing, the routine leaves without
                ' contacting the service and without writing Answer.tmp itself. Because u is still
                ' Nothing at that point, the Finally block has nothing to close.
                Dim Req As zalozeni_predpisu_epo_dotaz_type = Fill_ZalozitPoukazDotaz(ePoukaz)
                If IsNothing(Req) Then Exit Sub

                ' The qualified certificate found here serves only as a presence check. The client
                ' certificate is chosen separately by SuklSn, and only the QCertSn serial text is
                ' handed to HackBehavior below.
                Dim cert As X509Certificate2 = FindCertificateBySerialNumber(ePoukaz.QCertSn)
                If IsNothing(cert) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný certifikát, ePoukaz nemohl být vytvořen ...", "Zalozit_Poukaz")
                    Exit Sub
                End If
                '
                u = New CuepWebServiceSoapClient
                ' The same prescriber user name and password feed both the WCF UserName
                ' credentials and the HackBehavior instance, so both always carry identical
                ' values.
                Dim XmlCredUsername As String = ""
                Dim XmlCredPassword As String = ""
                XmlCredUsername = ePoukaz.Doklad.Predepisujici.Uzivatel
                XmlCredPassword = ePoukaz.Doklad.Predepisujici.Password

                u.ClientCredentials.UserName.UserName = XmlCredUsername
                u.ClientCredentials.UserName.Password = XmlCredPassword
                ' SetCertificate searches CurrentUser\My by serial number and throws when nothing
                ' matches. That exception lands in the Catch below and is reported like any other
                ' failure.
                u.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, ePoukaz.SuklSn)

                ' Endpoint behaviors have to be added before the first call opens the channel,
                ' because WCF rejects changes to an opened client. This line must therefore stay
                ' ahead of u.ZalozitPoukaz. The True flag and QCertSn differ from Stahnout_Vydeje,
                ' which passes False and an empty serial.
                u.Endpoint.Behaviors.Add(New HackBehavior(XmlCredUsername, XmlCredPassword, True, ePoukaz.QCertSn))


                Dim res As New ulozeni_dokladu_odpoved_type

                ' Replaces the empty instance created above with the service's response. Any SOAP
                ' fault or transport error jumps straight to the Catch, so neither Answer.tmp nor
                ' ID_ePoukazu.txt gets a success entry.
                res = u.ZalozitPoukaz(Req)

                ' HlaAll gates only the on-screen dump and the ID_ePoukazu.txt log. Answer.tmp and
                ' the optional Stahnout_Pruvodku step below run whether or not it is set.
                If HlaAll Then
                    Dim str As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine

                    With Req
                        With .Doklad
                            ' str is threaded through every RtbStr call and reassigned each time,
                            ' so each call must take the latest value or earlier lines would be
                            ' lost.
                            str = RtbStr(str, "Datum vystavení", .DatumVystaveni)
                            str = RtbStr(str, "Datum platnosti", .PlatnostDo)
                            If .Rodina Then
                                str = RtbStr(str, "Rodina", "ANO")
                            Else
                                str = RtbStr(str, "Rodina", "NE")
                            End If
                            ' XmlSerializer-style proxies send an optional value only when its
                            ' Specified flag is True. When the flag is False the insurance type
                            ' was not sent, so the dump shows a blank instead of the enum's
                            ' default.
                            If .DruhPojisteniSpecified Then
                                str = RtbStr(str, "Druh pojištění", .DruhPojisteni.ToString.ToUpper)
                            Else
                                str = RtbStr(str, "Druh pojištění", "")
                            End If
                            '---------------- pacient
                            str = str & "  ---------------------  PACIENT:  ----------------------------" & vbNewLine
                            With .Pacient
                                With .Totoznost
                                    ' When Jmeno is Nothing, the surname and given-name lines are
                                    ' left out entirely rather than printed blank, unlike the
                                    ' other optional fields below.
                                    If Not IsNothing(.Jmeno) Then
                                        With .Jmeno
                                            If Not IsNothing(.Prijmeni) Then
                                                str = RtbStr(str, "Příjmení", .Prijmeni)
                                            Else
                                                str = RtbStr(str, "Příjmení", "")
                                            End If
                                            If Not IsNothing(.Jmena) Then
                                                str = RtbStr(str, "Jména", .Jmena)
                                            Else
                                                str = RtbStr(str, "Jména", "")
                                            End If
                                        End With
                                    End If
                                    ' The birth date is always printed in day.month.year form, for
                                    ' example 2 March 1980 becomes 02.03.1980.
                                    str = RtbStr(str, "Datum narození", .DatumNarozeni.ToString("dd.MM.yyyy"))

                                    If Not IsNothing(.DruhDokladu) Then
                                        str = RtbStr(str, "Druh dokladu", .DruhDokladu)
                                    Else
                                        str = RtbStr(str, "Druh dokladu", "")
                                    End If
                                    If Not IsNothing(.CisloDokladu) Then
                                        str = RtbStr(str, "Číslo dokladu", .CisloDokladu)
                                    Else
                                        str = RtbStr(str, "Číslo dokladu", "")
                                    End If
                                    If Not IsNothing(.ROB) Then
                                        str = RtbStr(str, "ROB", .ROB.ToString.ToUpper)
                                    Else
                                        str = RtbStr(str, "ROB", "")
                                    End If
                                    ' A missing Adresa skips the whole address block. Inside a
                                    ' present address, each absent part still prints its label
                                    ' with an empty value, so the layout stays fixed.
                                    If Not IsNothing(.Adresa) Then
                                        With .Adresa
                                            If Not IsNothing(.CisloPopisne) Then
                                                str = RtbStr(str, "Číslo popisné", .CisloPopisne)
                                            Else
                                                str = RtbStr(str, "Číslo popisné", "")
                                            End If
                                            If Not IsNothing(.CisloOrientacni) Then
                                                str = RtbStr(str, "Číslo orientační", .CisloOrientacni)
                                            Else
                                                str = RtbStr(str, "Číslo orientační", "")
                                            End If
                                            If Not IsNothing(.CisloEvidencni) Then
                                                str = RtbStr(str, "Číslo evidenční", .CisloEvidencni)
                                            Else
                                                str = RtbStr(str, "Číslo evidenční", "")
                                            End If
                                            If Not IsNothing(.NazevUlice) Then
                                                str = RtbStr(str, "Název ulice", .NazevUlice)
                                            Else
                                                str = RtbStr(str, "Název ulice", "")
                                            End If
                                            If Not IsNothing(.NazevCastiObce) Then
                                                str = RtbStr(str, "Název části obce", .NazevCastiObce)
                                            Else
                                                str = RtbStr(str, "Název části obce", "")
                                            End If
                                            If Not IsNothing(.NazevObce) Then
                                                str = RtbStr(str, "Název obce", .NazevObce)
                                            Else
                                                str = RtbStr(str, "Název obce", "")
                                            End If
                                            If Not IsNothing(.NazevOkresu) Then
                                                str = RtbStr(str, "Název okresu", .NazevOkresu)
                                            Else
                                                str = RtbStr(str, "Název okresu", "")
                                            End If
                                            If Not IsNothing(.PSC) Then
                                                str = RtbStr(str, "PSČ", .PSC)
                                            Else
                                                str = RtbStr(str, "PSČ", "")
                                            End If
                                        End With
                                    End If
                                End With

                                If Not IsNothing(.CP) Then
                                    str = RtbStr(str, "Číslo pacienta", .CP)
                                Else
                                    str = RtbStr(str, "Číslo pacienta", "")
                                End If
                                If Not IsNothing(.ZP) Then
                                    str = RtbStr(str, "Zdr. pojišťovna", .ZP)
                                Else
                                    str = RtbStr(str, "Zdr. pojišťovna", "")
                                End If
                                If Not IsNothing(.Telefon) Then
                                    str = RtbStr(str, "Telefon", .Telefon)
                                Else
                                    str = RtbStr(str, "Telefon", "")
                                End If
                                If Not IsNothing(.Email) Then
                                    str = RtbStr(str, "Email", .Email)
                                Else
                                    str = RtbStr(str, "Email", "")
                                End If
                                ' Only SMS and EMAIL have their own text. Any other Notifikace
                                ' value is shown as žádná.
                                If .Notifikace = notifikace.SMS Then
                                    str = RtbStr(str, "Notifikace", "SMS")
                                ElseIf .Notifikace = notifikace.EMAIL Then
                                    str = RtbStr(str, "Notifikace", "EMAIL")
                                Else
                                    str = RtbStr(str, "Notifikace", "žádná")
                                End If
                                If Je_Text(.Veznice) Then
                                    str = RtbStr(str, "Věznice", .Veznice)
                                End If

                                ' Weight is listed only when positive, with two decimals and the
                                ' current culture's separators. For example 72.5 prints as 72,50
                                ' under Czech settings.
                                If .Hmotnost > 0 Then
                                    str = RtbStr(str, "Hmotnost", .Hmotnost.ToString("N2"))
                                End If
                                ' Gender is matched on the uppercased text of Pohlavi. Values
                                ' other than F and M add no line at all.
                                Select Case .Pohlavi.ToString.ToUpper
                                    Case "F"
                                        str = RtbStr(str, "Pohlaví", "ŽENA")
                                    Case "M"
                                        str = RtbStr(str, "Pohlaví", "MUŽ")
                                End Select

                                If Not IsNothing(.KontaktniAdresa) Then
                                    str = RtbStr(str, "Kontaktní adresa", MyStr(.KontaktniAdresa, True))
                                End If
                            End With

                            str = str & "  ---------------------  PŘEDEPISUJÍCÍ:  ----------------------------" & vbNewLine
                            With .Predepisujici

                                ' The prescriber fields are passed to RtbStr without the Nothing
                                ' checks used for the patient fields.
                                str = RtbStr(str, "Uživatel", .Uzivatel)
                                str = RtbStr(str, "Oddeleni", .Oddeleni)
                                str = RtbStr(str, "ICZ", .ICZ)
                                str = RtbStr(str, "ICP", .ICP)
                                str = RtbStr(str, "PZS", .PZS)
                                str = RtbStr(str, "Telefon", .Telefon)
                                str = RtbStr(str, "Email", .Email)
                                str = RtbStr(str, "Odbornost", .Odbornost)
                            End With
                        End With ' doklad

                        str = str & "  ---------------------  ZPRÁVA:  ----------------------------" & vbNewLine
                        With .Zprava
                            str = RtbStr(str, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant)
                            str = RtbStr(str, "Verze", .Verze)
                            str = RtbStr(str, "Odeslano", .Odeslano)
                            str = RtbStr(str, "SW_Klienta", .SW_Klienta)
                        End With
                    End With ' Req

                    ' The received part lists the document id, the number of ZPL items, and then
                    ' one ID_ZP_Zdroj and ID_ZP pair per item, in the order the service returned
                    ' them.
                    str = str & "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                    With res
                        With .Doklad
                            str = RtbStr(str, "ID_Dokladu", .ID_Dokladu.ToUpperInvariant)
                            str = RtbStr(str, "Počet ZP", .ZPL.Count)

                            For Each i In .ZPL
                                With i
                                    str = RtbStr(str, "ID_ZP_Zdroj", .ID_ZP_Zdroj)
                                    str = RtbStr(str, "ID_ZP", .ID_ZP)
                                End With
                            Next
                        End With

                        With .ZpravaOdpoved
                            str = RtbStr(str, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant)
                            str = RtbStr(str, "Verze", .Verze)
                            str = RtbStr(str, "Odesláno", .Odeslano)
                            str = RtbStr(str, "Aplikace", .Aplikace)
                            str = RtbStr(str, "ID_Podani", .ID_Podani.ToUpperInvariant)
                            str = RtbStr(str, "Přijato", .Prijato)
                        End With
                    End With ' res
                    ' Shows the text assembled above in a window before anything is written to
                    ' disk.
                    ShowFormRtbTest("Zalozit_Poukaz (ePoukaz) ...", str, SystemColors.Window)

                    ' Opens ID_ePoukazu.txt in the data folder in append mode with the system ANSI
                    ' code page. Each successful creation adds one line with the document id, the
                    ' first item's ID_ZP and the TEST or OSTRÝ label.
                    Using writer2 As New StreamWriter(GCestaData & "ID_ePoukazu.txt", True, Encoding.Default)
                        If test Then
                            writer2.WriteLine(res.Doklad.ID_Dokladu.ToUpperInvariant & "    " & res.Doklad.ZPL(0).ID_ZP.ToUpperInvariant & "     TEST")
                        Else
                            writer2.WriteLine(res.Doklad.ID_Dokladu.ToUpperInvariant & "    " & res.Doklad.ZPL(0).ID_ZP.ToUpperInvariant & "     OSTRÝ")
                        End If
                        writer2.Close()
                    End Using
                End If

                ' Answer.tmp is overwritten (append False), and its entry order is what readers of
                ' the file rely on. The order is NOERRORS, the document id, the item count, two
                ' entries per ZPL item, then four message entries. For example, two items give 3 +
                ' 2×2 + 4 = 11 entries.
                Using writer As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                    Call Pis_Answer(writer, "NOERRORS")
                    With res
                        With .Doklad
                            Call Pis_Answer(writer, .ID_Dokladu.ToUpperInvariant)
                            Call Pis_Answer(writer, .ZPL.Count)
                            For Each i In .ZPL
                                With i
                                    Call Pis_Answer(writer, MyStr(.ID_ZP_Zdroj, True))
                                    Call Pis_Answer(writer, .ID_ZP.ToUpperInvariant.ToSql)
                                End With
                            Next
                        End With
                        With .ZpravaOdpoved
                            Call Pis_Answer(writer, .ID_Zpravy.ToUpperInvariant)
                            ' Both timestamps use a 24-hour day.month.year hour:minute:second
                            ' form, for example 05.01.2024 14:07:09.
                            Call Pis_Answer(writer, .Odeslano.ToString("dd.MM.yyyy HH:mm:ss"))
                            Call Pis_Answer(writer, .ID_Podani.ToUpperInvariant)
                            Call Pis_Answer(writer, .Prijato.ToString("dd.MM.yyyy HH:mm:ss"))
                        End With
                    End With
                    writer.Close()
                End Using

                ' Only the exact text 1 in AnoPdf triggers Stahnout_Pruvodku. It reuses the new
                ' document id and the prescriber's credentials, workplace code and message fields.
                ' It runs after Answer.tmp is complete and while the client is still open.
                ' Anything it lets escape is caught by the Catch below.
                If ePoukaz.AnoPdf = "1" Then
                    Dim poukazDotaz As TypPoukazDotaz
                    poukazDotaz = New TypPoukazDotaz
                    poukazDotaz.IdDokladu = res.Doklad.ID_Dokladu.ToUpperInvariant
                    poukazDotaz.Uzivatel = ePoukaz.Doklad.Predepisujici.Uzivatel
                    poukazDotaz.PassWord = ePoukaz.Doklad.Predepisujici.Password
                    poukazDotaz.SuklSn = ePoukaz.SuklSn
                    poukazDotaz.KodPracoviste = ePoukaz.Doklad.Predepisujici.Pzs
                    poukazDotaz.VerzeDr = ePoukaz.Zprava.VerzeDr
                    poukazDotaz.SwKlienta = ePoukaz.Zprava.SwKlienta
                    Call Stahnout_Pruvodku(poukazDotaz)
                End If

            Catch ex As Exception
                ' Logs the exception through NLog, then passes only its message to
                ' Zapis_Chyby_do_Answer_TMP for the caller to read.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Zalozit_Predpis")
            Finally
                ' Finally runs on every path, including the early Exit Sub branches, so the client
                ' is closed or aborted exactly once.
                ZavritKlienta(u)
            End Try
        End Sub

        ''' <summary>
        ''' Sends a StahnoutVydeje query to the service. The certificate serials and prescriber
        ''' identity are filled in right here rather than taken from a caller.
        ''' </summary>
        Private Shared Sub Stahnout_Vydeje(Optional test As Boolean = False)
            Dim ePoukaz As New TypZalozitPoukaz
            Dim u As CuepWebServiceSoapClient = Nothing
            Try
                ' Both serial numbers must match certificates in the current user's store, or the
                ' checks below stop the call.
                ePoukaz.QCertSn = "QUALIFIED-CERT-SERIAL"
                ePoukaz.QCertSubj = "Ing. Jan Novák"
                ePoukaz.SuklSn = "SUKL-CERT-SERIAL"
                ePoukaz.SuklSubj = "QuadeDex, s.r.o."

                With ePoukaz.Doklad.Predepisujici
                    .Uzivatel = "CUEP-USER-ID"
                    .Password = "CUEP-PASSWORD"
                    .Oddeleni = "Ordinace praktického lékaře"
                    .Icz = ""
                    .Icp = "12345678"
                    .Pzs = "00000123456"
                    .Telefon = "+420123456789"
                    .Email = "jan.novak@ordinace.example"
                    .Odbornost = "ORP"
                    .Podpis = "MUDr. Testovací Josef"
                End With


                ' The request names the accessing workplace (Pzs) and user, carries a new filter
                ' object, and includes a message header with a fixed version and client name.
                Dim Req As New davka_dokladu_dotaz_type
                With Req
                    .Doklad = New davka_dokladu_doklad_dotaz_type
                    With .Doklad
                        .Pristupujici = New identifikace_pristupujiciho_type
                        With .Pristupujici
                            .Pracoviste = ePoukaz.Doklad.Predepisujici.Pzs
                            .Uzivatel = ePoukaz.Doklad.Predepisujici.Uzivatel
                        End With

                        .Filtr = New filtr_doklady_datum_type
                        With .Filtr
                            Dim datum As Date = .Datum
                        End With
                    End With

                    .Zprava = New zprava_dotaz_type
                    With .Zprava
                        .Verze = "202311A"
                        .SW_Klienta = "QuadeDexsro"
                        ' Every query gets a fresh GUID as its message id, in the lowercase
                        ' 36-character form that ToString produces.
                        .ID_Zpravy = Guid.NewGuid.ToString
                        .Odeslano = CDate(Now.ToString("o"))
                    End With
                End With ' Req


                If IsNothing(Req) Then Exit Sub

                ' The qualified certificate must exist even though this routine passes no serial
                ' to HackBehavior. Without it the query is not sent.
                Dim cert As X509Certificate2 = FindCertificateBySerialNumber(ePoukaz.QCertSn)
                If IsNothing(cert) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný certifikát, ePoukaz nemohl být vytvořen ...", "Stahnout_Vydeje")
                    Exit Sub
                End If
                '
                u = New CuepWebServiceSoapClient
                Dim XmlCredUsername As String = ""
                Dim XmlCredPassword As String = ""
                XmlCredUsername = ePoukaz.Doklad.Predepisujici.Uzivatel
                XmlCredPassword = ePoukaz.Doklad.Predepisujici.Password

                u.ClientCredentials.UserName.UserName = XmlCredUsername
                u.ClientCredentials.UserName.Password = XmlCredPassword
                u.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, ePoukaz.SuklSn)

                ' This behavior is built with False and an empty serial, unlike the one in
                ' Zalozit_Poukaz.
                u.Endpoint.Behaviors.Add(New HackBehavior(XmlCredUsername, XmlCredPassword, False, ""))

                Dim res As New stazeni_souboru_odpoved_type

                res = u.StahnoutVydeje(Req)
                If HlaAll Then
                    Dim str As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                    With res
                        Dim doklady = .Doklad
                        Dim zprava_odpoved = .ZpravaOdpoved
                    End With

                    ShowFormRtbTest("Stahnout_Vydeje (ePoukaz) ...", str, SystemColors.Window)
                End If

                ' On success, Answer.tmp receives only NOERRORS and none of the response content.
                Using writer As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                    Call Pis_Answer(writer, "NOERRORS")
                    writer.Close()
                End Using

            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Stahnout_Vydeje")
            Finally
                ' Closes or aborts the client on every path, exactly as in Zalozit_Poukaz.
                ZavritKlienta(u)
            End Try
        End Sub

        ''' <summary>
        ''' Shuts down a WCF client without letting the shutdown throw. A faulted channel cannot be
        ''' closed gracefully, so it is aborted. A Close that fails, for example on a timeout, falls
        ''' back to Abort. Nothing is ignored, which lets callers pass a client that was never
        ''' created.
        ''' </summary>
        Private Shared Sub ZavritKlienta(klient As CuepWebServiceSoapClient)
            If IsNothing(klient) Then Exit Sub
            Try
                If klient.State = CommunicationState.Faulted Then
                    klient.Abort()
                Else
                    klient.Close()
                End If
            Catch
                klient.Abort()
            End Try
        End Sub

        ''' <summary>
        ''' Resets every field of ePoukaz to empty text, including the stored credentials and
        ''' certificate serials. ByRef lets the reset reach the caller's variable even when
        ''' TypZalozitPoukaz is a value type.
        ''' </summary>
        Private Shared Sub Vynulovani_ZalozitPoukaz(ByRef ePoukaz As TypZalozitPoukaz)
            ePoukaz.TypPoukazu = ""
            ePoukaz.QCertSn = ""
            ePoukaz.QCertSubj = ""
            ePoukaz.SuklSn = ""
            ePoukaz.SuklSubj = ""
            ePoukaz.CestaCise = ""
            ePoukaz.CestaData = ""
            ePoukaz.NazevMdb = ""
            With ePoukaz.Doklad
                .DatumVystaveni = ""
                .PlatnostDo = ""
                .Rodina = ""
                With .Pacient
                    .Prijmeni = ""
                    .Jmena = ""
                    .DatumNarozeni = ""
                    .NazevUlice = ""
                    .CisloPopisne = ""
                    .CisloEvidencni = ""
                    .CisloOrientacni = ""
                    .NazevObce = ""
                    .NazevCastiObce = ""
                    .NazevOkresu = ""
                    .Psc = ""
                    .DruhDokladu = ""
                    .CisloDokladu = ""
                    .Rob = ""
                    .Cp = ""
                    .Zp = ""
                    .Telefon = ""
                    .Email = ""
                    .Notifikace = ""
                    .Veznice = ""
                    .Hmotnost = ""
                    .Pohlavi = ""
                End With
                With .Predepisujici
                    .Uzivatel = ""
                    .Password = ""
                    .Oddeleni = ""
                    .Icz = ""
                    .Icp = ""
                    .Pzs = ""
                    .Telefon = ""
                    .Email = ""
                    .Odbornost = ""
                    .Podpis = ""
                End With
                With .Revize
                    .SpecifikacePozadavku = ""
                    .Zduvodneni = ""
                    .ZadankaPzs = ""
                    .DatumSignalniKod = ""
                    .DatumPodani = ""
                End With
                ' The PocZpl, PocSkel and PocDg counters are cleared together with the lists they
                ' describe, so none of them keeps a count from an earlier poukaz.
                .PocZpl = ""
                With .Foniatricka
                    ' The loop runs from 0 to 10, which is eleven slots. Each Zpl array therefore
                    ' needs an upper bound of at least 10, or the reset throws an index error.
                    For ii As Integer = 0 To 10
                        With .Zpl(ii)
                            .Kod = ""
                            .Nazev = ""
                            .Skupina = ""
                            .Mnozstvi = ""
                            .Mj = ""
                            .Uhrada = ""
                            .Nezamenovat = ""
                            .IdZpZdroj = ""
                        End With
                    Next
                    .IndikacniSkupina = ""
                End With
                With .Opticka
                    For ii As Integer = 0 To 10
                        With .Zpl(ii)
                            .Kod = ""
                            .Nazev = ""
                            .Skupina = ""
                            .Mnozstvi = ""
                            .Mj = ""
                            .Uhrada = ""
                            .Nezamenovat = ""
                            .IdZpZdroj = ""
                        End With
                    Next
                    .TypPomucky = ""
                    .Vzdalenost = ""
                    .BifokalniTyp = ""
                    .AbsorpcniVrstva = ""
                    ' The right-eye and left-eye blocks have the same ten fields, and both are
                    ' cleared the same way.
                    With .PraveOko
                        .SferaDioptrie = ""
                        .CylindrDp = ""
                        .CylindrOsa = ""
                        .Addice = ""
                        .OdchylkaVertikalni = ""
                        .OdchylkaVertikalniPrisma = ""
                        .OdchylkaHorizontalni = ""
                        .OdchylkaHorizontalniPrisma = ""
                        .PrismaDp = ""
                        .PrismaBasis = ""
                    End With
                    With .LeveOko
                        .SferaDioptrie = ""
                        .CylindrDp = ""
                        .CylindrOsa = ""
                        .Addice = ""
                        .OdchylkaVertikalni = ""
                        .OdchylkaVertikalniPrisma = ""
                        .OdchylkaHorizontalni = ""
                        .OdchylkaHorizontalniPrisma = ""
                        .PrismaDp = ""
                        .PrismaBasis = ""
                    End With
                    .PocSkel = ""
                    For ii As Integer = 0 To 10
                        .ProvedeniSkel(ii) = ""
                    Next
                End With
                With .Lecebna
                    For ii As Integer = 0 To 10
                        With .Zpl(ii)
                            .Kod = ""
                            .Nazev = ""
                            .Skupina = ""
                            .Mnozstvi = ""
                            .Mj = ""
                            .Uhrada = ""
                            .Nezamenovat = ""
                            .IdZpZdroj = ""
                        End With
                    Next
                    .StupenInkontinence = ""
                    .Docasna = ""
                    .DocasnaPocetMesicu = ""
                    .VlastnikZp = ""
                    .Repasovana = ""
                    .IcpDelegujicihoOl = ""
                End With
                .PocDg = ""
                ' The diagnosis list also has eleven slots, indexes 0 through 10.
                For ii As Integer = 0 To 10
                    .Dg(ii) = ""
                Next
                .Pozn = ""
                .PoznamkaPredepisujiciProZp = ""
                .DruhPojisteni = ""
                .StavPoukazu = ""
                .StavSchvalovani = ""
            End With
            With ePoukaz.Zprava
                .IdZpravy = ""
                .VerzeDr = ""
                .SwKlienta = ""
            End With
            ' Clearing AnoPdf means Zalozit_Poukaz will not call Stahnout_Pruvodku unless the flag
            ' is set back to 1.
            ePoukaz.AnoPdf = ""
        End Sub

    End Class
End Namespace
