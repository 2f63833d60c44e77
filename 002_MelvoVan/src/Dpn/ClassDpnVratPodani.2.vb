' Builds a request to the ČSSZ web service that returns submissions for a given IČPE, sends it
' through a WCF client authenticated by a client certificate, and records the outcome in
' Answer.tmp. DpnVratPodaniDleIcpe_CSSZ selects the certificate and calls
' Fill_IkreDpnVratPodaniDleIcpe to turn the flat string fields of TypDpnVratPodani into the typed
' request. It then calls the service and writes the response to Answer.tmp. When the shared HlaAll
' flag is set, it also shows both the request and the response in a rich text form. Every failure
' path ends in Zapis_Chyby_do_Answer_TMP, so callers read the result from that file, not from a
' return value.
Imports System.Security.Cryptography.X509Certificates
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams

Namespace Dpn
Partial Public Class ClassDpnVratPodani

    ''' <summary>
    ''' Reads outDpnVratPodani and copies it into a new request object; the shown code never writes
    ''' back through the ByRef parameter. Optional text fields are set only when Je_Text accepts
    ''' them, so empty inputs stay unset rather than being sent as empty strings. Any exception is
    ''' written to Answer.tmp and the function returns Nothing, which the caller checks before
    ''' sending.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratPodaniDleIcpe(ByRef outDpnVratPodani As TypDpnVratPodani) As DpnVratPodani.IkreDpnVratPodaniDleIcpeType
        '--------------------------------------------------
        'Naplnění vstupní struktury, odesíláno do ČSSZ
        '--------------------------------------------------
        Dim XType As Integer = 0
        ' Number of insurance-administrator flags set to "1". It sizes the SpravcePojisteni array,
        ' the same way XType sizes TypPodani.
        Dim XSpravcePojisteni As Integer = 0
        ' Write position in the compacted output arrays. It is reset to -1 before each fill pass,
        ' so the first selected item lands at index 0.
        Dim Idx As Integer = -1

        Dim v_IkreDpnVratPodaniDleIcpe As New DpnVratPodani.IkreDpnVratPodaniDleIcpeType                     ' The document class.

        Try
            With v_IkreDpnVratPodaniDleIcpe
                .verzeSluzby = outDpnVratPodani.VerzeSluzby

                .PozadavekHlavicka = New DpnVratPodani.IkreDpnPozadavekHlavickaType

                With .PozadavekHlavicka
                    ' The operation code is a constant that names this service call.
                    .KodSluzby = "IkreDpnVratPodaniDleIcpe"

                    .PozadavekInfo = New DpnVratPodani.PozadavekInfoType

                    With .PozadavekInfo
                        ' The timestamp is the current time, formatted as an ISO 8601 round-trip
                        ' string and converted back with CDate. It therefore relies on CDate
                        ' accepting that format under the current culture.
                        .Cas = CDate(Now.ToString("o"))
                        If Je_Text(outDpnVratPodani.DuvodUcel) = True Then .DuvodUcel = outDpnVratPodani.DuvodUcel
                        If Je_Text(outDpnVratPodani.Popis) = True Then .Popis = outDpnVratPodani.Popis
                        ' Both the input channel and the requested output channel are fixed to
                        ' B2B, whatever the input holds.
                        .VstupniKanalId = DpnVratPodani.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnVratPodani.KanalIdType.B2B
                    End With

                    .KlientInfo = New DpnVratPodani.KlientInfoType
                    With .KlientInfo
                        ' The client type is always PZS, and the client id is the same IČPE that
                        ' is sent again in PozadavekData.
                        .TypKlienta = DpnVratPodani.TypKlientaType.PZS
                        If Je_Text(outDpnVratPodani.IcpE) = True Then .KlientId = outDpnVratPodani.IcpE
                        .OrganizaceInfo = New DpnVratPodani.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratPodani.NazOrd) = True Then .NazevOrganizace = outDpnVratPodani.NazOrd
                            If Je_Text(outDpnVratPodani.Ico) = True Then .ICO = outDpnVratPodani.Ico
                        End With
                    End With
                End With

                .PozadavekData = New DpnVratPodani.IkrDpnVratPodaniDleIcpeVstupDataType
                With .PozadavekData
                    ' Unlike the header copy above, Icpe is assigned here without a Je_Text check,
                    ' so an empty value is still sent.
                    .Icpe = outDpnVratPodani.IcpE
                    ' BezPripadu is tri-state. Empty input leaves Specified False, so the element
                    ' is omitted. "1" sends True. "0" or any other text, for example "x", sends
                    ' False with Specified True.
                    If Je_Text(outDpnVratPodani.BezPripadu) = True Then
                        .BezPripaduSpecified = True
                        If outDpnVratPodani.BezPripadu = "0" Then
                            .BezPripadu = False
                        Else
                            If outDpnVratPodani.BezPripadu = "1" Then
                                .BezPripadu = True
                            Else
                                .BezPripadu = False
                            End If
                        End If
                    Else
                        .BezPripaduSpecified = False
                    End If

                    ' TypPodani is read as eight "1"/"0" flags. The first pass only counts them so
                    ' the array can be sized exactly. For example, flags 1,0,1,0,0,0,0,0 give
                    ' XType = 2 and an array holding RDPN1 and PTDPN in that order. The input
                    ' needs at least eight elements, otherwise the exception makes the function
                    ' return Nothing.
                    For n As Integer = 0 To 7
                        If outDpnVratPodani.TypPodani(n) = "1" Then XType += 1
                    Next
                    Idx = -1
                    ' With no flag set, .TypPodani stays Nothing. The display code below reports
                    ' that case as all submission types.
                    If XType > 0 Then
                        ReDim .TypPodani(XType - 1)
                        For n As Integer = 0 To 7
                            If outDpnVratPodani.TypPodani(n) = "1" Then
                                Idx += 1
                                .TypPodani(Idx) = Nothing
                                ' The flag position decides the enum value, so the result array
                                ' keeps the flag order: position 0 is RDPN1 and position 7 is
                                ' ZPNPUS.
                                Select Case n
                                    Case 0 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.RDPN1
                                    Case 1 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.RDPN3
                                    Case 2 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.PTDPN
                                    Case 3 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.HOL
                                    Case 4 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.ZOLUSU
                                    Case 5 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.ZOLUSOU
                                    Case 6 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.ZUSPVY
                                    Case 7 : .TypPodani(Idx) = DpnVratPodani.TypPodaniDpnType.ZPNPUS
                                End Select
                            End If
                        Next
                    End If

                    .Strankovani = New DpnVratPodani.StrankovaniType
                    With .Strankovani
                        ' Paging is fixed to start 1 and a count of 1000000, both as strings, so
                        ' the whole result is requested as one page. From the input's Strankovani,
                        ' only Trideni is read.
                        .Start = "1"
                        .Pocet = "1000000"
                        .Trideni = New DpnVratPodani.TrideniType

                        With .Trideni

                            ' Sort codes "1" to "9" map to attribute names. Any other value,
                            ' including an empty string, falls back to DatumVystaveni.
                            Select Case outDpnVratPodani.Strankovani.Trideni.Atribut
                                Case "1" : .Atribut = "IdPodani"
                                Case "2" : .Atribut = "TypPodani"
                                Case "3" : .Atribut = "CisloRozhodnuti"
                                Case "4" : .Atribut = "RodneCislo"
                                Case "5" : .Atribut = "Jmeno"
                                Case "6" : .Atribut = "Prijmeni"
                                Case "7" : .Atribut = "StavPodani"
                                Case "8" : .Atribut = "DatumVystaveni"
                                Case "9" : .Atribut = "DatumPrijeti"
                                Case Else
                                    .Atribut = "DatumVystaveni"
                            End Select

                            ' The sort direction is always set. Only "1" gives ascending; empty,
                            ' "0" or any other text gives descending (False).
                            If Je_Text(outDpnVratPodani.Strankovani.Trideni.Vzestupne) = True Then
                                If outDpnVratPodani.Strankovani.Trideni.Vzestupne = "0" Then
                                    .Vzestupne = False
                                Else
                                    If outDpnVratPodani.Strankovani.Trideni.Vzestupne = "1" Then
                                        .Vzestupne = True
                                    Else
                                        .Vzestupne = False
                                    End If
                                End If
                            Else
                                .Vzestupne = False
                            End If
                        End With
                    End With

                    ' The same two-pass scheme is used for six administrator flags, mapped in
                    ' order to 101–105 and then 199. For example, flags 0,1,0,0,0,1 give
                    ' XSpravcePojisteni = 2 and the array [Item102, Item199].
                    For m As Integer = 0 To 5
                        If outDpnVratPodani.SpravcePojisteni(m) = "1" Then XSpravcePojisteni += 1
                    Next
                    Idx = -1
                    ' With no administrator flag set, the array stays Nothing, and the display
                    ' shows it as all administrators.
                    If XSpravcePojisteni > 0 Then
                        ReDim .SpravcePojisteni(XSpravcePojisteni - 1)
                        For m As Integer = 0 To 5
                            If outDpnVratPodani.SpravcePojisteni(m) = "1" Then
                                Idx += 1
                                .SpravcePojisteni(Idx) = Nothing
                                Select Case m
                                    Case 0 : .SpravcePojisteni(Idx) = DpnVratPodani.SpravcePojisteniType.Item101
                                    Case 1 : .SpravcePojisteni(Idx) = DpnVratPodani.SpravcePojisteniType.Item102
                                    Case 2 : .SpravcePojisteni(Idx) = DpnVratPodani.SpravcePojisteniType.Item103
                                    Case 3 : .SpravcePojisteni(Idx) = DpnVratPodani.SpravcePojisteniType.Item104
                                    Case 4 : .SpravcePojisteni(Idx) = DpnVratPodani.SpravcePojisteniType.Item105
                                    Case 5 : .SpravcePojisteni(Idx) = DpnVratPodani.SpravcePojisteniType.Item199
                                End Select
                            End If
                        Next
                    End If

                End With
            End With
            Return v_IkreDpnVratPodaniDleIcpe
        Catch ex As Exception
            ' The error is recorded in Answer.tmp with this function's name. The Nothing return
            ' tells DpnVratPodaniDleIcpe_CSSZ not to call the service.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratPodaniDleIcpe")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs one complete request/response cycle. Its outcome is a rewritten Answer.tmp, or an error
    ''' entry in it, plus an optional on-screen report; no value is returned to the caller.
    ''' </summary>
    Private Shared Sub DpnVratPodaniDleIcpe_CSSZ(ByRef outDpnVratPodani As TypDpnVratPodani)
        Dim v_IkreDpnVratPodaniDleIcpe As DpnVratPodani.IkreDpnVratPodaniDleIcpeType
        ' The client is created outside the Try so that the Finally block can always close or
        ' abort it.
        Dim port As New DpnVratPodani.IkreDpnVratPodaniPortTypev1Client
        Dim Odpoved As DpnVratPodani.IkreDpnVratPodaniOdpovedType = Nothing

        ' Setting ServicePointManager to TLS 1.2 changes the protocol for the whole process, not
        ' only for this client, and it must be set before the call is made.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' Shared background colour for the result form shown at the end.
            _rtfBackColor = System.Drawing.Color.MistyRose
            Dim TmpSerial As String = outDpnVratPodani.SuklSn
            ' The certificate is looked up in the current user's personal store by the serial
            ' number held in SuklSn. If no match is found, SetCertificate throws, and the Catch
            ' below records the error.
            port.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, TmpSerial)

            v_IkreDpnVratPodaniDleIcpe = Fill_IkreDpnVratPodaniDleIcpe(outDpnVratPodani)

            If Not IsNothing(v_IkreDpnVratPodaniDleIcpe) Then
                ' Synchronous call to the service. Faults and transport errors propagate to the
                ' Catch.
                Odpoved = port.IkreDpnVratPodaniDleIcpe(v_IkreDpnVratPodaniDleIcpe)

                If Not IsNothing(Odpoved) Then
                    With Odpoved
                        ' The response counts as valid only if the header, the application status,
                        ' the response info and its status are all present. Otherwise it is
                        ' reported as if no answer had arrived.
                        If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso
                           Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                            ' Answer.tmp in GCestaTemp is overwritten, not appended to, using the
                            ' system default encoding.
                            Using writer As New IO.StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                Call Zapis_GcFileAnswerTmp("DpnVratPodaniDleIcpe_CSSZ", Odpoved, writer)
                                writer.Close()
                            End Using

                            ' HlaAll is a shared switch. When it is off, the answer is only
                            ' written to the file and nothing is shown.
                            If HlaAll = True Then
                                ' Despite its name, RTBJmenoSouboru collects the report text. Each
                                ' RtbStr call returns the string extended by one labelled line, so
                                ' every result must be assigned back.
                                Dim RTBJmenoSouboru As String = ""
                                ' The report order is: response status first, then the request
                                ' header with the certificate serial, then the request data.
                                Call Pis_Vysledky_FrmRtb(RTBJmenoSouboru, .OdpovedHlavicka, .AplikacniStatus)
                                Call Pis_PozadavekHlavicka_FrmRtb(RTBJmenoSouboru, v_IkreDpnVratPodaniDleIcpe.verzeSluzby, outDpnVratPodani.SuklSn, v_IkreDpnVratPodaniDleIcpe.PozadavekHlavicka)
                                With v_IkreDpnVratPodaniDleIcpe
                                    If Not IsNothing(.PozadavekData) Then
                                        With .PozadavekData
                                            RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "IČPE", .Icpe)

                                            ' When BezPripadu was not specified, both lines show
                                            ' False, matching the omitted element.
                                            If .BezPripaduSpecified = True Then
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Bez případu spec", True)
                                                If .BezPripadu = True Then
                                                    RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Bez případu", True)
                                                Else
                                                    RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Bez případu", False)
                                                End If

                                            Else
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Bez případu spec", False)
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Bez případu", False)
                                            End If

                                            ' A Nothing array means no type filter was sent, which
                                            ' is why it is shown as "všechny".
                                            If Not IsNothing(.TypPodani) Then
                                                For m As Integer = 0 To .TypPodani.Length - 1
                                                    If Not IsNothing(.TypPodani(m)) Then
                                                        Select Case .TypPodani(m)
                                                            Case DpnVratPodani.TypPodaniDpnType.RDPN1 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "RDPN1")
                                                            Case DpnVratPodani.TypPodaniDpnType.RDPN3 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "RDPN3")
                                                            Case DpnVratPodani.TypPodaniDpnType.PTDPN : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "PTDPN")
                                                            Case DpnVratPodani.TypPodaniDpnType.HOL : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "HOL")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZOLUSU : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "ZOLUSU")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZOLUSOU : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "ZOLUSOU")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZUSPVY : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "ZUSPVY")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZPNPUS : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "ZPNPUS")
                                                        End Select
                                                    End If
                                                Next
                                            Else
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Typ podání", "všechny")
                                            End If

                                            ' Strankovani is always filled by
                                            ' Fill_IkreDpnVratPodaniDleIcpe, so the "není
                                            ' specifikováno" branches apply only to a request
                                            ' built some other way.
                                            If Not IsNothing(.Strankovani) Then
                                                With .Strankovani
                                                    RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Stránkování start", .Start)
                                                    RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Stránkování počet", .Pocet)

                                                    If Not IsNothing(.Trideni) Then
                                                        With .Trideni
                                                            RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Třídění atribut", .Atribut)
                                                            RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Třídění vzestupně", .Vzestupne)
                                                        End With
                                                    Else
                                                        RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Třídění atribut", "není specifikováno")
                                                        RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Třídění vzestupně", "není specifikováno")
                                                    End If

                                                End With
                                            Else
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Stránkování start", "není specifikováno")
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Stránkování počet", "není specifikováno")
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Třídění atribut", "není specifikováno")
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Třídění vzestupně", "není specifikováno")
                                            End If

                                            ' Each administrator is printed as its numeric code,
                                            ' in the same order as the request array.
                                            If Not IsNothing(.SpravcePojisteni) Then
                                                For n As Integer = 0 To .SpravcePojisteni.Length - 1
                                                    If Not IsNothing(.SpravcePojisteni(n)) Then

                                                        Select Case .SpravcePojisteni(n)
                                                            Case DpnVratPodani.SpravcePojisteniType.Item101 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "101")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item102 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "102")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item103 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "103")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item104 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "104")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item105 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "105")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item199 : RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "199")
                                                        End Select
                                                    End If
                                                Next
                                            Else
                                                RTBJmenoSouboru = RtbStr(RTBJmenoSouboru, "Správce pojištění", "všechny")
                                            End If

                                        End With
                                    End If
                                End With

                                ' The full response is appended after the request details, and
                                ' then the form is shown with the accumulated text.
                                Call Zapis_FrmRtb(RTBJmenoSouboru, Odpoved)
                                Call ShowFormRtbTest("vrať podání dle IČPE ...", RTBJmenoSouboru, _rtfBackColor)
                            End If
                        Else

                            '--------------------------------------------------
                            'Chyby jsou zapsány do Answer.tmp
                            '--------------------------------------------------
                            Call Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPodaniDleIcpe_CSSZ")
                        End If
                    End With
                Else

                    '--------------------------------------------------
                    'Chyby jsou zapsány do Answer.tmp
                    '--------------------------------------------------
                    Call Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPodaniDleIcpe_CSSZ")
                End If
            Else

                '--------------------------------------------------
                'Chyby jsou zapsány do Answer.tmp
                '--------------------------------------------------
                Call Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratPodaniDleIcpe.", "DpnVratPodaniDleIcpe_CSSZ")
            End If

        Catch ex As Exception

            '--------------------------------------------------
            'Chyby jsou zapsány do Answer.tmp
            '--------------------------------------------------
            Logger.Error(ex)
            ' Exceptions are both logged through NLog and written to Answer.tmp, so a caller that
            ' reads only the file still sees the failure.
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratPodaniDleIcpe_CSSZ")
        Finally
            ' A faulted WCF channel cannot be closed cleanly, so it is aborted. Close can itself
            ' throw, in which case Abort releases the channel instead.
            If port.State = System.ServiceModel.CommunicationState.Faulted Then
                port.Abort()
            Else
                Try
                    port.Close()
                Catch
                    port.Abort()
                End Try
            End If
        End Try

    End Sub
End Class
End Namespace
