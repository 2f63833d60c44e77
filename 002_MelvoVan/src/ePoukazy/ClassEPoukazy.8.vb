' Fetches one document by its IdDokladu from the CUEPService SOAP service and turns the reply into
' Answer.tmp in the temp folder, writing one value after another in a fixed order. The request is
' built from the caller's TypPoukazDotaz, and the client gets a user name, password and
' certificate before NacistPoukaz is called. When GlobalParams.HlaAll is set, a readable dump of
' what was sent and received is shown first. Any exception is logged and its message goes to
' Zapis_Chyby_do_Answer_TMP, and the client is always handed to ZavritKlienta in Finally.
Option Strict Off
Imports System.Deployment.Application
Imports System.Drawing.Printing
Imports System.IO
Imports System.ServiceModel.Description
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports MelvoVan.Extensions

Namespace ePoukazy
Partial Public Class ClassEPoukazy

    ''' <summary>
    ''' Returns nothing. The caller reads the outcome from Answer.tmp, whose first value is
    ''' "NOERRORS" on success, or from whatever Zapis_Chyby_do_Answer_TMP records after a failure.
    ''' poukazDotaz is only read here, never assigned.
    ''' </summary>
    Private Shared Sub Nacist_Poukaz(ByRef poukazDotaz As TypPoukazDotaz)
        ' Declared outside the Try so that Finally can reach it. If the request construction below
        ' throws, ZavritKlienta receives Nothing.
        Dim cuepRef As CUEPService.CuepWebServiceSoapClient = Nothing
        Try
            ' Builds the request: the document ID, the user and workplace code of whoever is
            ' accessing it, and a message header. The header gets a fresh GUID on every call and
            ' the send time in the round-trip "o" format, which carries the UTC offset.
            Dim obal_dotaz = New CUEPService.nacteni_dokladu_dotaz_type With {
                .Doklad = New CUEPService.nacteni_dokladu_doklad_dotaz_type With {
                    .Identifikator = New CUEPService.identifikace_dokladu_type() With {.ID_Dokladu = poukazDotaz.IdDokladu},
                    .Pristupujici = New CUEPService.identifikace_pristupujiciho_type() With {.Uzivatel = poukazDotaz.Uzivatel, .Pracoviste = poukazDotaz.KodPracoviste}
                },
                .Zprava = New CUEPService.zprava_dotaz_type() With {.ID_Zpravy = Guid.NewGuid().ToString(), .Verze = poukazDotaz.VerzeDr, .Odeslano = Now.ToString("o"), .SW_Klienta = poukazDotaz.SwKlienta}
            }
            ' The parameterless WCF client constructor takes its binding and endpoint address from
            ' the application's configuration.
            cuepRef = New CUEPService.CuepWebServiceSoapClient()

            Dim uzivatel = ""
            Dim heslo = ""
            ' The same user name goes into the request's Pristupujici block and into the client
            ' credentials.
            uzivatel = poukazDotaz.Uzivatel
            heslo = poukazDotaz.PassWord

            ' Credentials and endpoint behaviours must be set before the first call opens the
            ' channel. Later changes would not apply to this call.
            cuepRef.ClientCredentials.UserName.UserName = uzivatel
            cuepRef.ClientCredentials.UserName.Password = heslo
            ' Looks the certificate up by its serial number in the current user's personal store.
            ' If no certificate matches, SetCertificate throws and control goes straight to the
            ' Catch.
            cuepRef.ClientCredentials.ClientCertificate.SetCertificate(
                    StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, poukazDotaz.SuklSn)

            ' Added to the endpoint with the same user name and password, before NacistPoukaz, so
            ' that it takes part in this call.
            cuepRef.Endpoint.Behaviors.Add(New Common.HackBehavior(uzivatel, heslo, False, ""))

            Dim odpoved = New CUEPService.nacteni_predpisu_epo_odpoved_type()
            ' Synchronous call. A SOAP fault or transport error throws here, so nothing below runs
            ' and Answer.tmp never gets its "NOERRORS" content.
            odpoved = cuepRef.NacistPoukaz(obal_dotaz)

            '-----------------------------------------------------------------
            If GlobalParams.HlaAll Then
                ' Diagnostic text is built only when HlaAll is on. RtbStr is given the text so
                ' far, a label and a value, and its result replaces hla.
                Dim hla As String
                hla = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf

                ' Echoes the fields of the request that was just sent, so the dump can be compared
                ' with the reply below.
                With obal_dotaz
                    With .Doklad
                        With .Identifikator
                            hla = RtbStr(hla, "ID dokladu", .ID_Dokladu.ToSql())
                            hla = RtbStr(hla, "ID podání", .ID_Podani.ToSql())
                        End With
                        With .Pristupujici
                            hla = RtbStr(hla, "Uživatel", .Uzivatel.ToSql())
                            hla = RtbStr(hla, "Pracoviště", .Pracoviste.ToSql())
                        End With
                    End With
                    With .Zprava
                        hla = RtbStr(hla, "ID zprávy", .ID_Zpravy.ToSql())
                        hla = RtbStr(hla, "Verze", .Verze.ToSql())
                        hla = RtbStr(hla, "Odesláno", .Odeslano)
                        hla = RtbStr(hla, "SW klienta", .SW_Klienta.ToSql())

                    End With
                End With

                '------------- ODPOVED ------------
                hla = hla & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                With odpoved
                    With .Doklad
                        ' The dump formats dates with ToString, while the file section below uses
                        ' Format. Both use the day.month.year pattern.
                        hla = RtbStr(hla, "Datum vystavení", .DatumVystaveni.ToString("dd.MM.yyyy"))
                        ' Optional value-type elements come with a *Specified flag, following the
                        ' XmlSerializer convention. When the flag is False, the property holds
                        ' only a default value, so it is shown empty instead.
                        If (.DatumUplatneniSpecified) Then
                            hla = RtbStr(hla, "Datum uplatnění", .DatumUplatneni.ToString("dd.MM.yyyy"))
                        Else
                            hla = RtbStr(hla, "Datum uplatnění", "")
                        End If
                        hla = RtbStr(hla, "ID_Dokladu", .ID_Dokladu.ToUpperInvariant)

                        ' Shows the state by name. Any value not in this list is shown as a run of
                        ' question marks, so a new service state is easy to spot.
                        If .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PREDEPSANY Then
                            hla = RtbStr(hla, "Stav poukazu", "PREDEPSANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANY Then
                            hla = RtbStr(hla, "Stav poukazu", "PRIPRAVOVANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CASTECNE_VYDANY Then
                            hla = RtbStr(hla, "Stav poukazu", "CASTECNE_VYDANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PLNE_VYDANY Then
                            hla = RtbStr(hla, "Stav poukazu", "PLNE_VYDANY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.NEDOKONCENY_VYDEJ Then
                            hla = RtbStr(hla, "Stav poukazu", "NEDOKONCENY_VYDEJ")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CEKA_NA_PODKLADY Then
                            hla = RtbStr(hla, "Stav poukazu", "CEKA_NA_PODKLADY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANE_PODKLADY Then
                            hla = RtbStr(hla, "Stav poukazu", "PRIPRAVOVANE_PODKLADY")
                        ElseIf .StavPoukazu = CUEPService.stav_elektronickeho_poukazu.DODANE_PODKLADY Then
                            hla = RtbStr(hla, "Stav poukazu", "DODANE_PODKLADY")

                        Else
                            hla = RtbStr(hla, "Stav poukazu", "????????????")
                        End If

                        ' Shown only for the Lecebna kind. An unspecified or unrecognised Docasna
                        ' is shown as TRVALA, the same default that the file section applies
                        ' further down.
                        If (Not IsNothing(.Lecebna)) Then
                            With .Lecebna
                                If (.DocasnaSpecified) Then
                                    If (.Docasna = CUEPService.lecebna_pomucka_docasna.DOCASNA) Then
                                        hla = RtbStr(hla, "Trv/Doč", MyStr(CUEPService.lecebna_pomucka_docasna.DOCASNA, True))
                                    ElseIf (.Docasna = CUEPService.lecebna_pomucka_docasna.TRVALA) Then
                                        hla = RtbStr(hla, "Trv/Doč", MyStr(CUEPService.lecebna_pomucka_docasna.TRVALA, True))
                                    Else
                                        hla = RtbStr(hla, "Trv/Doč", MyStr(CUEPService.lecebna_pomucka_docasna.TRVALA, True))
                                    End If
                                Else
                                    hla = RtbStr(hla, "Trv/Doč", MyStr(CUEPService.lecebna_pomucka_docasna.TRVALA, True))
                                End If
                            End With
                        End If

                    End With
                    ' Reply header. ID_Zpravy and ID_Podani are upper-cased here and in the file,
                    ' so they compare the same way in both places.
                    With .ZpravaOdpoved
                        hla = RtbStr(hla, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant)
                        hla = RtbStr(hla, "Verze", .Verze)
                        hla = RtbStr(hla, "Odesláno", .Odeslano)
                        hla = RtbStr(hla, "Aplikace", .Aplikace)
                        hla = RtbStr(hla, "ID_Podani", .ID_Podani.ToUpperInvariant)
                        hla = RtbStr(hla, "Přijato", .Prijato)
                    End With
                End With

                ' The dump is shown before Answer.tmp is written, so it also appears when the file
                ' writing later fails.
                ShowFormRtbTest("načíst poukaz  ...", hla, SystemColors.Window)
            End If
            '-----------------------------------------------------------------

            Using sw As New StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp", False, Encoding.Default)

                ' The StreamWriter was opened with append set to False, so any earlier Answer.tmp
                ' is replaced, and it uses Encoding.Default. Values are passed to Pis_Answer in a
                ' fixed order. Adding, removing or moving a call shifts every later position that
                ' the file's reader expects.
                Pis_Answer(sw, "NOERRORS")

                With odpoved
                    With .Doklad
                        ' Document section: ID, issue date and valid-until date always come first,
                        ' each date as day.month.year.
                        Pis_Answer(sw, .ID_Dokladu)
                        Pis_Answer(sw, Convert.ToString(Format(.DatumVystaveni, "dd.MM.yyyy")))
                        Pis_Answer(sw, Convert.ToString(Format(.PlatnostDo, "dd.MM.yyyy")))
                        ' An optional value that is absent still takes its slot as an empty
                        ' string, so every later position stays the same.
                        If (.DatumUplatneniSpecified) Then
                            Pis_Answer(sw, Convert.ToString(Format(.DatumUplatneni, "dd.MM.yyyy")))
                        Else
                            Pis_Answer(sw, "")
                        End If
                        ' Rodina is written as "1" only when it is present and True. Both False
                        ' and absent give "0".
                        If (.RodinaSpecified) Then
                            If (.Rodina) Then
                                Pis_Answer(sw, "1")
                            Else
                                Pis_Answer(sw, "0")
                            End If
                        Else
                            Pis_Answer(sw, "0")
                        End If

                        ' Patient block: given names, surname, type and number of the identity
                        ' document, then the ROB code and birth date.
                        With .Pacient
                            With .Totoznost
                                With .Jmeno
                                    Pis_Answer(sw, .Jmena)
                                    Pis_Answer(sw, .Prijmeni)
                                End With
                                Pis_Answer(sw, .DruhDokladu)
                                Pis_Answer(sw, .CisloDokladu)
                                ' ROB is turned into a number: ECD gives 1, JPDN gives 2, JPDNA
                                ' gives 3. Any other value, or an absent one, gives 0.
                                If (.ROBSpecified) Then
                                    If (.ROB = CUEPService.rob_ztotozneni.ECD) Then
                                        Pis_Answer(sw, "1")
                                    ElseIf (.ROB = CUEPService.rob_ztotozneni.JPDN) Then
                                        Pis_Answer(sw, "2")
                                    ElseIf (.ROB = CUEPService.rob_ztotozneni.JPDNA) Then
                                        Pis_Answer(sw, "3")
                                    Else
                                        Pis_Answer(sw, "0")
                                    End If
                                Else
                                    Pis_Answer(sw, "0")
                                End If

                                ' The birth date is blank when the service sent none.
                                If (.DatumNarozeniSpecified) Then
                                    Pis_Answer(sw, Convert.ToString(Format(.DatumNarozeni, "dd.MM.yyyy")))
                                Else
                                    Pis_Answer(sw, "")
                                End If

                                '------------- adresa ----------------------------
                                With .Adresa
                                    ' The address always takes eight values. Adresa is not checked
                                    ' for Nothing, so a reply without it throws here and ends in
                                    ' the Catch. The file is then left only partly written.
                                    Pis_Answer(sw, .NazevUlice.ToSql())
                                    Pis_Answer(sw, .CisloPopisne.ToSql())
                                    Pis_Answer(sw, .CisloEvidencni.ToSql())
                                    Pis_Answer(sw, .CisloOrientacni.ToSql())
                                    Pis_Answer(sw, .NazevObce.ToSql())
                                    Pis_Answer(sw, .NazevCastiObce.ToSql())
                                    Pis_Answer(sw, .NazevOkresu.ToSql())
                                    Pis_Answer(sw, .PSC.ToSql())
                                End With
                                '--------------------------------
                            End With
                            ' CP, ZP, phone and email follow the identity block, in this order.
                            Pis_Answer(sw, .CP.ToSql())
                            Pis_Answer(sw, .ZP.ToSql())
                            Pis_Answer(sw, .Telefon.ToSql())
                            Pis_Answer(sw, .Email.ToSql())
                            ' Notifikace is written as the text "SMS" or "EMAIL". An unknown or
                            ' absent value gives an empty string.
                            If (.NotifikaceSpecified) Then
                                If (.Notifikace = CUEPService.notifikace.SMS) Then
                                    Pis_Answer(sw, "SMS")
                                ElseIf (.Notifikace = CUEPService.notifikace.EMAIL) Then
                                    Pis_Answer(sw, "EMAIL")
                                Else
                                    Pis_Answer(sw, "")
                                End If
                            Else
                                Pis_Answer(sw, "")
                            End If
                            Pis_Answer(sw, .Veznice.ToSql())
                            ' Hmotnost is passed as it is when present and as an empty string when
                            ' absent.
                            If (.HmotnostSpecified) Then
                                Pis_Answer(sw, .Hmotnost)
                            Else
                                Pis_Answer(sw, "")
                            End If
                            ' Pohlavi is written as "M" or "F". Any other value, or an absent one,
                            ' gives an empty string.
                            If (.PohlaviSpecified) Then
                                If (.Pohlavi = CUEPService.pohlavi.M) Then
                                    Pis_Answer(sw, "M")
                                ElseIf (.Pohlavi = CUEPService.pohlavi.F) Then
                                    Pis_Answer(sw, "F")
                                Else
                                    Pis_Answer(sw, "")
                                End If
                            Else
                                Pis_Answer(sw, "")
                            End If
                            ' KontaktniAdresa is passed without ToSql, unlike the address fields
                            ' above.
                            Pis_Answer(sw, .KontaktniAdresa)
                        End With

                        ' Prescriber block: user code, surname and given names, then Oddeleni, ICZ
                        ' and ICP.
                        With .Predepisujici
                            With .Uzivatel
                                Pis_Answer(sw, .Kod.ToSql())
                                With .Jmeno
                                    Pis_Answer(sw, .Prijmeni.ToSql())
                                    Pis_Answer(sw, .Jmena.ToSql())
                                End With
                            End With
                            Pis_Answer(sw, .Oddeleni.ToSql())
                            Pis_Answer(sw, .ICZ.ToSql())
                            Pis_Answer(sw, .ICP.ToSql())

                            ' The PZS block always adds 14 values: Kod, Nazev, IC, DIC and
                            ' Telefon, the eight address values, then AdresaTextem.
                            With .PZS
                                Pis_Answer(sw, .Kod.ToSql())
                                Pis_Answer(sw, .Nazev.ToSql())
                                Pis_Answer(sw, .IC.ToSql())
                                Pis_Answer(sw, .DIC.ToSql())
                                Pis_Answer(sw, .Telefon.ToSql())
                                With .Adresa
                                    Pis_Answer(sw, .NazevUlice.ToSql())
                                    Pis_Answer(sw, .CisloPopisne.ToSql())
                                    Pis_Answer(sw, .CisloEvidencni.ToSql())
                                    Pis_Answer(sw, .CisloOrientacni.ToSql())
                                    Pis_Answer(sw, .NazevObce.ToSql())
                                    Pis_Answer(sw, .NazevCastiObce.ToSql())
                                    Pis_Answer(sw, .NazevOkresu.ToSql())
                                    Pis_Answer(sw, .PSC.ToSql())
                                End With
                                Pis_Answer(sw, .AdresaTextem.ToSql())
                            End With
                            ' Telefon, Email and Odbornost here belong to the prescriber, because
                            ' the PZS With block has already closed.
                            Pis_Answer(sw, .Telefon.ToSql())
                            Pis_Answer(sw, .Email.ToSql())
                            Pis_Answer(sw, .Odbornost.ToSql())
                        End With

                        '---------------- Revize ----------------------
                        If (Not IsNothing(.Revize)) Then
                            ' When Revize is present it fills exactly 18 positions. Missing dates
                            ' and optional values become empty strings, so the count does not
                            ' change.
                            With .Revize
                                Pis_Answer(sw, .SpecifikacePozadavku.ToSql())
                                Pis_Answer(sw, .Zduvodneni.ToSql())
                                If (.ZadankaPZSSpecified) Then
                                    Pis_Answer(sw, .ZadankaPZS)
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                If (.DatumSignalniKodSpecified) Then
                                    Pis_Answer(sw, Convert.ToString(Format(.DatumSignalniKod, "dd.MM.yyyy")))
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                If (.DatumPodaniSpecified) Then
                                    Pis_Answer(sw, Convert.ToString(Format(.DatumPodani, "dd.MM.yyyy")))
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                If (.PozadovanaUhradaSpecified) Then
                                    Pis_Answer(sw, .PozadovanaUhrada)
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                Pis_Answer(sw, .Stanovisko)
                                If (.ZadankaZPSpecified) Then
                                    Pis_Answer(sw, .ZadankaZP)
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                Pis_Answer(sw, .VydejnaICZ.ToSql())
                                Pis_Answer(sw, .EvidencniCisloZP.ToSql())
                                If (.DatumPredbezneSchvaleniSpecified) Then
                                    Pis_Answer(sw, Convert.ToString(Format(.DatumPredbezneSchvaleni, "dd.MM.yyyy")))
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                If (.DatumOmezeniSpecified) Then
                                    Pis_Answer(sw, Convert.ToString(Format(.DatumOmezeni, "dd.MM.yyyy")))
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                If (.DatumVyjadreniZPSpecified) Then
                                    Pis_Answer(sw, Convert.ToString(Format(.DatumVyjadreniZP, "dd.MM.yyyy")))
                                Else
                                    Pis_Answer(sw, "")
                                End If
                                Pis_Answer(sw, .ZP)
                                With .Uzivatel
                                    Pis_Answer(sw, .Kod.ToSql())
                                    With .Jmeno
                                        Pis_Answer(sw, .Prijmeni.ToSql())
                                        Pis_Answer(sw, .Jmena.ToSql())
                                    End With
                                End With
                                Pis_Answer(sw, .Telefon.ToSql())
                            End With
                        Else
                            ' Eighteen blanks match the 18 values the Revize branch writes: 13
                            ' fields, ZP, then Kod, Prijmeni, Jmena and Telefon. This keeps the
                            ' later positions aligned when there is no Revize.
                            For n = 1 To 18
                                Pis_Answer(sw, "")
                            Next
                        End If
                        '---------------- konec Revize ----------------------

                        If (Not IsNothing(.Foniatricka)) Then
                            ' One-value kind tag. Foniatricka is checked first, then Opticka, then
                            ' Lecebna, so the first one present wins. Only Lecebna writes further
                            ' values after its tag. If none of the three is present, nothing is
                            ' written here.
                            Pis_Answer(sw, "1")
                        ElseIf (Not IsNothing(.Opticka)) Then
                            Pis_Answer(sw, "2")
                        ElseIf (Not IsNothing(.Lecebna)) Then
                            With .Lecebna
                                Pis_Answer(sw, "3")
                                ' The item count comes first, then nine values per item. With 2
                                ' items, for example, the block is "3", "2" and then 18 item
                                ' values.
                                Pis_Answer(sw, MyStr(.ZPL.Count, True))
                                If (.ZPL.Count > 0) Then
                                    For Each zp In .ZPL
                                        With zp
                                            Pis_Answer(sw, MyStr(.Kod, True))
                                            Pis_Answer(sw, MyStr(.Nazev, True))
                                            Pis_Answer(sw, MyStr(.Skupina, True))
                                            Pis_Answer(sw, MyStr(.Mnozstvi, True))
                                            Pis_Answer(sw, MyStr(.MJ, True))
                                            ' Uhrada is turned into 0–3 for PACIENT and UHR1–UHR3,
                                            ' and into 4–7 for their _ZAM variants. For example,
                                            ' UHR2 gives 2 and UHR2_ZAM gives 2 + 4 = 6. An
                                            ' unknown value falls back to 0.
                                            If (.Uhrada = CUEPService.uhrada_type.PACIENT) Then
                                                Pis_Answer(sw, "0")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.UHR1) Then
                                                Pis_Answer(sw, "1")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.UHR2) Then
                                                Pis_Answer(sw, "2")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.UHR3) Then
                                                Pis_Answer(sw, "3")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.PACIENT_ZAM) Then
                                                Pis_Answer(sw, "4")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.UHR1_ZAM) Then
                                                Pis_Answer(sw, "5")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.UHR2_ZAM) Then
                                                Pis_Answer(sw, "6")
                                            ElseIf (.Uhrada = CUEPService.uhrada_type.UHR3_ZAM) Then
                                                Pis_Answer(sw, "7")
                                            Else
                                                Pis_Answer(sw, "0")
                                            End If
                                            ' Nezamenovat is written as "1" only when it is
                                            ' present and True. Otherwise it is "0".
                                            If (.NezamenovatSpecified) Then
                                                If (.Nezamenovat = True) Then
                                                    Pis_Answer(sw, "1")
                                                Else
                                                    Pis_Answer(sw, "0")
                                                End If
                                            Else
                                                Pis_Answer(sw, "0")
                                            End If
                                            ' ID_ZP_Zdroj goes through MyStr, while ID_ZP is
                                            ' passed directly.
                                            Pis_Answer(sw, MyStr(.ID_ZP_Zdroj, True))
                                            Pis_Answer(sw, .ID_ZP)
                                        End With
                                    Next
                                End If
                                ' StupenInkontinence is written once per Lecebna block, after the
                                ' item list.
                                Pis_Answer(sw, .StupenInkontinence)

                                ' DOCASNA gives "0". TRVALA, an unknown value or an absent flag
                                ' all give "1", so the file defaults to TRVALA, just as the dump
                                ' does.
                                If (.DocasnaSpecified) Then
                                    If (.Docasna = CUEPService.lecebna_pomucka_docasna.DOCASNA) Then
                                        Pis_Answer(sw, "0")
                                    ElseIf (.Docasna = CUEPService.lecebna_pomucka_docasna.TRVALA) Then
                                        Pis_Answer(sw, "1")
                                    Else
                                        Pis_Answer(sw, "1")
                                    End If
                                Else
                                    Pis_Answer(sw, "1")
                                End If

                                ' The number of months is blank when it is absent, never zero.
                                If (.DocasnaPocetMesicuSpecified) Then
                                    Pis_Answer(sw, MyStr(.DocasnaPocetMesicu, True))
                                Else
                                    Pis_Answer(sw, "")
                                End If

                                ' VlastnikZP is "1" only when it is present and True. Otherwise it
                                ' is "0".
                                If (.VlastnikZPSpecified) Then
                                    If (.VlastnikZP) Then
                                        Pis_Answer(sw, "1")
                                    Else
                                        Pis_Answer(sw, "0")
                                    End If
                                Else
                                    Pis_Answer(sw, "0")
                                End If

                                ' REPASOVANA gives "1". NOVA, an unknown value or an absent flag
                                ' all give "0".
                                If (.RepasovanaSpecified) Then
                                    If (.Repasovana = CUEPService.lecebna_pomucka_repasovana.NOVA) Then
                                        Pis_Answer(sw, "0")
                                    ElseIf (.Repasovana = CUEPService.lecebna_pomucka_repasovana.REPASOVANA) Then
                                        Pis_Answer(sw, "1")
                                    Else
                                        Pis_Answer(sw, "0")
                                    End If
                                Else
                                    Pis_Answer(sw, "0")
                                End If

                                Pis_Answer(sw, .ICPDelegujicihoOL)
                            End With
                        End If
                        ' Diagnoza is written for every kind of document, after the kind-specific
                        ' block.
                        Pis_Answer(sw, .Diagnoza)
                        ' A count comes first, then each diagnosis. A missing list is written as
                        ' count "0" with no entries, exactly like an empty list.
                        If (Not IsNothing(.OstatniDiagnozy)) Then
                            Pis_Answer(sw, MyStr(.OstatniDiagnozy.Count, True))
                            If (.OstatniDiagnozy.Count > 0) Then
                                For Each d In .OstatniDiagnozy
                                    Pis_Answer(sw, d)
                                Next
                            End If
                        Else
                            Pis_Answer(sw, "0")
                        End If

                        ' The general note and the notes passed between the prescriber and ZP each
                        ' take one slot.
                        Pis_Answer(sw, .Pozn)
                        Pis_Answer(sw, .PoznamkaPredepisujiciProZP)
                        Pis_Answer(sw, .PoznamkaZPProPredepisujiciho)
                        ' DruhPojisteni is turned into 0–4 in the order NEZADANO, VEREJNE,
                        ' SMLUVNI_PRIPOJISTENI, CESTOVNI_PRIPOJISTENI, POJISTENI_EU. Unknown and
                        ' absent values both give 0, the same as NEZADANO.
                        If (.DruhPojisteniSpecified) Then
                            If (.DruhPojisteni = CUEPService.druh_pojisteni.NEZADANO) Then
                                Pis_Answer(sw, "0")
                            ElseIf (.DruhPojisteni = CUEPService.druh_pojisteni.VEREJNE) Then
                                Pis_Answer(sw, "1")
                            ElseIf (.DruhPojisteni = CUEPService.druh_pojisteni.SMLUVNI_PRIPOJISTENI) Then
                                Pis_Answer(sw, "2")
                            ElseIf (.DruhPojisteni = CUEPService.druh_pojisteni.CESTOVNI_PRIPOJISTENI) Then
                                Pis_Answer(sw, "3")
                            ElseIf (.DruhPojisteni = CUEPService.druh_pojisteni.POJISTENI_EU) Then
                                Pis_Answer(sw, "4")
                            Else
                                Pis_Answer(sw, "0")
                            End If
                        Else
                            Pis_Answer(sw, "0")
                        End If

                        ' Uses the same state order as the dump above, numbered from 0 to 7. An
                        ' unknown state gives 0, so in the file it cannot be told apart from
                        ' PREDEPSANY.
                        If (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PREDEPSANY) Then
                            Pis_Answer(sw, "0")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANY) Then
                            Pis_Answer(sw, "1")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CASTECNE_VYDANY) Then
                            Pis_Answer(sw, "2")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PLNE_VYDANY) Then
                            Pis_Answer(sw, "3")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.NEDOKONCENY_VYDEJ) Then
                            Pis_Answer(sw, "4")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.CEKA_NA_PODKLADY) Then
                            Pis_Answer(sw, "5")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANE_PODKLADY) Then
                            Pis_Answer(sw, "6")
                        ElseIf (.StavPoukazu = CUEPService.stav_elektronickeho_poukazu.DODANE_PODKLADY) Then
                            Pis_Answer(sw, "7")
                        Else
                            Pis_Answer(sw, "0")
                        End If

                        ' The approval state is numbered from 0 (NEVYZADUJE_SCHVALENI) to 5
                        ' (ZAMITNUTY). An unknown value gives 0.
                        If (.StavSchvalovani = CUEPService.stav_schvalovani_poukazu.NEVYZADUJE_SCHVALENI) Then
                            Pis_Answer(sw, "0")
                        ElseIf (.StavSchvalovani = CUEPService.stav_schvalovani_poukazu.KE_SCHVALENI) Then
                            Pis_Answer(sw, "1")
                        ElseIf (.StavSchvalovani = CUEPService.stav_schvalovani_poukazu.PREVZATO_ZP) Then
                            Pis_Answer(sw, "2")
                        ElseIf (.StavSchvalovani = CUEPService.stav_schvalovani_poukazu.INFORMACE_PRO_ZP) Then
                            Pis_Answer(sw, "3")
                        ElseIf (.StavSchvalovani = CUEPService.stav_schvalovani_poukazu.SCHVALENY) Then
                            Pis_Answer(sw, "4")
                        ElseIf (.StavSchvalovani = CUEPService.stav_schvalovani_poukazu.ZAMITNUTY) Then
                            Pis_Answer(sw, "5")
                        Else
                            Pis_Answer(sw, "0")
                        End If

                        ' The attachment count, then the creation and change dates, which are
                        ' written without a time.
                        Pis_Answer(sw, MyStr(.PocetPriloh, True))
                        Pis_Answer(sw, Convert.ToString(Format(.Zalozeni, "dd.MM.yyyy")))
                        Pis_Answer(sw, Convert.ToString(Format(.Zmena, "dd.MM.yyyy")))
                    End With

                    ' The reply header closes the file. Odeslano and Prijato keep the time of day
                    ' to the second, unlike the document dates.
                    With .ZpravaOdpoved
                        Pis_Answer(sw, .ID_Zpravy.ToUpperInvariant)
                        Pis_Answer(sw, .Verze)
                        Pis_Answer(sw, .Odeslano.ToString("dd.MM.yyyy HH:mm:ss"))
                        Pis_Answer(sw, .Aplikace)
                        Pis_Answer(sw, .ID_Podani.ToUpperInvariant)
                        Pis_Answer(sw, .Prijato.ToString("dd.MM.yyyy HH:mm:ss"))
                    End With
                End With

                ' Flushes and closes the writer before the Using block ends. A write error here
                ' also lands in the Catch.
                sw.Close()

            End Using

        Catch ex As Exception
            ' An exception from any step ends up here: building the request, finding the
            ' certificate, the service call, or writing the file. By this point the Using block
            ' has already disposed the writer, so the error handler can write to Answer.tmp again.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacist_Poukaz")
        Finally
            ' Runs on both success and failure, so the client is handed to ZavritKlienta even when
            ' the call threw or cuepRef is still Nothing.
            ZavritKlienta(cuepRef)
        End Try
    End Sub

End Class

End Namespace
