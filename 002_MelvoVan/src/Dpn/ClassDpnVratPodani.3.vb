' Builds a request to a SOAP service that returns the filings of one case, sends it over a
' certificate-authenticated channel, and saves or shows the answer. Fill_IkreDpnVratPodaniPripadu
' turns the flat TypDpnVratPodani input into the typed request: positional "1" flags become enum
' arrays, and numeric codes become sort settings. DpnVratPodaniPripadu_CSSZ forces TLS 1.2 and
' selects the client certificate by serial number. It then calls Fill, sends the request, and
' writes the response to Answer.tmp. When GlobalParams.HlaAll is set, it also builds a readable
' text report for a form. Failures are reported through Zapis_Chyby_do_Answer_TMP instead of being
' thrown to the caller.
Imports MelvoVan.DpnVratPodani
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.ServiceModel

Imports System.Web
Imports System.Web.HttpUtility
Imports RestSharp
Imports RestSharp.Serialization.Json
Imports RestSharp.Serializers
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports NLog

Namespace Dpn

Partial Public Class ClassDpnVratPodani

    ''' <summary>
    ''' Converts the input record into the service request, or returns Nothing after reporting any
    ''' exception. The input is passed ByRef but is only read here, never changed.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratPodaniPripadu(ByRef outDpnVratPodani As ClassDpnVratPodani.TypDpnVratPodani) _
        As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduType
        'Použitím zde definovaných structure definujeme structure pro výstup 
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim nt As Integer = 0
        ' xx is the write index into whichever output array is being filled. It is reset to -1
        ' before each fill so the first selected item lands at index 0.
        Dim xx As Integer = -1
        Dim SluzbaVystup As New MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduType()
        Try
            With SluzbaVystup
                .verzeSluzby = outDpnVratPodani.VerzeSluzby

                .PozadavekHlavicka = New MelvoVan.DpnVratPodani.IkreDpnPozadavekHlavickaType()
                With .PozadavekHlavicka
                    ' The service code is a fixed constant and does not come from the input.
                    .KodSluzby = "IkreDpnVratPodaniPripadu"
                    .PozadavekInfo = New MelvoVan.DpnVratPodani.PozadavekInfoType()
                    With .PozadavekInfo
                        ' The current local time is formatted with the round-trip "o" pattern and
                        ' parsed back, so the field receives a Date value.
                        .Cas = CDate(Now.ToString("o"))
                        ' Optional header fields are assigned only when Je_Text accepts the input.
                        ' Otherwise they keep their default value.
                        If Je_Text(outDpnVratPodani.DuvodUcel) Then .DuvodUcel = outDpnVratPodani.DuvodUcel
                        If Je_Text(outDpnVratPodani.Popis) Then .Popis = outDpnVratPodani.Popis
                        ' Both the input channel and the requested output channel are always B2B.
                        .VstupniKanalId = KanalIdType.B2B
                        .PozadovanyVystupniKanalId = KanalIdType.B2B
                    End With

                    .KlientInfo = New MelvoVan.DpnVratPodani.KlientInfoType()
                    With .KlientInfo
                        .TypKlienta = TypKlientaType.PZS
                        ' The same IcpE value also goes into PozadavekData.Icpe below. That field
                        ' is set even when IcpE is empty.
                        If Je_Text(outDpnVratPodani.IcpE) Then .KlientId = outDpnVratPodani.IcpE

                        .OrganizaceInfo = New MelvoVan.DpnVratPodani.KlientInfoTypeOrganizaceInfo()
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratPodani.NazOrd) Then .NazevOrganizace = outDpnVratPodani.NazOrd
                            If Je_Text(outDpnVratPodani.Ico) Then .ICO = outDpnVratPodani.Ico
                        End With
                    End With
                End With

                .PozadavekData = New MelvoVan.DpnVratPodani.IkrDpnVratPodaniPripaduVstupDataType()
                With .PozadavekData
                    ' CisloRozhodnuti is copied without any Je_Text check, so an empty value is
                    ' sent as it is.
                    .CisloRozhodnuti = outDpnVratPodani.CisloRozhodnuti
                    .Icpe = outDpnVratPodani.IcpE

                    ' TypPodani in the input is read as eight positional flags, indexes 0 to 7.
                    ' Only the exact string "1" counts as selected. This first pass only counts,
                    ' so that the output array can be sized exactly in the second pass.
                    For nt = 0 To 7
                        If outDpnVratPodani.TypPodani(nt) = "1" Then j += 1
                    Next
                    xx = -1
                    ' With no flags set, .TypPodani stays Nothing. The report below then shows
                    ' this as "všechny".
                    If j > 0 Then
                        ReDim .TypPodani(j - 1)
                        For nt = 0 To 7
                            If outDpnVratPodani.TypPodani(nt) = "1" Then
                                xx = xx + 1
                                .TypPodani(xx) = New MelvoVan.DpnVratPodani.TypPodaniDpnType()
                                ' The mapping is by position, so the input layout must follow this
                                ' order: 0 is RDPN1, 1 is RDPN3, 2 is PTDPN, 3 is HOL, 4 is
                                ' ZOLUSU, 5 is ZOLUSOU, 6 is ZUSPVY, 7 is ZPNPUS. Example: flags
                                ' "1","0","1","0","0","0","0","0" give j=2 and the array {RDPN1,
                                ' PTDPN}.
                                Select Case nt
                                    Case 0
                                        .TypPodani(xx) = TypPodaniDpnType.RDPN1
                                    Case 1
                                        .TypPodani(xx) = TypPodaniDpnType.RDPN3
                                    Case 2
                                        .TypPodani(xx) = TypPodaniDpnType.PTDPN
                                    Case 3
                                        .TypPodani(xx) = TypPodaniDpnType.HOL
                                    Case 4
                                        .TypPodani(xx) = TypPodaniDpnType.ZOLUSU
                                    Case 5
                                        .TypPodani(xx) = TypPodaniDpnType.ZOLUSOU
                                    Case 6
                                        .TypPodani(xx) = TypPodaniDpnType.ZUSPVY
                                    Case 7
                                        .TypPodani(xx) = TypPodaniDpnType.ZPNPUS
                                End Select
                            End If
                        Next
                    End If

                    ' Paging is fixed to start at record 1 with a count of 1000000. Neither value
                    ' is taken from the input.
                    .Strankovani = New StrankovaniType()
                    With .Strankovani
                        .Start = "1"
                        .Pocet = "1000000"
                        .Trideni = New TrideniType()
                        With .Trideni
                            'EncryptID     "IdPodani"
                            'TypPodani     "TypPodani"
                            'CisloRozhodnuti "CisloRozhodnuti"
                            'RodneCislo    "RodneCislo"
                            'Jmeno "Jmeno"
                            'Prijmeni      "Prijmeni"
                            'StavPodani    "StavPodani"
                            'DatumVystaveni "DatumVystaveni"
                            'DatumPrijeti  "DatumPrijeti"
                            Select Case outDpnVratPodani.Strankovani.Trideni.Atribut
                                ' The input sort code is a digit string from "1" to "9", and each
                                ' code is replaced by the attribute name the service expects.
                                ' Example: code "6" becomes "Prijmeni".
                                Case "1"
                                    .Atribut = "IdPodani"
                                Case "2"
                                    .Atribut = "TypPodani"
                                Case "3"
                                    .Atribut = "CisloRozhodnuti"
                                Case "4"
                                    .Atribut = "RodneCislo"
                                Case "5"
                                    .Atribut = "Jmeno"
                                Case "6"
                                    .Atribut = "Prijmeni"
                                Case "7"
                                    .Atribut = "StavPodani"
                                Case "8"
                                    .Atribut = "DatumVystaveni"
                                Case "9"
                                    .Atribut = "DatumPrijeti"
                                Case Else
                                    ' Any other code, including an empty or missing one, sorts by
                                    ' DatumVystaveni.
                                    .Atribut = "DatumVystaveni"

                            End Select

                            ' Only the exact value "1" gives ascending order. "0", any other text,
                            ' and empty input all give descending (False).
                            If Je_Text(outDpnVratPodani.Strankovani.Trideni.Vzestupne) Then
                                If outDpnVratPodani.Strankovani.Trideni.Vzestupne = "0" Then
                                    .Vzestupne = False
                                ElseIf outDpnVratPodani.Strankovani.Trideni.Vzestupne = "1" Then
                                    .Vzestupne = True
                                Else
                                    .Vzestupne = False
                                End If
                            Else
                                .Vzestupne = False
                            End If

                        End With
                    End With

                    ' SpravcePojisteni is handled with the same count-then-fill pattern, over six
                    ' positional flags, indexes 0 to 5.
                    For nt = 0 To 5
                        If outDpnVratPodani.SpravcePojisteni(nt) = "1" Then k = k + 1
                    Next

                    xx = -1
                    ' With no flags set, .SpravcePojisteni stays Nothing. The report then shows
                    ' this as "všechny".
                    If k > 0 Then
                        ReDim .SpravcePojisteni(k - 1)
                        For nt = 0 To 5
                            If outDpnVratPodani.SpravcePojisteni(nt) = "1" Then
                                xx = xx + 1
                                .SpravcePojisteni(xx) = New MelvoVan.DpnVratPodani.SpravcePojisteniType()
                                ' Positions 0 to 4 map to Item101 to Item105, and position 5 maps
                                ' to Item199. Example: flags "0","1","0","0","0","1" give k=2 and
                                ' the array {Item102, Item199}.
                                Select Case nt
                                    Case 0
                                        .SpravcePojisteni(xx) = SpravcePojisteniType.Item101
                                    Case 1
                                        .SpravcePojisteni(xx) = SpravcePojisteniType.Item102
                                    Case 2
                                        .SpravcePojisteni(xx) = SpravcePojisteniType.Item103
                                    Case 3
                                        .SpravcePojisteni(xx) = SpravcePojisteniType.Item104
                                    Case 4
                                        .SpravcePojisteni(xx) = SpravcePojisteniType.Item105
                                    Case 5
                                        .SpravcePojisteni(xx) = SpravcePojisteniType.Item199
                                End Select
                            End If
                        Next
                    End If

                End With
            End With
            Return SluzbaVystup
        Catch ex As Exception
            ' A failure is recorded under this method's name, and Nothing is returned. The caller
            ' checks for Nothing before calling the service.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratPodaniPripadu")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Performs the complete service call for one input record. Results and errors are written out
    ''' rather than returned, and the client is closed in every case.
    ''' </summary>
    Private Shared Sub DpnVratPodaniPripadu_CSSZ(ByRef outDpnVratPodani As ClassDpnVratPodani.TypDpnVratPodani)
        Dim serial As String = Nothing

        Dim InOut As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduType
        Dim CSSZClient As New MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1Client()
        Dim SluzbaVystup As MelvoVan.DpnVratPodani.IkreDpnVratPodaniOdpovedType = Nothing

        ' This sets the protocol for the whole process, not only for this client. It must run
        ' before the first request is sent.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' _rtfBackColor is a shared field. It is set here and later passed to ShowFormRtbTest
            ' as the report's background colour.
            _rtfBackColor = Color.MistyRose
            serial = outDpnVratPodani.SuklSn
            ' The client certificate is looked up by serial number in the current user's personal
            ' store. An exception raised by the lookup is caught by the Catch below.
            CSSZClient.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, serial)
            InOut = Fill_IkreDpnVratPodaniPripadu(outDpnVratPodani)
            ' Nothing means Fill has already reported its own error. This branch adds a second
            ' message under this method's name.
            If Not IsNothing(InOut) Then
                ' This is a synchronous call, so the method blocks until the service responds or
                ' the call fails.
                SluzbaVystup = CSSZClient.IkreDpnVratPodaniPripadu(InOut)

                If Not IsNothing(SluzbaVystup) Then
                    With SluzbaVystup
                        ' A response counts as usable only when all four parts are present: the
                        ' header, the application status, the header info, and its Status.
                        ' Otherwise the "no response" message is written instead.
                        If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                            'Zápis do Answer.tmp
                            Using ssw As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                                ' The second argument of the StreamWriter is False, so Answer.tmp
                                ' in GCestaTemp is overwritten on each call, using the system
                                ' default encoding.
                                Zapis_GcFileAnswerTmp("DpnVratPodaniPripadu_CSSZ", SluzbaVystup, ssw)
                                ssw.Close()
                            End Using

                            ' Answer.tmp has already been written at this point. HlaAll only
                            ' controls whether the readable report is built and shown.
                            If GlobalParams.HlaAll Then
                                Dim TextSoubor As String = ""
                                ' TextSoubor collects the report text. RtbStr returns the text
                                ' with one more labelled line added, so each call's result is
                                ' assigned back to TextSoubor.
                                Pis_Vysledky_FrmRtb(TextSoubor, SluzbaVystup.OdpovedHlavicka, SluzbaVystup.AplikacniStatus)
                                Pis_PozadavekHlavicka_FrmRtb(TextSoubor, InOut.verzeSluzby, outDpnVratPodani.SuklSn, InOut.PozadavekHlavicka)
                                With InOut
                                    If Not IsNothing(.PozadavekData) Then
                                        With .PozadavekData
                                            TextSoubor = RtbStr(TextSoubor, "Číslo rozhodnutí", .CisloRozhodnuti)
                                            TextSoubor = RtbStr(TextSoubor, "IČPE", .Icpe)
                                            ' The report shows the request as it was actually
                                            ' sent, not the raw input, so any codes that defaulted
                                            ' appear with their final values.
                                            If Not IsNothing(.TypPodani) Then
                                                For nt As Integer = 0 To .TypPodani.Length - 1
                                                    If Not IsNothing(.TypPodani(nt)) Then
                                                        Select Case .TypPodani(nt)
                                                            Case TypPodaniDpnType.RDPN1
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "RDPN1")
                                                            Case TypPodaniDpnType.RDPN3
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "RDPN3")
                                                            Case TypPodaniDpnType.PTDPN
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "PTDPN")
                                                            Case TypPodaniDpnType.HOL
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "HOL")
                                                            Case TypPodaniDpnType.ZOLUSU
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "ZOLUSU")
                                                            Case TypPodaniDpnType.ZOLUSOU
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "ZOLUSOU")
                                                            Case TypPodaniDpnType.ZUSPVY
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "ZUSPVY")
                                                            Case TypPodaniDpnType.ZPNPUS
                                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "ZPNPUS")
                                                        End Select
                                                    End If
                                                Next
                                            Else
                                                ' A Nothing array means no filing type was selected,
                                                ' and this is shown as "všechny".
                                                TextSoubor = RtbStr(TextSoubor, "Typ podání", "všechny")
                                            End If

                                            If Not IsNothing(.Strankovani) Then
                                                With .Strankovani
                                                    TextSoubor = RtbStr(TextSoubor, "Stránkování start", .Start)
                                                    TextSoubor = RtbStr(TextSoubor, "Stránkování počet", .Pocet)
                                                    If Not IsNothing(.Trideni) Then
                                                        With .Trideni
                                                            TextSoubor = RtbStr(TextSoubor, "Třídění atribut", .Atribut)
                                                            ' Vzestupne is a Boolean here and is passed to
                                                            ' RtbStr directly.
                                                            TextSoubor = RtbStr(TextSoubor, "Třídění vzestupně", .Vzestupne)
                                                        End With
                                                    Else
                                                        TextSoubor = RtbStr(TextSoubor, "Třídění atribut", "není specifikováno")
                                                        TextSoubor = RtbStr(TextSoubor, "Třídění vzestupně", "není specifikováno")
                                                    End If
                                                End With
                                            Else
                                                TextSoubor = RtbStr(TextSoubor, "Stránkování start", "není specifikováno")
                                                TextSoubor = RtbStr(TextSoubor, "Stránkování počet", "není specifikováno")
                                                TextSoubor = RtbStr(TextSoubor, "Třídění atribut", "není specifikováno")
                                                TextSoubor = RtbStr(TextSoubor, "Třídění vzestupně", "není specifikováno")
                                            End If

                                            If Not IsNothing(.SpravcePojisteni) Then
                                                For nt As Integer = 0 To .SpravcePojisteni.Length - 1
                                                    If Not IsNothing(.SpravcePojisteni(nt)) Then
                                                        ' Each administrator enum is printed as its numeric
                                                        ' code, for example Item105 is printed as "105".
                                                        Select Case .SpravcePojisteni(nt)
                                                            Case SpravcePojisteniType.Item101
                                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "101")
                                                            Case SpravcePojisteniType.Item102
                                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "102")
                                                            Case SpravcePojisteniType.Item103
                                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "103")
                                                            Case SpravcePojisteniType.Item104
                                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "104")
                                                            Case SpravcePojisteniType.Item105
                                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "105")
                                                            Case SpravcePojisteniType.Item199
                                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "199")
                                                        End Select
                                                    End If
                                                Next
                                            Else
                                                TextSoubor = RtbStr(TextSoubor, "Správce pojištění", "všechny")
                                            End If
                                        End With
                                    End If
                                End With

                                ' The full service response is added to the report text before the
                                ' report is shown.
                                Zapis_FrmRtb(TextSoubor, SluzbaVystup)
                                ShowFormRtbTest("vrať podání případu ...", TextSoubor, _rtfBackColor)
                            End If
                        Else
                            ' This message covers a response that arrived but is missing part of
                            ' its header or status.
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPodaniPripadu_CSSZ")
                        End If
                    End With
                Else
                    ' This message covers a call that returned Nothing at all.
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPodaniPripadu_CSSZ")
                End If

            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratPodaniPripadu.", "DpnVratPodaniPripadu_CSSZ")
            End If

        Catch ex As Exception
            ' An exception is logged with its full details through NLog, while only its message
            ' goes to Zapis_Chyby_do_Answer_TMP.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPodaniPripadu_CSSZ")
        Finally
            Try
                ' A faulted WCF channel cannot be closed normally, so it is aborted instead.
                If CSSZClient.State = CommunicationState.Faulted Then
                    CSSZClient.Abort()
                Else
                    CSSZClient.Close()
                End If
            Catch
                ' If Close itself throws, Abort makes sure the channel's resources are still
                ' released and the exception does not escape Finally.
                CSSZClient.Abort()
            End Try
        End Try
    End Sub
End Class

End Namespace
