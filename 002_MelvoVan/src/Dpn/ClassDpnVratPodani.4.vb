' Builds and sends the request that asks the ČSSZ service for the submissions recorded under one
' insured person's birth number, then writes the response to the answer file.
' DpnVratPodaniDleRc_CSSZ is the entry point. It sets up the WCF client with a certificate and has
' Fill_IkreDpnVratPodaniDleRc turn the caller's text-coded TypDpnVratPodani settings into the
' service's request type. It then calls the service and, on a complete response, writes Answer.tmp
' and can show a report of the request and the response. Failures at each stage go to
' Zapis_Chyby_do_Answer_TMP instead of propagating, and the Vychazky helpers write fixed sequences
' of fields to a StreamWriter regardless of which optional parts are present.
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports System.IO
Imports System.Net
Imports System.Text

Namespace Dpn
Partial Public Class ClassDpnVratPodani

#Region "DpnVratPodaniDleRc"

    ''' <summary>
    ''' naplní třídu IkreDpnVratPodaniDleRcType
    ''' </summary>
    ''' <param name="outDpnVratPodani"></param>
    ''' <returns></returns>
    Private Shared Function Fill_IkreDpnVratPodaniDleRc(ByRef outDpnVratPodani As TypDpnVratPodani) As DpnVratPodani.IkreDpnVratPodaniDleRcType
        ' Turns the caller's text-coded settings into the service request and returns Nothing if
        ' anything throws; the caller checks for that Nothing. j and k count the set flags for the
        ' two arrays, and pocet is the running write index into each array. pocet is reset to -1
        ' before each fill so that the first element lands at index 0.
        Dim i As Integer = 0, j As Integer = 0, k As Integer = 0, pocet As Integer = -1

        Dim iRc As New DpnVratPodani.IkreDpnVratPodaniDleRcType

        Try
            ' parametry služby
            With iRc
                .verzeSluzby = outDpnVratPodani.VerzeSluzby

                .PozadavekHlavicka = New DpnVratPodani.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratPodaniDleRc"

                    .PozadavekInfo = New DpnVratPodani.PozadavekInfoType
                    With .PozadavekInfo
                        ' The "o" round-trip format gives an ISO 8601 timestamp, and because Now
                        ' is local time it carries the local offset.
                        .Cas = Now.ToString("o")

                        ' Optional elements are set only when Je_Text accepts the value; otherwise
                        ' they stay unset in the request.
                        If Je_Text(outDpnVratPodani.DuvodUcel) Then .DuvodUcel = outDpnVratPodani.DuvodUcel      ' 0..1
                        If Je_Text(outDpnVratPodani.Popis) Then .Popis = outDpnVratPodani.Popis                 ' 0..1

                        ' Both channels are fixed to B2B and the client type to PZS; only the
                        ' identifiers below come from the caller.
                        .VstupniKanalId = DpnVratPodani.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnVratPodani.KanalIdType.B2B
                    End With

                    .KlientInfo = New DpnVratPodani.KlientInfoType
                    With .KlientInfo
                        .TypKlienta = DpnVratPodani.TypKlientaType.PZS
                        ' The client id reuses IcpE, the same value that is sent as Icpe in the
                        ' request data.
                        If Je_Text(outDpnVratPodani.IcpE) Then .KlientId = outDpnVratPodani.IcpE

                        .OrganizaceInfo = New DpnVratPodani.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratPodani.NazOrd) Then .NazevOrganizace = outDpnVratPodani.NazOrd
                            If Je_Text(outDpnVratPodani.Ico) Then .ICO = outDpnVratPodani.Ico
                        End With
                    End With
                End With

                .PozadavekData = New DpnVratPodani.IkrDpnVratPodaniDleRcVstupDataType
                With .PozadavekData
                    ' Icpe and RodneCislo are copied without a Je_Text check, so the request
                    ' always carries them, even when empty.
                    .Icpe = outDpnVratPodani.IcpE                   ' 1
                    .RodneCislo = outDpnVratPodani.Rc         ' 1
                    ' BezPripadu is a text flag. Empty leaves the element out through
                    ' BezPripaduSpecified = False, "1" sends True, and "0" or any other text is
                    ' sent as an explicit False.
                    If Je_Text(outDpnVratPodani.BezPripadu) Then ' 0..1
                        .BezPripaduSpecified = True
                        If outDpnVratPodani.BezPripadu = "0" Then       ' 0..1
                            .BezPripadu = False
                        ElseIf outDpnVratPodani.BezPripadu = "1" Then
                            .BezPripadu = True
                        Else
                            .BezPripadu = False
                        End If
                    Else
                        .BezPripaduSpecified = False
                    End If

                    ' The input TypPodani is read as eight positional flags, and each "1" selects
                    ' the type mapped to its index below. The array needs at least eight entries,
                    ' otherwise the index error is caught and Nothing is returned. Example: flags
                    ' "1","0","0","1","0","0","0","0" give j = 2 and a two-element array holding
                    ' RDPN1 then HOL, in index order.
                    For i = 0 To 7      ' kolik celkem prvků
                        If outDpnVratPodani.TypPodani(i) = "1" Then
                            j = j + 1
                        End If
                    Next

                    pocet = -1

                    ' When no flag is set the request array stays Nothing, and
                    ' DpnVratPodaniDleRc_CSSZ reports that as all types.
                    If j > 0 Then           ' 0 .. unbound ; pole
                        ReDim .TypPodani(j - 1)                ' 0..n
                        For i = 0 To 7      ' kolik celkem prvků
                            If outDpnVratPodani.TypPodani(i) = "1" Then
                                pocet = pocet + 1
                                .TypPodani(pocet) = New DpnVratPodani.TypPodaniDpnType

                                Select Case i
                                    Case 0 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.RDPN1
                                    Case 1 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.RDPN3
                                    Case 2 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.PTDPN
                                    Case 3 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.HOL
                                    Case 4 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.ZOLUSU
                                    Case 5 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.ZOLUSOU
                                    Case 6 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.ZUSPVY
                                    Case 7 : .TypPodani(pocet) = DpnVratPodani.TypPodaniDpnType.ZPNPUS
                                End Select
                            End If
                        Next
                    End If  ' If j > 0 Then

                    ' Paging is fixed at start 1 with a page size of 1000000, so the whole result
                    ' is asked for in one page, and only the sort comes from the caller. The input
                    ' Strankovani.Trideni must exist, otherwise the null access is caught and
                    ' Nothing is returned.
                    .Strankovani = New DpnVratPodani.StrankovaniType    ' 1
                    With .Strankovani
                        .Start = "1"
                        .Pocet = "1000000"
                        .Trideni = New DpnVratPodani.TrideniType
                        With .Trideni
                            ' Sort codes "1" to "9" pick the attribute name, and any other value,
                            ' empty included, falls back to DatumVystaveni, the same as code "8".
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
                                Case Else : .Atribut = "DatumVystaveni"
                            End Select

                            ' Ascending only for "1"; empty, "0" or any other text sorts
                            ' descending.
                            If Je_Text(outDpnVratPodani.Strankovani.Trideni.Vzestupne) Then
                                If outDpnVratPodani.Strankovani.Trideni.Vzestupne = "0" Then     ' 1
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

                    ' SpravcePojisteni works like TypPodani, with six positional flags mapped to
                    ' Item101 to Item105 and Item199. For example, flags at indexes 1 and 5 give k
                    ' = 2 and the array [Item102, Item199]. With no flag set the array stays
                    ' Nothing and the report shows all administrators.
                    For i = 0 To 5      ' kolik celkem prvků
                        If outDpnVratPodani.SpravcePojisteni(i) = "1" Then
                            k = k + 1
                        End If
                    Next

                    pocet = -1

                    If k > 0 Then       ' 0 .. unbound ; pole
                        ReDim .SpravcePojisteni(k - 1)             ' 1..n
                        For i = 0 To 5
                            If outDpnVratPodani.SpravcePojisteni(i) = "1" Then
                                pocet = pocet + 1
                                .SpravcePojisteni(pocet) = New DpnVratPodani.SpravcePojisteniType

                                Select Case i
                                    Case 0 : .SpravcePojisteni(pocet) = DpnVratPodani.SpravcePojisteniType.Item101
                                    Case 1 : .SpravcePojisteni(pocet) = DpnVratPodani.SpravcePojisteniType.Item102
                                    Case 2 : .SpravcePojisteni(pocet) = DpnVratPodani.SpravcePojisteniType.Item103
                                    Case 3 : .SpravcePojisteni(pocet) = DpnVratPodani.SpravcePojisteniType.Item104
                                    Case 4 : .SpravcePojisteni(pocet) = DpnVratPodani.SpravcePojisteniType.Item105
                                    Case 5 : .SpravcePojisteni(pocet) = DpnVratPodani.SpravcePojisteniType.Item199
                                End Select
                            End If
                        Next
                    End If  ' If k > 0 Then
                End With
            End With

            Return iRc

        Catch Exception As System.Exception
            ' Any failure while filling, such as a short flag array or a missing Trideni, is
            ' logged under this method's name and becomes Nothing for the caller.
            Zapis_Chyby_do_Answer_TMP(Exception.Message, "Fill_IkreDpnVratPodaniDleRc")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Dle požadavků na rodné číslo pojištěnce vrací základní stav všech podání
    ''' </summary>
    Private Shared Sub DpnVratPodaniDleRc_CSSZ(ByRef outDpnVratPodani As TypDpnVratPodani)
        ' The ByRef input is only read here. Results reach the caller through Answer.tmp written
        ' by Zapis_GcFileAnswerTmp, or through the error entries of Zapis_Chyby_do_Answer_TMP.
        ' suklSn is the serial number used to find the client certificate.
        Dim suklSn As String = Nothing  ' Cislo_Pecetidla_SN - mám odpovídající certifikát?
        Dim iRc As DpnVratPodani.IkreDpnVratPodaniDleRcType
        Dim cli As New DpnVratPodani.IkreDpnVratPodaniPortTypev1Client
        Dim aObd As DpnVratPodani.IkreDpnVratPodaniOdpovedType = Nothing

        ' The TLS 1.2 setting goes on the process-wide ServicePointManager, so it also applies to
        ' every later HTTPS connection in the process, not only to this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Try
            ' _rtfBackColor is shared state that later sets the background of the report window.
            _rtfBackColor = Color.MistyRose
            suklSn = outDpnVratPodani.SuklSn

            ' The certificate is looked up by serial number in the current user's personal store.
            ' A failed lookup throws, and the catch below logs and reports it.
            cli.ClientCredentials.ClientCertificate.SetCertificate(System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser, System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber, suklSn)
            ' A Nothing result means Fill_IkreDpnVratPodaniDleRc has already written its exception
            ' message, and a second, general message is added below.
            iRc = Fill_IkreDpnVratPodaniDleRc(outDpnVratPodani)
            If Not IsNothing(iRc) Then
                aObd = cli.IkreDpnVratPodaniDleRc(iRc)
                If Not IsNothing(aObd) Then
                    With aObd
                        ' All four response parts must be present before anything is written; a
                        ' response that lacks any of them is reported the same way as no response.
                        If Not IsNothing(.OdpovedHlavicka) AndAlso
                            Not IsNothing(.AplikacniStatus) AndAlso
                            Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso
                            Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then

                            ' O úspěšné akci vrací do file _Answer teprve až Kód 0 !!!!!
                            Using outputAnswer As StreamWriter = New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                                ' Answer.tmp in GCestaTemp is created fresh on each call (append
                                ' is False), which replaces earlier content, and it is written in
                                ' Encoding.Default.
                                Zapis_GcFileAnswerTmp("DpnVratPodaniDleRc_CSSZ", aObd, outputAnswer)
                                outputAnswer.Close()
                            End Using

                            ' The report is built only when GlobalParams.HlaAll is set, and it has
                            ' no effect on the answer file.
                            If GlobalParams.HlaAll Then
                                Dim textoutput As String = ""
                                Pis_Vysledky_FrmRtb(textoutput, aObd.OdpovedHlavicka, aObd.AplikacniStatus)
                                ' The report shows the response status first, then the request
                                ' header and data as actually sent, read back from iRc instead of
                                ' from the caller's input.
                                Pis_PozadavekHlavicka_FrmRtb(textoutput, iRc.verzeSluzby, outDpnVratPodani.SuklSn, iRc.PozadavekHlavicka)

                                With iRc
                                    If Not IsNothing(.PozadavekData) Then
                                        With .PozadavekData
                                            textoutput = RtbStr(textoutput, "IČPE", .Icpe)
                                            textoutput = RtbStr(textoutput, "Rodné číslo", .RodneCislo)
                                            ' An unspecified BezPripadu is shown as False on both
                                            ' lines, so an omitted flag and an explicit False
                                            ' differ only in the "spec" line.
                                            If .BezPripaduSpecified Then
                                                textoutput = RtbStr(textoutput, "Bez případu spec", True)
                                                If .BezPripadu Then
                                                    textoutput = RtbStr(textoutput, "Bez případu", True)
                                                Else
                                                    textoutput = RtbStr(textoutput, "Bez případu", False)
                                                End If
                                            Else
                                                textoutput = RtbStr(textoutput, "Bez případu spec", False)
                                                textoutput = RtbStr(textoutput, "Bez případu", False)
                                            End If

                                            ' A Nothing array means no type filter was sent, and
                                            ' it is shown as "všechny".
                                            If Not IsNothing(.TypPodani) Then
                                                For i As Integer = 0 To CInt(.TypPodani.Length - 1)
                                                    If Not IsNothing(.TypPodani(i)) Then
                                                        Select Case .TypPodani(i)
                                                            Case DpnVratPodani.TypPodaniDpnType.RDPN1 : textoutput = RtbStr(textoutput, "Typ podání", "RDPN1")
                                                            Case DpnVratPodani.TypPodaniDpnType.RDPN3 : textoutput = RtbStr(textoutput, "Typ podání", "RDPN3")
                                                            Case DpnVratPodani.TypPodaniDpnType.PTDPN : textoutput = RtbStr(textoutput, "Typ podání", "PTDPN")
                                                            Case DpnVratPodani.TypPodaniDpnType.HOL : textoutput = RtbStr(textoutput, "Typ podání", "HOL")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZOLUSU : textoutput = RtbStr(textoutput, "Typ podání", "ZOLUSU")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZOLUSOU : textoutput = RtbStr(textoutput, "Typ podání", "ZOLUSOU")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZUSPVY : textoutput = RtbStr(textoutput, "Typ podání", "ZUSPVY")
                                                            Case DpnVratPodani.TypPodaniDpnType.ZPNPUS : textoutput = RtbStr(textoutput, "Typ podání", "ZPNPUS")
                                                        End Select
                                                    End If
                                                Next
                                            Else
                                                textoutput = RtbStr(textoutput, "Typ podání", "všechny")
                                            End If

                                            ' Fill_IkreDpnVratPodaniDleRc always sets Strankovani
                                            ' and Trideni, so the "není specifikováno" branches
                                            ' only guard the report.
                                            If Not IsNothing(.Strankovani) Then
                                                With .Strankovani
                                                    textoutput = RtbStr(textoutput, "Stránkování start", .Start)
                                                    textoutput = RtbStr(textoutput, "Stránkování počet", .Pocet)
                                                    If Not IsNothing(.Trideni) Then
                                                        With .Trideni
                                                            textoutput = RtbStr(textoutput, "Třídění atribut", .Atribut)
                                                            textoutput = RtbStr(textoutput, "Třídění vzestupně", .Vzestupne)
                                                        End With
                                                    Else
                                                        textoutput = RtbStr(textoutput, "Třídění atribut", "není specifikováno")
                                                        textoutput = RtbStr(textoutput, "Třídění vzestupně", "není specifikováno")
                                                    End If
                                                End With
                                            Else
                                                textoutput = RtbStr(textoutput, "Stránkování start", "není specifikováno")
                                                textoutput = RtbStr(textoutput, "Stránkování počet", "není specifikováno")
                                                textoutput = RtbStr(textoutput, "Třídění atribut", "není specifikováno")
                                                textoutput = RtbStr(textoutput, "Třídění vzestupně", "není specifikováno")
                                            End If

                                            If Not IsNothing(.SpravcePojisteni) Then
                                                For i As Integer = 0 To CInt(.SpravcePojisteni.Length - 1)
                                                    If Not IsNothing(.SpravcePojisteni(i)) Then
                                                        Select Case .SpravcePojisteni(i)
                                                            Case DpnVratPodani.SpravcePojisteniType.Item101 : textoutput = RtbStr(textoutput, "Správce pojištění", "101")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item102 : textoutput = RtbStr(textoutput, "Správce pojištění", "102")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item103 : textoutput = RtbStr(textoutput, "Správce pojištění", "103")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item104 : textoutput = RtbStr(textoutput, "Správce pojištění", "104")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item105 : textoutput = RtbStr(textoutput, "Správce pojištění", "105")
                                                            Case DpnVratPodani.SpravcePojisteniType.Item199 : textoutput = RtbStr(textoutput, "Správce pojištění", "199")
                                                        End Select
                                                    End If
                                                Next
                                            Else
                                                textoutput = RtbStr(textoutput, "Správce pojištění", "všechny")
                                            End If
                                        End With
                                    End If
                                End With
                                Zapis_FrmRtb(textoutput, aObd)

                                ShowFormRtbTest("vrať podání dle RČ ...", textoutput, _rtfBackColor)
                            End If    ' HlaAll
                        Else
                            ' Reached when a response object arrived but lacks one of the four
                            ' required parts.
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPodaniDleRc_CSSZ")
                        End If
                    End With
                Else
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratPodaniDleRc_CSSZ")
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratPodaniDleRc.", "DpnVratPodaniDleRc_CSSZ")
            End If

        Catch Exception As System.Exception
            ' Exceptions from the service call or from writing the file are logged and also
            ' written as an error entry for the answer output.
            Logger.Error(Exception)
            Zapis_Chyby_do_Answer_TMP(Exception.Message, "DpnVratPodaniDleRc_CSSZ")
        Finally
            Try
                ' A faulted WCF channel cannot be closed cleanly, so it is aborted. Close can also
                ' throw on a broken connection, and Abort is then the fallback, so a failing Close
                ' does not escape the Finally block.
                If cli.State = System.ServiceModel.CommunicationState.Faulted Then
                    cli.Abort()
                Else
                    cli.Close()
                End If
            Catch
                cli.Abort()
            End Try
        End Try
    End Sub

#End Region

#Region "Vychazky"

    ''' <summary>
    ''' Writes the seven address parts in a fixed order, each through MyStr with True. The order
    ''' fixes each part's position in the output, so reordering or dropping a call moves every later
    ''' field. adresa must not be Nothing.
    ''' </summary>
    Private Shared Sub Pis_Adresa_Answer(ByRef fw As StreamWriter, ByRef adresa As DpnVratPodani.AdresaDpnType)
        With adresa
            Pis_Answer(fw, MyStr(.Ulice, True))
            Pis_Answer(fw, MyStr(.CisloPopisne, True))
            Pis_Answer(fw, MyStr(.CisloOrientacni, True))
            Pis_Answer(fw, MyStr(.NazevObce, True))
            Pis_Answer(fw, MyStr(.Dodatek, True))
            Pis_Answer(fw, MyStr(.PostovniSmerovaciCislo, True))
            Pis_Answer(fw, MyStr(.KodStatu, True))
        End With
    End Sub

    ''' <summary>
    ''' Writes the five doctor fields NazevPzs, IcoPzs, IczPzs, Icpe and JmenoLekare in a fixed
    ''' order, with the same positional rule as Pis_Adresa_Answer.
    ''' </summary>
    Private Shared Sub Pis_Lekar_Answer(ByRef fw As StreamWriter, ByRef lekar As DpnVratPodani.LekarType)
        With lekar
            Pis_Answer(fw, MyStr(.NazevPzs, True))
            Pis_Answer(fw, MyStr(.IcoPzs, True))
            Pis_Answer(fw, MyStr(.IczPzs, True))
            Pis_Answer(fw, MyStr(.Icpe, True))
            Pis_Answer(fw, MyStr(.JmenoLekare, True))
        End With
    End Sub

    ''' <summary>
    ''' Writes five fields in every case: Jmeno, Prijmeni, Titul, Item and the phone. The phone slot
    ''' is written empty when Kontakt or Telefon is missing, so the field count does not change.
    ''' </summary>
    Private Shared Sub Pis_Pojistenec_Answer(ByRef fw As StreamWriter, ByRef pojistenec As DpnVratPodani.PojistenecDpnType)
        With pojistenec
            Pis_Answer(fw, MyStr(.Jmeno, True))
            Pis_Answer(fw, MyStr(.Prijmeni, True))
            Pis_Answer(fw, MyStr(.Titul, True))
            Pis_Answer(fw, MyStr(.Item, True))
            If Not IsNothing(.Kontakt) Then
                With .Kontakt
                    If Not IsNothing(.Telefon) Then
                        Pis_Answer(fw, MyStr(.Telefon, True))
                    Else
                        Pis_Answer(fw, "")
                    End If
                End With
            Else
                Pis_Answer(fw, "")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes exactly five intervals in every case. With fewer than five entries, each existing
    ''' interval is written and the rest are padded; with five or more, only indexes 0 to 4 are
    ''' written and the extras are dropped. Example: Length 3 writes indexes 0 to 2, then the
    ''' padding loop runs for 3 and 4, while Length 7 writes 0 to 4 and ignores 5 and 6. The array
    ''' must not be Nothing, which Pis_Vychazky_Answer checks.
    ''' </summary>
    Private Shared Sub Pis_IntervalVychazek_Answer(ByRef fw As StreamWriter, ByRef intervalVychazek() As DpnVratPodani.IntervalVychazekType)
        If intervalVychazek.Length < 5 Then
            For i As Integer = 0 To CInt(intervalVychazek.Length - 1)
                If Not IsNothing(intervalVychazek(i)) Then
                    With intervalVychazek(i)
                        ' A missing CasOd or CasDo is written as an empty field, so the pair still
                        ' takes two places.
                        If Not IsNothing(.CasOd) Then
                            Pis_Answer(fw, .CasOd)
                        Else
                            Pis_Answer(fw, "")
                        End If
                        If Not IsNothing(.CasDo) Then
                            Pis_Answer(fw, .CasDo)
                        Else
                            Pis_Answer(fw, "")
                        End If
                    End With
                Else
                    ' A Nothing interval calls Pis_Answer_X with 2, the same count as the
                    ' CasOd/CasDo pair written for a present interval.
                    Pis_Answer_X(fw, 2)
                End If
            Next

            '       Doplň zbytek - dokud není pole naplněné desítkovými mezerami
            For i As Integer = CInt(intervalVychazek.Length) To 4
                ' Runs from Length to 4, so it does nothing at Length 5, once at Length 4 and five
                ' times at Length 0.
                Pis_Answer_X(fw, 2)
            Next
        Else
            ' At five or more entries only the first five are read, so indexes 0 to 4 always exist
            ' here.
            For i As Integer = 0 To 4
                If Not IsNothing(intervalVychazek(i)) Then
                    With intervalVychazek(i)
                        If Not IsNothing(.CasOd) Then
                            Pis_Answer(fw, .CasOd)
                        Else
                            Pis_Answer(fw, "")
                        End If
                        If Not IsNothing(.CasDo) Then
                            Pis_Answer(fw, .CasDo)
                        Else
                            Pis_Answer(fw, "")
                        End If
                    End With
                Else
                    Pis_Answer_X(fw, 2)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the start date, the end date and then the five intervals, with dates in dd.MM.yyyy
    ''' form. A date that Platne_Datum rejects is written as an empty field.
    ''' </summary>
    Private Shared Sub Pis_Vychazky_Answer(ByRef fw As StreamWriter, ByRef vychazky As DpnVratPodani.VychazkyType)
        With vychazky
            If Platne_Datum(CStr(.DatumVychazkyOd), False, "") Then
                Pis_Answer(fw, .DatumVychazkyOd.ToString("dd.MM.yyyy"))                  ' 1
            Else
                Pis_Answer(fw, "")
            End If
            ' The end date is optional, so it is checked and written only when
            ' DatumVychazkyDoSpecified is set; otherwise its slot is empty.
            If .DatumVychazkyDoSpecified Then
                If Platne_Datum(CStr(.DatumVychazkyDo), False, "") Then
                    Pis_Answer(fw, .DatumVychazkyDo.ToString("dd.MM.yyyy"))              ' 0..1
                Else
                    Pis_Answer(fw, "")
                End If
            Else
                Pis_Answer(fw, "")
            End If

            If Not IsNothing(.IntervalVychazek) Then
                '       Interval
                Pis_IntervalVychazek_Answer(fw, .IntervalVychazek)
            Else
                ' With no interval array, Pis_Answer_X gets 10, which matches five intervals of
                ' two values each, so the layout equals the fully padded case.
                Pis_Answer_X(fw, 10)
            End If

        End With
    End Sub

#End Region
End Class
End Namespace
