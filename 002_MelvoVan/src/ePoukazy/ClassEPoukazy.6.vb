' Cancels or queries an electronic voucher through the CUEP SOAP service, and passes results back
' through text files in the GCestaTemp folder. Send_Zrusit_Poukaz is the entry point for a
' cancellation. It clears any old Answer.tmp and, depending on ZVb6, may write ZrusitPoukaz.tmp
' from Naplneni_IO_Udaju. It then reads the seven request lines back and hands them to
' Zrusit_Poukaz. Zrusit_Poukaz and Stav_Poukazu each build a request with a fresh message GUID,
' authenticate with user name, password and a client certificate chosen by serial number, call the
' service, optionally show a sent/received report when HlaAll is set, and write Answer.tmp
' starting with NOERRORS. On any exception they log it and leave an error entry in Answer.tmp
' instead.
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel.Description
Imports System.Text
Imports System.Xml.Serialization
Imports Newtonsoft.Json
Imports RestSharp.Authenticators
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.Extensions
Imports System.Runtime.InteropServices

Imports NLog

Namespace ePoukazy
Partial Public Class ClassEPoukazy

    #Region "Zrušit poukaz"
    ''' <summary>
    ''' Sends a cancellation for poukazDotaz.IdDokladu and writes the outcome to Answer.tmp. It
    ''' never throws to its caller, because every failure, including one from the service call, ends
    ''' in the outer Catch, which logs it and writes the error file. poukazDotaz is passed ByRef but
    ''' is only read here.
    ''' </summary>
    Private Shared Sub Zrusit_Poukaz(ByRef poukazDotaz As TypPoukazDotaz)
        Try
            ' The request carries the fixed cancellation reason "Omyl". Both DatumZruseni and
            ' Odeslano take the current local time, passed through its "o" string form into a
            ' Date.
            Dim dotaz As New CUEPService.zruseni_dokladu_dotaz_type With {
                .Doklad = New CUEPService.zruseni_dokladu_doklad_dotaz_type1() With {
                    .Uzivatel = poukazDotaz.Uzivatel,
                    .Pracoviste = poukazDotaz.KodPracoviste,
                    .DatumZruseni = CType(Now.ToString("o"), Date),
                    .DuvodZruseni = "Omyl",
                    .ID_Dokladu = poukazDotaz.IdDokladu
                },
                .Zprava = New CUEPService.zprava_dotaz_type() With {
                    .ID_Zpravy = Guid.NewGuid().ToString,
                    .Verze = poukazDotaz.VerzeDr,
                    .Odeslano = CType(Now.ToString("o"), Date),
                    .SW_Klienta = poukazDotaz.SwKlienta
                }
            }

            ' A new client is built for each call and shut down below, so no channel state is
            ' shared between cancellations.
            Dim service As New CUEPService.CuepWebServiceSoapClient
            Dim UserName = ""
            Dim PassWord = ""

            UserName = poukazDotaz.Uzivatel
            PassWord = poukazDotaz.PassWord

            service.ClientCredentials.UserName.UserName = UserName
            service.ClientCredentials.UserName.Password = PassWord
            ' The certificate is looked up in the current user's personal store, using SuklSn as
            ' the serial number. If no certificate matches, SetCertificate throws, and the outer
            ' Catch turns that into an error entry in Answer.tmp.
            service.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, poukazDotaz.SuklSn)

            ' This endpoint behavior is built from the same user name and password as
            ' ClientCredentials. It has to be added before the call below opens the channel.
            service.Endpoint.Behaviors.Add(New Common.HackBehavior(UserName, PassWord, False, ""))

            ' A placeholder that the call replaces. If the call fails, nothing below runs, so the
            ' empty object is never read.
            Dim answer As New CUEPService.zruseni_dokladu_odpoved_type
            ' On success the client is closed. On any failure, Abort tears the channel down
            ' without the graceful close that a faulted channel would reject, and Throw passes the
            ' original exception on to the outer handler.
            Try
                answer = service.ZrusitPoukaz(dotaz)
                service.Close()
            Catch
                service.Abort()
                Throw
            End Try

            ' When HlaAll is set, a readable report of both request and reply is built up in stit
            ' and shown in a window. Each RtbStr call returns the text with one labelled value
            ' appended. This runs only after a successful call.
            If HlaAll Then
                Dim stit As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                With dotaz
                    With .Doklad
                        stit = RtbStr(stit, "Uživatel", .Uzivatel)
                        stit = RtbStr(stit, "Pracoviště", .Pracoviste)
                        stit = RtbStr(stit, "Datum zrušení", .DatumZruseni)
                        stit = RtbStr(stit, "Důvod zrušení", .DuvodZruseni)
                        stit = RtbStr(stit, "ID dokladu", .ID_Dokladu)
                    End With
                    With .Zprava
                        stit = RtbStr(stit, "ID zprávy", .ID_Zpravy)
                        stit = RtbStr(stit, "Verze", .Verze)
                        stit = RtbStr(stit, "Odesláno", .Odeslano)
                        stit = RtbStr(stit, "SW klienta", .SW_Klienta)
                    End With
                End With

                stit &= "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                With answer
                    With .Doklad
                        ' Reply IDs are upper-cased in both the report and Answer.tmp. An ID that
                        ' is Nothing makes ToUpperInvariant throw, which ends in the error path
                        ' and leaves no NOERRORS answer.
                        stit = RtbStr(stit, "ID_Dokladu", .ID_Dokladu.ToUpperInvariant())
                        stit = RtbStr(stit, "Datum zrušení", .DatumZruseni)
                    End With
                    With .ZpravaOdpoved
                        stit = RtbStr(stit, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant())
                        stit = RtbStr(stit, "Verze", .Verze)
                        stit = RtbStr(stit, "Odesláno", .Odeslano)
                        stit = RtbStr(stit, "Aplikace", .Aplikace)
                        stit = RtbStr(stit, "ID_Podani", .ID_Podani.ToUpperInvariant())
                        stit = RtbStr(stit, "Přijato", .Prijato)
                    End With
                End With
                ShowFormRtbTest("zrušit poukaz  ...", stit, SystemColors.Window)
            End If

            ' Answer.tmp is overwritten, not appended, using the system default encoding. The
            ' first line is the marker NOERRORS. The following lines hold the reply message fields
            ' in a fixed order: ID, version, sent date, application, submission ID, receipt date.
            ' A reader must rely on these positions.
            Using sw As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                Pis_Answer(sw, "NOERRORS")
                With answer
                    With .ZpravaOdpoved
                        Pis_Answer(sw, .ID_Zpravy.ToUpperInvariant())
                        Pis_Answer(sw, .Verze)
                        ' Dates lose their time part here and are written as dd.MM.yyyy, with
                        ' two-digit day and month. The report above passes the full Date values to
                        ' RtbStr instead.
                        Pis_Answer(sw, .Odeslano.ToString("dd.MM.yyyy"))
                        Pis_Answer(sw, .Aplikace)
                        Pis_Answer(sw, .ID_Podani.ToUpperInvariant())
                        Pis_Answer(sw, .Prijato.ToString("dd.MM.yyyy"))
                    End With
                End With
                sw.Close()
            End Using

        Catch ex As Exception
            ' Every exception lands here: from building the request, the certificate lookup, the
            ' call, the report or the file writing. It is logged and written into Answer.tmp with
            ' the method name, so the caller learns of a failure only from that file.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zrusit_Poukaz")
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point for a cancellation: it takes the request data from ZrusitPoukaz.tmp in
    ''' GCestaTemp and leaves the result in Answer.tmp. test is only passed on to Naplneni_IO_Udaju.
    ''' Failures never escape; they are logged and recorded through Zapis_Chyby_do_Answer_TMP.
    ''' </summary>
    Public Shared Sub Send_Zrusit_Poukaz(Optional ByVal test As Boolean = False)
        Dim data As New TypPoukazDotaz
        Try
            ' Without the temp folder, neither the input file nor the answer file can be used. The
            ' method records the error and stops before any service call.
            If Not Directory_Exists(GCestaTemp) Then
                Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & GCestaTemp & " !", "Send_Zrusit_Poukaz")
                Exit Sub
            End If

            ' The previous Answer.tmp is deleted first, so whatever is in that file afterwards
            ' comes from this run.
            File_Kill(GCestaTemp & "Answer.tmp")

            ' When ZVb6 is False, the input file is produced here from Naplneni_IO_Udaju. When it
            ' is True, ZrusitPoukaz.tmp is expected to be in GCestaTemp already, and the existence
            ' check below stops with an error if it is not.
            If Not ZVb6 Then
                Using sw As StreamWriter = New StreamWriter(GCestaTemp & "ZrusitPoukaz.tmp", False, Encoding.Default)
                    ' Naplneni_IO_Udaju fills the seven fields of data. The WriteLine order that
                    ' follows defines the line layout of ZrusitPoukaz.tmp and must match the read
                    ' order below.
                    Naplneni_IO_Udaju(data.IdDokladu, data.Uzivatel, data.PassWord, data.SuklSn, data.KodPracoviste, data.VerzeDr, data.SwKlienta, test, True)
                    sw.WriteLine(data.IdDokladu)
                    sw.WriteLine(data.Uzivatel)
                    sw.WriteLine(data.PassWord)
                    sw.WriteLine(data.SuklSn)
                    sw.WriteLine(data.KodPracoviste)
                    sw.WriteLine(data.VerzeDr)
                    sw.WriteLine(data.SwKlienta)
                    sw.Close()
                End Using
            End If

            ' Both paths meet here: the request is always taken from the file, even when it was
            ' just written from data.
            If Not File_Exists(GCestaTemp & "ZrusitPoukaz.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'ZrusitPoukaz.tmp',  se vstupními údaji !", "Send_Zrusit_Poukaz")
                Exit Sub
            End If

            Using sr As New StreamReader(GCestaTemp & "ZrusitPoukaz.tmp", Encoding.Default)
                ' Each field is read only while lines remain. A three-line file, for example, sets
                ' IdDokladu, Uzivatel and PassWord and leaves the other four with whatever data
                ' already held. That is the values from Naplneni_IO_Udaju when ZVb6 is False,
                ' otherwise the defaults of a new TypPoukazDotaz.
                If Not sr.Peek() < 0 Then data.IdDokladu = sr.ReadLine
                If Not sr.Peek() < 0 Then data.Uzivatel = sr.ReadLine
                If Not sr.Peek() < 0 Then data.PassWord = sr.ReadLine
                If Not sr.Peek() < 0 Then data.SuklSn = sr.ReadLine
                If Not sr.Peek() < 0 Then data.KodPracoviste = sr.ReadLine
                If Not sr.Peek() < 0 Then data.VerzeDr = sr.ReadLine
                If Not sr.Peek() < 0 Then data.SwKlienta = sr.ReadLine
            End Using
            ' Zrusit_Poukaz handles its own errors, so the Catch below covers only the steps
            ' above, such as folder, file and reading failures.
            Zrusit_Poukaz(data)

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Zrusit_Poukaz")
        End Try
    End Sub
    #End Region

    #Region "Stav poukazu"
    ''' <summary>
    ''' Asks the service for the current state of voucher poukazDotaz.IdDokladu. It writes the
    ''' insurance kind, voucher state, approval state and the reply message fields to Answer.tmp.
    ''' Like Zrusit_Poukaz, it reports every failure through the error file rather than throwing.
    ''' </summary>
    Private Shared Sub Stav_Poukazu(ByRef poukazDotaz As TypPoukazDotaz)
        Try
            ' The voucher is identified by ID_Dokladu only. The accessing user and workplace go
            ' inside Doklad as Pristupujici, unlike the cancellation request, which sets them
            ' directly on Doklad.
            Dim dotaz As New CUEPService.nacteni_dokladu_dotaz_type With {
                .Doklad = New CUEPService.nacteni_dokladu_doklad_dotaz_type() With {
                    .Identifikator = New CUEPService.identifikace_dokladu_type With {
                        .ID_Dokladu = poukazDotaz.IdDokladu
                    },
                    .Pristupujici = New CUEPService.identifikace_pristupujiciho_type With {
                        .Uzivatel = poukazDotaz.Uzivatel,
                        .Pracoviste = poukazDotaz.KodPracoviste
                    }
                },
                .Zprava = New CUEPService.zprava_dotaz_type() With {
                    .ID_Zpravy = Guid.NewGuid().ToString,
                    .Verze = poukazDotaz.VerzeDr,
                    .Odeslano = CType(Now.ToString("o"), Date),
                    .SW_Klienta = poukazDotaz.SwKlienta
                }
            }

            ' Client setup repeats Zrusit_Poukaz: user name and password, certificate found by the
            ' SuklSn serial number, and the same endpoint behavior, on a fresh client per call.
            Dim service As New CUEPService.CuepWebServiceSoapClient
            Dim UserName = ""
            Dim PassWord = ""

            UserName = poukazDotaz.Uzivatel
            PassWord = poukazDotaz.PassWord

            service.ClientCredentials.UserName.UserName = UserName
            service.ClientCredentials.UserName.Password = PassWord
            service.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, poukazDotaz.SuklSn)

            service.Endpoint.Behaviors.Add(New Common.HackBehavior(UserName, PassWord, False, ""))

            Dim answer As New CUEPService.nacteni_predpisu_epo_odpoved_type
            ' Same close-or-abort pattern as the cancellation: a failed call aborts the client and
            ' rethrows into the outer Catch.
            Try
                answer = service.NacistPoukaz(dotaz)
                service.Close()
            Catch
                service.Abort()
                Throw
            End Try

            If HlaAll Then
                Dim stit As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                With dotaz
                    With .Doklad
                        With .Identifikator
                            stit = RtbStr(stit, "ID dokladu", .ID_Dokladu)
                            ' ID_Podani is not set when the request is built above.
                            stit = RtbStr(stit, "ID podání", .ID_Podani.ToSql)
                        End With
                        With .Pristupujici
                            stit = RtbStr(stit, "Uživatel", .Uzivatel)
                            stit = RtbStr(stit, "Pracoviště", .Pracoviste)
                        End With
                    End With
                    With .Zprava
                        stit = RtbStr(stit, "ID zprávy", .ID_Zpravy)
                        stit = RtbStr(stit, "Verze", .Verze)
                        stit = RtbStr(stit, "Odesláno", .Odeslano)
                        stit = RtbStr(stit, "SW klienta", .SW_Klienta)
                    End With
                End With

                stit &= "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                With answer
                    With .Doklad
                        ' The insurance kind is read only when DruhPojisteniSpecified is True. An
                        ' unspecified or unlisted value is reported as NEZADANO.
                        If .DruhPojisteniSpecified Then
                            If .DruhPojisteni = CUEPService.druh_pojisteni.NEZADANO Then
                                stit = RtbStr(stit, "Druh pojištění", "NEZADANO")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.VEREJNE Then
                                stit = RtbStr(stit, "Druh pojištění", "VEREJNE")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.SMLUVNI_PRIPOJISTENI Then
                                stit = RtbStr(stit, "Druh pojištění", "SMLUVNI_PRIPOJISTENI")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.CESTOVNI_PRIPOJISTENI Then
                                stit = RtbStr(stit, "Druh pojištění", "CESTOVNI_PRIPOJISTENI")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.POJISTENI_EU Then
                                stit = RtbStr(stit, "Druh pojištění", "POJISTENI_EU")
                            Else
                                stit = RtbStr(stit, "Druh pojištění", "NEZADANO")
                            End If
                        Else
                            stit = RtbStr(stit, "Druh pojištění", "NEZADANO")
                        End If

                        ' Each listed voucher state is shown by its enum name. Any other value
                        ' shows question marks in the report.
                        If .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PREDEPSANY Then
                            stit = RtbStr(stit, "Stav poukazu", "PREDEPSANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANY Then
                            stit = RtbStr(stit, "Stav poukazu", "PRIPRAVOVANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CASTECNE_VYDANY Then
                            stit = RtbStr(stit, "Stav poukazu", "CASTECNE_VYDANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PLNE_VYDANY Then
                            stit = RtbStr(stit, "Stav poukazu", "PLNE_VYDANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.NEDOKONCENY_VYDEJ Then
                            stit = RtbStr(stit, "Stav poukazu", "NEDOKONCENY_VYDEJ")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CEKA_NA_PODKLADY Then
                            stit = RtbStr(stit, "Stav poukazu", "CEKA_NA_PODKLADY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANE_PODKLADY Then
                            stit = RtbStr(stit, "Stav poukazu", "PRIPRAVOVANE_PODKLADY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.DODANE_PODKLADY Then
                            stit = RtbStr(stit, "Stav poukazu", "DODANE_PODKLADY")
                        Else
                            stit = RtbStr(stit, "Stav poukazu", "????????????")
                        End If

                        ' An approval state outside the six listed ones is reported as
                        ' NEVYZADUJE_SCHVALENI, the same text as the first case.
                        If .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.NEVYZADUJE_SCHVALENI Then
                            stit = RtbStr(stit, "Stav schvalování poukazu", "NEVYZADUJE_SCHVALENI")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.KE_SCHVALENI Then
                            stit = RtbStr(stit, "Stav schvalování poukazu", "KE_SCHVALENI")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.PREVZATO_ZP Then
                            stit = RtbStr(stit, "Stav schvalování poukazu", "PREVZATO_ZP")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.INFORMACE_PRO_ZP Then
                            stit = RtbStr(stit, "Stav schvalování poukazu", "INFORMACE_PRO_ZP")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.SCHVALENY Then
                            stit = RtbStr(stit, "Stav schvalování poukazu", "SCHVALENY")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.ZAMITNUTY Then
                            stit = RtbStr(stit, "Stav schvalování poukazu", "ZAMITNUTY")
                        Else
                            stit = RtbStr(stit, "Stav schvalování poukazu", "NEVYZADUJE_SCHVALENI")
                        End If
                    End With
                    With .ZpravaOdpoved
                        stit = RtbStr(stit, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant())
                        stit = RtbStr(stit, "Verze", .Verze)
                        stit = RtbStr(stit, "Odesláno", .Odeslano)
                        stit = RtbStr(stit, "Aplikace", .Aplikace)
                        stit = RtbStr(stit, "ID_Podani", .ID_Podani.ToUpperInvariant())
                        stit = RtbStr(stit, "Přijato", .Prijato)
                    End With
                End With
                ShowFormRtbTest("stav poukazu  ...", stit, SystemColors.Window)
            End If

            ' Answer.tmp layout for a state query: NOERRORS, then insurance kind, voucher state
            ' and approval state, then the same six message lines as the cancellation answer. A
            ' reader depends on these positions, so adding a line shifts everything after it.
            Using sw As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                Pis_Answer(sw, "NOERRORS")
                With answer
                    With .Doklad
                        ' Same mapping as the report: an unspecified or unlisted insurance kind is
                        ' written as NEZADANO.
                        If .DruhPojisteniSpecified Then
                            If .DruhPojisteni = CUEPService.druh_pojisteni.NEZADANO Then
                                Pis_Answer(sw, "NEZADANO")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.VEREJNE Then
                                Pis_Answer(sw, "VEREJNE")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.SMLUVNI_PRIPOJISTENI Then
                                Pis_Answer(sw, "SMLUVNI_PRIPOJISTENI")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.CESTOVNI_PRIPOJISTENI Then
                                Pis_Answer(sw, "CESTOVNI_PRIPOJISTENI")
                            ElseIf .DruhPojisteni = CUEPService.druh_pojisteni.POJISTENI_EU Then
                                Pis_Answer(sw, "POJISTENI_EU")
                            Else
                                Pis_Answer(sw, "NEZADANO")
                            End If
                        Else
                            Pis_Answer(sw, "NEZADANO")
                        End If

                        ' Unlike the report, an unlisted voucher state is written as PREDEPSANY,
                        ' so the file holds one of the listed state names in every case.
                        If .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PREDEPSANY Then
                            Pis_Answer(sw, "PREDEPSANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANY Then
                            Pis_Answer(sw, "PRIPRAVOVANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CASTECNE_VYDANY Then
                            Pis_Answer(sw, "CASTECNE_VYDANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PLNE_VYDANY Then
                            Pis_Answer(sw, "PLNE_VYDANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.NEDOKONCENY_VYDEJ Then
                            Pis_Answer(sw, "NEDOKONCENY_VYDEJ")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CEKA_NA_PODKLADY Then
                            Pis_Answer(sw, "CEKA_NA_PODKLADY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANE_PODKLADY Then
                            Pis_Answer(sw, "PRIPRAVOVANE_PODKLADY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.DODANE_PODKLADY Then
                            Pis_Answer(sw, "DODANE_PODKLADY")
                        Else
                            Pis_Answer(sw, "PREDEPSANY")
                        End If

                        ' An unlisted approval state falls back to NEVYZADUJE_SCHVALENI, matching
                        ' the report.
                        If .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.NEVYZADUJE_SCHVALENI Then
                            Pis_Answer(sw, "NEVYZADUJE_SCHVALENI")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.KE_SCHVALENI Then
                            Pis_Answer(sw, "KE_SCHVALENI")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.PREVZATO_ZP Then
                            Pis_Answer(sw, "PREVZATO_ZP")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.INFORMACE_PRO_ZP Then
                            Pis_Answer(sw, "INFORMACE_PRO_ZP")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.SCHVALENY Then
                            Pis_Answer(sw, "SCHVALENY")
                        ElseIf .StavSchvalovani = CUEPService.stav_schvalovani_poukazu.ZAMITNUTY Then
                            Pis_Answer(sw, "ZAMITNUTY")
                        Else
                            Pis_Answer(sw, "NEVYZADUJE_SCHVALENI")
                        End If
                    End With
                    With .ZpravaOdpoved
                        Pis_Answer(sw, .ID_Zpravy.ToUpperInvariant())
                        Pis_Answer(sw, .Verze)
                        ' Dates are written without their time as dd.MM.yyyy, as in the
                        ' cancellation answer.
                        Pis_Answer(sw, .Odeslano.ToString("dd.MM.yyyy"))
                        Pis_Answer(sw, .Aplikace)
                        Pis_Answer(sw, .ID_Podani.ToUpperInvariant())
                        Pis_Answer(sw, .Prijato.ToString("dd.MM.yyyy"))
                    End With
                End With
                sw.Close()
            End Using

        Catch ex As Exception
            ' Errors from the certificate lookup, the call, the report or the file writing end
            ' here. They are logged and written to Answer.tmp, tagged with the method name.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Stav_Poukazu")
        End Try
    End Sub
    #End Region

End Class
End Namespace
