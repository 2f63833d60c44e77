' Queries a remote web service for the cases that match a decision number, and reports the result
' in a temporary answer file and, if enabled, in a display window.
' Fill_IkreDpnVratPripadDleCislaRozhodnuti turns the flat input record into the nested request
' object. DpnVratPripadDleCislaRozhodnuti_CSSZ sends that request with a client certificate and
' writes the outcome to Answer.tmp in the temp folder.
' Vzorove_Naplneni_DpnVratPripadDleCislaRozhodnuti first runs
' Vynulovani_DpnVratPripadDleCislaRozhodnuti to empty every field, then fills sample values, so
' stale input never leaks into a test request. Failures at each stage are reported through
' Zapis_Chyby_do_Answer_TMP instead of being thrown to the caller.
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.DpnVratPripady
Imports MelvoVan.Common
Imports System.Security.Cryptography.X509Certificates
Imports System.Environment
Imports Newtonsoft.Json
Imports System.IO
Imports NLog

Namespace Dpn
Partial Public Class ClassDpnVratPripady
    ' Define a logger for this class


#Region "Doručenky"

    ''' <summary>
    ''' Builds the request from the input record without changing the record, even though it is
    ''' passed ByRef. Returns the filled request, or Nothing if any step throws. In that case the
    ''' message has already gone to Zapis_Chyby_do_Answer_TMP, and the caller checks for Nothing
    ''' before sending.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratPripadDleCislaRozhodnuti(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As IkreDpnVratPripadDleCislaRozhodnutiType

        Dim Vraceno_IkrDpnVratPripadDleCislaRozhodnutiType As New IkreDpnVratPripadDleCislaRozhodnutiType
        ' Vstupní položky
        Try
            With Vraceno_IkrDpnVratPripadDleCislaRozhodnutiType
                .verzeSluzby = outDpnVratPripadDleCislaRozhodnuti.VerzeSluzby ' OK
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratPripadDleCislaRozhodnuti"
                    .PozadavekInfo = New PozadavekInfoType
                    With .PozadavekInfo
                        ' The "o" round-trip format gives an ISO 8601 timestamp of the local time
                        ' that includes the UTC offset, so the service can read the send time
                        ' without knowing the client's time zone.
                        .Cas = Now.ToString("o")
                        ' Optional texts are copied only when Je_Text accepts them. A rejected
                        ' value leaves the property at its default and not as a copied empty
                        ' string.
                        If Je_Text(outDpnVratPripadDleCislaRozhodnuti.DuvodUcel) Then
                            .DuvodUcel = outDpnVratPripadDleCislaRozhodnuti.DuvodUcel ' OK
                        End If
                        If Je_Text(outDpnVratPripadDleCislaRozhodnuti.Popis) Then
                            .Popis = outDpnVratPripadDleCislaRozhodnuti.Popis ' OK
                        End If
                        ' Input and output channel are fixed to B2B for every request; the debug
                        ' display later echoes them back from the response header.
                        .VstupniKanalId = KanalIdType.B2B
                        .PozadovanyVystupniKanalId = KanalIdType.B2B
                    End With
                    .KlientInfo = New KlientInfoType
                    With .KlientInfo
                        ' The client type is always PZS here, whatever the input record holds.
                        .TypKlienta = TypKlientaType.PZS
                        If Je_Text(outDpnVratPripadDleCislaRozhodnuti.IcpE) Then
                            .KlientId = outDpnVratPripadDleCislaRozhodnuti.IcpE ' OK
                        End If
                        If Je_Text(outDpnVratPripadDleCislaRozhodnuti.PriJmeLek) Then
                            .JmenoUzivatele = outDpnVratPripadDleCislaRozhodnuti.PriJmeLek ' OK
                        End If
                        ' OrganizaceInfo is always created, even when none of its four fields pass
                        ' Je_Text, so the header carries an organisation element that may be
                        ' empty.
                        .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratPripadDleCislaRozhodnuti.NazOrd) Then
                                .NazevOrganizace = outDpnVratPripadDleCislaRozhodnuti.NazOrd ' OK
                            End If
                            If Je_Text(outDpnVratPripadDleCislaRozhodnuti.Ico) Then
                                .ICO = outDpnVratPripadDleCislaRozhodnuti.Ico ' OK
                            End If
                            If Je_Text(outDpnVratPripadDleCislaRozhodnuti.VarSym) Then
                                .VariabilniSymbol = outDpnVratPripadDleCislaRozhodnuti.VarSym ' OK
                            End If
                            If Je_Text(outDpnVratPripadDleCislaRozhodnuti.CisCer) Then
                                .CisloCertifikatu = outDpnVratPripadDleCislaRozhodnuti.CisCer ' OK
                            End If
                        End With
                        If Je_Text(outDpnVratPripadDleCislaRozhodnuti.IdDatSchr) Then
                            .IdentifikatorDatoveSchranky = outDpnVratPripadDleCislaRozhodnuti.IdDatSchr ' OK
                        End If
                    End With
                End With
                .PozadavekData = New IkrDpnVratPripadDleCislaRozhodnutiVstupDataType
                With .PozadavekData
                    If Je_Text(outDpnVratPripadDleCislaRozhodnuti.CisloRozh) Then
                        .CisloRozhodnuti = outDpnVratPripadDleCislaRozhodnuti.CisloRozh
                    End If
                    ' IcpE feeds both the header KlientId above and the query data here, so one
                    ' input value sets both.
                    If Je_Text(outDpnVratPripadDleCislaRozhodnuti.IcpE) Then
                        .Icpe = outDpnVratPripadDleCislaRozhodnuti.IcpE
                    End If
                    ' BezPodani is a string flag: "0" maps to False and "1" to True. Any other
                    ' value, including "", leaves BezPodaniSpecified False, so the generated
                    ' serializer leaves the optional element out of the request.
                    If outDpnVratPripadDleCislaRozhodnuti.BezPodani = "0" Then
                        .BezPodani = False
                        .BezPodaniSpecified = True
                    ElseIf outDpnVratPripadDleCislaRozhodnuti.BezPodani = "1" Then
                        .BezPodani = True
                        .BezPodaniSpecified = True
                    End If
                End With
            End With
            Fill_IkreDpnVratPripadDleCislaRozhodnuti = Vraceno_IkrDpnVratPripadDleCislaRozhodnutiType
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratPripadDleCislaRozhodnuti")
            Fill_IkreDpnVratPripadDleCislaRozhodnuti = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sends one query and writes Answer.tmp. On success the file holds "NOERRORS", then the record
    ''' count, then eleven lines per case. On a service error it holds what Pis_Chyba_Answer writes.
    ''' When the debug flag is set, it also shows both the sent and the returned values in a window
    ''' whose colour signals success.
    ''' </summary>
    Private Shared Sub DpnVratPripadDleCislaRozhodnuti_CSSZ(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti)
        Dim iPocet As Int64 = 0
        ' The window colour starts as MistyRose and switches to White only on the fully successful
        ' branch. Any error path therefore shows the tinted background.
        Dim barva_bily_Prijmi As Color = System.Drawing.Color.MistyRose
        Dim SuklSn As String = Nothing
        Dim Data_Vstup As IkreDpnVratPripadDleCislaRozhodnutiType = Nothing
        Dim WS_c As New IkreDpnVratPripadyPortTypev1Client
        Dim Data_Vystup As IkreDpnVratPripadyOdpovedType = Nothing
        ' TLS 1.2 is forced process-wide before the client opens a connection. This setting also
        ' applies to every other web request the process makes afterwards.
        System.Net.ServicePointManager.SecurityProtocol = _
        Net.SecurityProtocolType.Tls12

        Try
            SuklSn = outDpnVratPripadDleCislaRozhodnuti.SuklSn
            ' The client certificate is looked up in the current user's personal store by the
            ' serial number held in SuklSn. If no match is found, the call throws and control goes
            ' to the Catch below.
            WS_c.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, SuklSn)
            Data_Vstup = Fill_IkreDpnVratPripadDleCislaRozhodnuti(outDpnVratPripadDleCislaRozhodnuti)
            If Not IsNothing(Data_Vstup) Then
                ' The actual remote call. Transport or fault errors surface as exceptions and are
                ' handled by the outer Catch.
                Data_Vystup = WS_c.IkreDpnVratPripadDleCislaRozhodnuti(Data_Vstup)

                If Not IsNothing(Data_Vystup) Then
                    With Data_Vystup
                        ' The file is written only when the response header, its info, its status
                        ' and the application status are all present. Otherwise the code reports
                        ' that no answer arrived, even though the call returned an object.
                        If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                            ' Append is False, so each query replaces the previous Answer.tmp
                            ' completely. Encoding.Default uses the system's default code page,
                            ' which the reader of this file must expect.
                            Using sw As New StreamWriter(Common.ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                ' Success needs both the transport-level status and the
                                ' application status to be OK. If either one fails, the error
                                ' branch writes the error details into the same file instead.
                                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                                    ' vrátí detail doručenky
                                    Pis_Answer(sw, "NOERRORS")
                                    If Not IsNothing(.OdpovedData) Then
                                        With .OdpovedData
                                            ' Celkový počet záznamů (pro stránkování).
                                            iPocet = Convert.ToInt64(.CelkovyPocetZaznamu)
                                            ' The count written is capped at the number of cases
                                            ' actually returned.
                                            If IsNothing(.PripadDpn) Then
                                                iPocet = 0
                                            ElseIf iPocet > .PripadDpn.Length Then
                                                ' Example: if CelkovyPocetZaznamu is 25 but
                                                ' PripadDpn holds 10 entries, iPocet becomes 10. The
                                                ' loops below then never index past the array.
                                                iPocet = .PripadDpn.Length
                                            End If
                                            Pis_Answer(sw, MyStr(iPocet, True))
                                            If iPocet > 0 Then
                                                ' Indexes run from 0 to the count minus 1, and
                                                ' each case is read by position from PripadDpn.
                                                For i As Int64 = 0 To iPocet - 1
                                                    ' A null entry writes no lines at all, so its block
                                                    ' is left out rather than written as blank lines.
                                                    If Not IsNothing(.PripadDpn(i)) Then
                                                        With .PripadDpn(i)
                                                            Pis_Answer(sw, .CisloRozhodnuti)
                                                            Pis_Answer(sw, .Icpe)
                                                            Pis_Answer(sw, .NazevPzs)
                                                            Pis_Answer(sw, .JmenoLekare)
                                                            Pis_Answer(sw, .RodneCislo)
                                                            Pis_Answer(sw, .Jmeno)
                                                            Pis_Answer(sw, .Prijmeni)
                                                            ' The custom pattern always gives two-digit day and
                                                            ' month and a four-digit year, separated by dots,
                                                            ' whatever the current culture.
                                                            Pis_Answer(sw, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                            ' Optional dates are written only when their
                                                            ' Specified flag is set. Otherwise an empty line
                                                            ' keeps the eleven-line block layout fixed, so the
                                                            ' reader can go by position.
                                                            If .DatumPotvrzeniTrvaniSpecified Then
                                                                Pis_Answer(sw, .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                            Else
                                                                Pis_Answer(sw, "")
                                                            End If
                                                            If .DatumUkonceniSpecified Then
                                                                Pis_Answer(sw, .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                            Else
                                                                Pis_Answer(sw, "")
                                                            End If
                                                            Pis_Answer(sw, .StavPripadu)
                                                        End With
                                                    End If
                                                Next i
                                            End If
                                        End With
                                    Else
                                        ' With no OdpovedData at all, the count line is "0" and no
                                        ' case blocks follow.
                                        Pis_Answer(sw, "0")
                                    End If
                                    ' barva okna
                                    barva_bily_Prijmi = System.Drawing.Color.White
                                Else
                                    ' Error details are taken from Data_Vystup's statuses. iPocet
                                    ' stays 0, so the display section below lists no cases on this
                                    ' path.
                                    Pis_Chyba_Answer(NameOf(DpnVratPripadDleCislaRozhodnuti_CSSZ), Data_Vystup, sw)
                                End If
                                sw.Close()
                            End Using
                            ' Zobrazit přijaté hodnoty
                            If Common.GlobalParams.HlaAll Then
                                Dim text_Prijmi As String = ""
                                ' Pis_Vysledky_FrmRtb receives text_Prijmi and the response, and
                                ' appends to text_Prijmi what it writes. Each RtbStr call below
                                ' likewise returns the text with one more labelled line added.
                                Pis_Vysledky_FrmRtb(text_Prijmi, Data_Vystup)
                                ' Zadané hodnoty
                                text_Prijmi &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf
                                ' The "sent" section mixes header values echoed back in the
                                ' response with the fields of the local input record, including
                                ' both certificate serial numbers.
                                text_Prijmi = RtbStr(text_Prijmi, "Kód služby ADR", Data_Vystup.OdpovedHlavicka.KodSluzby)
                                If Not IsNothing(Data_Vystup.OdpovedHlavicka.PozadavekInfo) Then
                                    text_Prijmi = RtbStr(text_Prijmi, "Čas odeslání ADR", Data_Vystup.OdpovedHlavicka.PozadavekInfo.Cas)
                                    text_Prijmi = RtbStr(text_Prijmi, "Vstup.kanál(6=B2B)", Data_Vystup.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                    text_Prijmi = RtbStr(text_Prijmi, "Výstup.kanál(6=B2B)", Data_Vystup.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                End If
                                If Not IsNothing(Data_Vystup.OdpovedHlavicka.KlientInfo) Then text_Prijmi = RtbStr(text_Prijmi, "Typ klienta(4=PZS)", Data_Vystup.OdpovedHlavicka.KlientInfo.TypKlienta)
                                text_Prijmi = RtbStr(text_Prijmi, "Číslo Q cert", outDpnVratPripadDleCislaRozhodnuti.CertSn)
                                text_Prijmi = RtbStr(text_Prijmi, "Číslo SÚKL cert", outDpnVratPripadDleCislaRozhodnuti.SuklSn)
                                text_Prijmi = RtbStr(text_Prijmi, "Verze služby", outDpnVratPripadDleCislaRozhodnuti.VerzeSluzby)
                                text_Prijmi = RtbStr(text_Prijmi, "Důvod/účel", outDpnVratPripadDleCislaRozhodnuti.DuvodUcel)
                                text_Prijmi = RtbStr(text_Prijmi, "Popis", outDpnVratPripadDleCislaRozhodnuti.Popis)
                                text_Prijmi = RtbStr(text_Prijmi, "IČPE", outDpnVratPripadDleCislaRozhodnuti.IcpE)
                                text_Prijmi = RtbStr(text_Prijmi, "Číslo rozhodnutí", outDpnVratPripadDleCislaRozhodnuti.CisloRozh)
                                text_Prijmi = RtbStr(text_Prijmi, "Příjmení lékaře", outDpnVratPripadDleCislaRozhodnuti.PriJmeLek)
                                text_Prijmi = RtbStr(text_Prijmi, "Název ordinace", outDpnVratPripadDleCislaRozhodnuti.NazOrd)
                                text_Prijmi = RtbStr(text_Prijmi, "IČO", outDpnVratPripadDleCislaRozhodnuti.Ico)
                                text_Prijmi = RtbStr(text_Prijmi, "Var. symbol", outDpnVratPripadDleCislaRozhodnuti.VarSym)
                                text_Prijmi = RtbStr(text_Prijmi, "Číslo certifikátu", outDpnVratPripadDleCislaRozhodnuti.CisCer)
                                text_Prijmi = RtbStr(text_Prijmi, "ID datové schránky", outDpnVratPripadDleCislaRozhodnuti.IdDatSchr)
                                text_Prijmi = RtbStr(text_Prijmi, "Bez podání", outDpnVratPripadDleCislaRozhodnuti.BezPodani)

                                ' výsledek
                                text_Prijmi &= "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf
                                ' Výstupní položky
                                With Data_Vystup
                                    If Not IsNothing(.OdpovedData) Then
                                        With .OdpovedData
                                            ' Celkový počet záznamů (pro stránkování).
                                            text_Prijmi = RtbStr(text_Prijmi, "Celkový počet záznamů", .CelkovyPocetZaznamu)
                                            ' This is the count written to Answer.tmp.
                                            text_Prijmi = RtbStr(text_Prijmi, "Načtený počet záznamů", MyStr(iPocet, True))
                                            text_Prijmi &= "  -------------------------------------------------------------------" & vbCrLf
                                            ' Číslo rozhodnutí.
                                            If iPocet > 0 Then
                                                ' Uses the same iPocet as the file loop, so the
                                                ' display lists exactly the cases that were written
                                                ' to Answer.tmp.
                                                For i As Int64 = 0 To iPocet - 1
                                                    If Not IsNothing(.PripadDpn(i)) Then
                                                        With .PripadDpn(i)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Číslo rozhodnutí", .CisloRozhodnuti)
                                                            text_Prijmi = RtbStr(text_Prijmi, "IČPE u rozhodnutí", .Icpe)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Název PZS", .NazevPzs)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Jméno lékaře", .JmenoLekare)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Rodné číslo", .RodneCislo)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Jméno pacienta", .Jmeno)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Příjmení pacienta", .Prijmeni)
                                                            text_Prijmi = RtbStr(text_Prijmi, "Datum vystavení", .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                            If .DatumPotvrzeniTrvaniSpecified Then
                                                                text_Prijmi = RtbStr(text_Prijmi, "Datum potv. trvání", .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                            Else
                                                                text_Prijmi = RtbStr(text_Prijmi, "Datum potv. trvání", "")
                                                            End If
                                                            If .DatumUkonceniSpecified Then
                                                                text_Prijmi = RtbStr(text_Prijmi, "Datum ukončení", .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                            Else
                                                                text_Prijmi = RtbStr(text_Prijmi, "Datum ukončení", "")
                                                            End If
                                                            ' Known status codes get their full description; any
                                                            ' other code, including an empty one, is shown as
                                                            ' "neznámý".
                                                            Select Case .StavPripadu
                                                                Case "OTV"
                                                                    ' OTV - otevřený – případ není ukončený (nedošel 3. díl RDPN)
                                                                    text_Prijmi = RtbStr(text_Prijmi, "Stav případu", "OTV - otevřený – případ není ukončený (nedošel 3. díl RDPN)")
                                                                Case "RZP"
                                                                    ' RZP - rozpracovaný - případ není ukončený a existuje k němu alespoň jedno ještě nezpracované podání
                                                                    text_Prijmi = RtbStr(text_Prijmi, "Stav případu", "RZP - rozpracovaný - případ není ukončený a existuje k němu alespoň jedno ještě nezpracované podání")
                                                                Case "UKC"
                                                                    ' UKC - ukončený – případ je ukončený (došel 3. díl RDPN)
                                                                    text_Prijmi = RtbStr(text_Prijmi, "Stav případu", "UKC - ukončený – případ je ukončený (došel 3. díl RDPN)")
                                                                Case "STR"
                                                                    ' STR - stornovaný – případ byl v agendovém systému ČSSZ stornován
                                                                    text_Prijmi = RtbStr(text_Prijmi, "Stav případu", "STR - stornovaný – případ byl v agendovém systému ČSSZ stornován")
                                                                Case Else
                                                                    text_Prijmi = RtbStr(text_Prijmi, "Stav případu", "neznámý")
                                                            End Select
                                                            text_Prijmi &= "  -------------------------------------------------------------------" & vbCrLf
                                                        End With
                                                    End If
                                                Next i
                                            End If
                                        End With
                                    Else
                                        ' Mirrors the "0" written to the file when the response
                                        ' has no data part.
                                        text_Prijmi = RtbStr(text_Prijmi, "Celkový počet záznamů", "0")
                                        text_Prijmi &= "  -------------------------------------------------------------------" & vbCrLf
                                    End If
                                    text_Prijmi = RtbStr(text_Prijmi, "Verze služby", .verzeSluzby)
                                    ' OdpovedHlavicka is known to be non-null here because the
                                    ' check before the file was written required it.
                                    With .OdpovedHlavicka
                                        text_Prijmi = RtbStr(text_Prijmi, "JEČ", .JednotneEvidencniCislo)
                                        text_Prijmi = RtbStr(text_Prijmi, "Kód služby", .KodSluzby)
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                text_Prijmi = RtbStr(text_Prijmi, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                                text_Prijmi = RtbStr(text_Prijmi, "Jméno uživatele", .JmenoUzivatele)
                                                text_Prijmi = RtbStr(text_Prijmi, "Klient ID", .KlientId)
                                                With .OrganizaceInfo
                                                    text_Prijmi = RtbStr(text_Prijmi, "Číslo certifikátu", .CisloCertifikatu)
                                                    text_Prijmi = RtbStr(text_Prijmi, "IČO", .ICO)
                                                    text_Prijmi = RtbStr(text_Prijmi, "Název organizace", .NazevOrganizace)
                                                    text_Prijmi = RtbStr(text_Prijmi, "Variabilní symbol", .VariabilniSymbol)
                                                End With
                                                ' The enum value is turned into its short label; a
                                                ' value outside the five listed shows "???".
                                                If .TypKlienta = TypKlientaType.FO Then : text_Prijmi = RtbStr(text_Prijmi, "Typ klienta", "FO")
                                                ElseIf .TypKlienta = TypKlientaType.OSVC Then : text_Prijmi = RtbStr(text_Prijmi, "Typ klienta", "OSVC")
                                                ElseIf .TypKlienta = TypKlientaType.OVM Then : text_Prijmi = RtbStr(text_Prijmi, "Typ klienta", "OVM")
                                                ElseIf .TypKlienta = TypKlientaType.PO Then : text_Prijmi = RtbStr(text_Prijmi, "Typ klienta", "PO")
                                                ElseIf .TypKlienta = TypKlientaType.PZS Then : text_Prijmi = RtbStr(text_Prijmi, "Typ klienta", "PZS")
                                                Else : text_Prijmi = RtbStr(text_Prijmi, "Typ klienta", "???")
                                                End If
                                            End With
                                        End If
                                        ' OdpovedInfo was also checked as non-null before the file
                                        ' write, so reading Cas and the IDs here cannot hit a null
                                        ' header part.
                                        With .OdpovedInfo
                                            text_Prijmi = RtbStr(text_Prijmi, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                            text_Prijmi = RtbStr(text_Prijmi, "Odpověd ID", .OdpovedId)
                                            text_Prijmi = RtbStr(text_Prijmi, "Požadavek ID", .PozadavekId)
                                        End With
                                    End With
                                End With
                                ' The window gets the colour chosen above: White after a
                                ' successful query, MistyRose otherwise.
                                ShowFormRtbTest("vrať případ dle čísla rozhodnutí ...", text_Prijmi, barva_bily_Prijmi)
                            End If
                        Else
                            ' Reached when the response came back without one of the header or
                            ' status parts the file format needs.
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", NameOf(DpnVratPripadDleCislaRozhodnuti_CSSZ))
                        End If
                    End With ' Data_Vystup
                Else
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", NameOf(DpnVratPripadDleCislaRozhodnuti_CSSZ))
                End If
            Else
                ' Fill_IkreDpnVratPripadDleCislaRozhodnuti returned Nothing and has already
                ' recorded its own exception. This line adds a second message naming the fill
                ' step.
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratPripadDleCislaRozhodnuti.", NameOf(DpnVratPripadDleCislaRozhodnuti_CSSZ))
            End If
        Catch ex As Exception
            ' Exceptions are both logged and written to the answer file, so the external reader of
            ' Answer.tmp still sees a failure message.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(DpnVratPripadDleCislaRozhodnuti_CSSZ))
        Finally
            ' Close may throw when the channel is faulted, for example after a failed call. Abort
            ' then tears it down without the graceful shutdown, so the client is always released.
            Try
                WS_c.Close()
            Catch
                WS_c.Abort()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets every input field to an empty string. As a result, Je_Text checks skip them and
    ''' BezPodani maps to neither "0" nor "1", so BezPodani is left out of the request.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnVratPripadDleCislaRozhodnuti(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti)
        With outDpnVratPripadDleCislaRozhodnuti
            .CertSn = ""
            .SuklSn = ""
            .VerzeSluzby = ""
            .DuvodUcel = ""
            .Popis = ""
            .IcpE = ""
            .CisloRozh = ""
            .PriJmeLek = ""
            .NazOrd = ""
            .Ico = ""
            .VarSym = ""
            .CisCer = ""
            .IdDatSchr = ""
            .BezPodani = ""
        End With
    End Sub

    ''' <summary>
    ''' Fills the record with sample query data for testing. Returns False if the header fill fails
    ''' or an exception occurs, and True otherwise. The record is always reset first, so fields the
    ''' header step does not set stay empty.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnVratPripadDleCislaRozhodnuti(ByRef outDpnVratPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti) As Boolean
        Vzorove_Naplneni_DpnVratPripadDleCislaRozhodnuti = True
        Try
            ' VZOROVÁ NASTAVENÍ
            Vynulovani_DpnVratPripadDleCislaRozhodnuti(outDpnVratPripadDleCislaRozhodnuti)
            With outDpnVratPripadDleCislaRozhodnuti
                ' Pečeť
                Dim DicHodnoty As String = ""
                ' Hlavicka_Dpn receives the header-related fields and an extra string. Its Boolean
                ' result decides whether the sample decision number and flags are set at all.
                If ClassFce.Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, .PriJmeLek, .VerzeSluzby, .VarSym, .IdDatSchr, DicHodnoty) Then
                    ' Each assignment to CisloRozh replaces the previous one, so the value that
                    ' stays is the last one in the branch taken. Which branch runs depends on
                    ' GlobalParamsUniq.VratPripadDleCr.
                    If GlobalParamsUniq.VratPripadDleCr Then
                        .CisloRozh = "102609902001023896"
                        .CisloRozh = "102609902001026935"
                        .CisloRozh = "102609902001025063"
                        .CisloRozh = "951969032006010004"
                        .CisloRozh = "107067292009300052"
                    Else
                        .CisloRozh = "102609902001023896"
                        .CisloRozh = "102609902001026935"
                        .CisloRozh = "102609902001025063"
                        .CisloRozh = "771075745432112345"
                        .CisloRozh = "104250232004177637"
                        .CisloRozh = "103991782003020001"
                        .CisloRozh = "107067292009300052"
                    End If
                    .Popis = "QuadeDex;Medical;10.20/2025"
                    ' "0" makes the request send BezPodani explicitly as False.
                    .BezPodani = "0"
                Else
                    Vzorove_Naplneni_DpnVratPripadDleCislaRozhodnuti = False
                End If
            End With
        Catch ex As Exception
            ' The exception message is shown in a message box only in debug mode; otherwise the
            ' only sign of failure is the False result.
            If GlobalParams.HlaAll Then
                MsgBox(ex.Message)
            End If
            Vzorove_Naplneni_DpnVratPripadDleCislaRozhodnuti = False
        End Try
    End Function
#End Region

End Class
End Namespace
