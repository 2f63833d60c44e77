Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce

Namespace Dpn
Partial Public Class ClassDpnVratPodani

    ''' <summary>
    ''' Sample input for the test mode (GlobalParams.ZVb6 off): the header from Hlavicka_Dpn and the
    ''' key of the chosen service type (1 IČPE, 2 decision number, 3 birth number, 4 submission id).
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnVratPodani(ByVal inTypSluzby As Integer, ByRef outDpnVratPodani As TypDpnVratPodani) As Boolean
        ' Any exception, such as an array shorter than the loop bounds below, is written to the
        ' answer file and gives False, so no request is built.
        Try
            outDpnVratPodani.Popis = "QuadeDex;" & "Medical" & ";10.20/2025"

            ' Hlavicka_Dpn fills the certificate serial, IČO, IČPE, organisation name and service
            ' version straight into the record's fields through ByRef arguments; if it returns
            ' False the sample fill returns False too.
            If Hlavicka_Dpn(outDpnVratPodani.SuklSn, outDpnVratPodani.Ico, outDpnVratPodani.IcpE, outDpnVratPodani.NazOrd, "",
                            outDpnVratPodani.VerzeSluzby, "", "", "") Then
                outDpnVratPodani.TypSluzby = MyStr(inTypSluzby, True)
                ' Only types 2 to 4 need a key of their own; type 1 relies on the IcpE that the
                ' header already set, so it has no branch here.
                Select Case inTypSluzby
                    Case 2 : outDpnVratPodani.CisloRozhodnuti = "952093836001049717"
                    Case 3 : outDpnVratPodani.Rc = "6503111978"
                    Case 4 : outDpnVratPodani.IdPodani = "1"
                End Select

                outDpnVratPodani.BezPripadu = "0"
                ' Every slot from 0 to CPocTypPodani - 1 gets "1", and below every insurer slot
                ' gets "0"; both arrays must already hold at least that many elements.
                For i As Integer = 0 To CPocTypPodani - 1
                    outDpnVratPodani.TypPodani(i) = "1"
                Next
                For i As Integer = 0 To CPocSpravcePojisteni - 1
                    outDpnVratPodani.SpravcePojisteni(i) = "0"
                Next
                ' Sample paging: start at record 1, 100 records per page, sort attribute "8",
                ' ascending, all as text as the record stores them.
                With outDpnVratPodani.Strankovani
                    .Start = "1"
                    .Pocet = "100"
                    .Trideni.Atribut = "8"
                    .Trideni.Vzestupne = "1"
                End With

                Return True
            End If
            Return False

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Vzorove_Naplneni_DpnVratPodani")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the header and the key the chosen service type needs. The first fault goes to the
    ''' answer file and stops the job.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnVratPodani(ByRef outDpnVratPodani As TypDpnVratPodani) As Boolean
        ' Each failed check sets strErr before returning, and the Finally block writes it, so
        ' exactly one message reaches the answer file: the first failed check in this order.
        Dim strErr As String = ""

        Try
            With outDpnVratPodani
                ' Both bounds are tested: "3" passes, while "5" fails with the range message.
                If Not (MyCInt(.TypSluzby) >= 1 And MyCInt(.TypSluzby) <= 4) Then
                    strErr = "Špatné číslo typu služby (musí být 1 až 4)."
                    Return False
                End If

                If Not Je_Text(.SuklSn) Then
                    strErr = "Schází sériové číslo SÚKL certifikátu."
                    Return False
                End If

                If Not Je_Text(.VerzeSluzby) Then
                    strErr = "Schází číslo verze služby."
                    Return False
                End If

                ' Both conditions must hold: "12345678" passes, "1234567" fails on length, a value
                ' with a letter fails the digit test, and an unset IcpE has Len 0 and fails.
                If Not (Vsechno_Cislice(.IcpE) And Len(.IcpE) = 8) Then
                    strErr = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                    Return False
                End If

                ' Type 1 needs nothing beyond the checks above; types 2 to 4 each demand the key
                ' that the sample fill sets for them.
                Select Case MyCInt(.TypSluzby)
                    Case 2
                        If Not Je_Text(.CisloRozhodnuti) Then
                            strErr = "Schází číslo rozhodnutí."
                            Return False
                        End If
                    Case 3
                        If Not Je_Text(.Rc) Then
                            strErr = "Schází rodné číslo."
                            Return False
                        End If
                    Case 4
                        If Not Je_Text(.IdPodani) Then
                            strErr = "Schází ID podání."
                            Return False
                        End If
                End Select
            End With

            Return True

        Catch ex As Exception
            ' The exception text becomes the message, so the Finally block reports it like any
            ' failed check.
            strErr = ex.Message
            Return False
        Finally
            If Je_Text(strErr) Then
                Zapis_Chyby_do_Answer_TMP(strErr, "Kontrola_Naplneni_DpnVratPodani")
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds the detail request: only IdPodani and IcpE go into the request data, and the rest
    ''' goes into the header. After any exception it returns Nothing, which the caller treats as a
    ''' failed fill.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratDetailPodani(ByRef outDpnVratPodani As TypDpnVratPodani) As DpnVratPodani.IkreDpnVratDetailPodaniType
        Dim v_IkreDpnVratDetailPodani As New DpnVratPodani.IkreDpnVratDetailPodaniType

        Try
            With v_IkreDpnVratDetailPodani
                .verzeSluzby = outDpnVratPodani.VerzeSluzby

                .PozadavekHlavicka = New DpnVratPodani.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratDetailPodani"

                    .PozadavekInfo = New DpnVratPodani.PozadavekInfoType
                    With .PozadavekInfo
                        ' The current local time is formatted in round-trip form and read back
                        ' with CDate to give the header time stamp.
                        .Cas = CDate(Now.ToString("o"))
                        ' Optional texts are assigned only when non-empty, so an empty field
                        ' leaves the property Nothing and the serializer writes no element for it.
                        If Je_Text(outDpnVratPodani.DuvodUcel) Then .DuvodUcel = outDpnVratPodani.DuvodUcel
                        If Je_Text(outDpnVratPodani.Popis) Then .Popis = outDpnVratPodani.Popis
                        .VstupniKanalId = DpnVratPodani.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnVratPodani.KanalIdType.B2B
                    End With

                    .KlientInfo = New DpnVratPodani.KlientInfoType
                    With .KlientInfo
                        .TypKlienta = DpnVratPodani.TypKlientaType.PZS
                        If Je_Text(outDpnVratPodani.IcpE) Then .KlientId = outDpnVratPodani.IcpE
                        .OrganizaceInfo = New DpnVratPodani.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratPodani.NazOrd) Then .NazevOrganizace = outDpnVratPodani.NazOrd
                            If Je_Text(outDpnVratPodani.Ico) Then .ICO = outDpnVratPodani.Ico
                        End With
                    End With
                End With

                .PozadavekData = New DpnVratPodani.IkrDpnVratDetailPodaniVstupDataType
                .PozadavekData.IdPodani = outDpnVratPodani.IdPodani
                .PozadavekData.Icpe = outDpnVratPodani.IcpE
            End With
            Return v_IkreDpnVratDetailPodani

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratDetailPodani")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Detail of one submission. Answer.tmp: NOERRORS, AktivniIcpe 1/0, DatumPrijeti, then the
    ''' submission: RDPN1 and HOL with all their lines (Pis_RDPN1_Answer, Pis_HOL_Answer), the
    ''' other types with their type, KodSSZ, SpravcePojisteni and CisloRozhodnuti.
    ''' </summary>
    Private Shared Sub DpnVratDetailPodani_CSSZ(ByRef outDpnVratPodani As TypDpnVratPodani)
        Dim v_IkreDpnVratDetailPodani As DpnVratPodani.IkreDpnVratDetailPodaniType
        Dim port As New DpnVratPodani.IkreDpnVratPodaniPortTypev1Client
        Dim Odpoved As DpnVratPodani.IkreDpnVratDetailPodaniOdpovedType = Nothing

        ' ServicePointManager is process-wide, so TLS 1.2 is set before the port opens a
        ' connection and also holds for every later HTTPS call in the process.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try
            ' The report colour starts as MistyRose and turns White only after a submission has
            ' been read, so a window shown after an error or an empty result stays tinted.
            _rtfBackColor = System.Drawing.Color.MistyRose
            ' The client certificate is looked up by serial number in the current user's personal
            ' store; if none matches, WCF throws, and the outer Catch logs the error and writes it
            ' to the answer file.
            port.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, outDpnVratPodani.SuklSn)

            v_IkreDpnVratDetailPodani = Fill_IkreDpnVratDetailPodani(outDpnVratPodani)
            If IsNothing(v_IkreDpnVratDetailPodani) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratDetailPodani.", "DpnVratDetailPodani_CSSZ")
                Return
            End If

            ' The call is synchronous; transport and service exceptions end in the outer Catch,
            ' not in the status branches below.
            Odpoved = port.IkreDpnVratDetailPodani(v_IkreDpnVratDetailPodani)

            ' OrElse stops at the first missing part, so the status values read below are never
            ' reached through Nothing.
            If IsNothing(Odpoved) OrElse IsNothing(Odpoved.OdpovedHlavicka) OrElse IsNothing(Odpoved.AplikacniStatus) OrElse
               IsNothing(Odpoved.OdpovedHlavicka.OdpovedInfo) OrElse IsNothing(Odpoved.OdpovedHlavicka.OdpovedInfo.Status) Then
                Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratDetailPodani_CSSZ")
                Return
            End If

            Dim pStr As String = ""
            ' Append is False, so each call overwrites Answer.tmp in GCestaTemp; the text is
            ' written with Encoding.Default.
            Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                With Odpoved
                    ' Data is read only when both the message status and the application status
                    ' are OK; any other pair goes to Pis_Chyba_Answer.
                    If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratPodani.StatusKodType.OK And
                       .AplikacniStatus.VysledekKod = DpnVratPodani.AplikacniStatusKodType.OK Then

                        ' An OK reply with no data item writes the method name and a no-match line
                        ' instead of NOERRORS.
                        If Not IsNothing(.OdpovedData) AndAlso Not IsNothing(.OdpovedData.Item) Then
                            Pis_Answer(fw, "NOERRORS")
                            Pis_AktivniIcp_DatumPrijetiPodani_Answer(fw, .OdpovedData)

                            Dim podani As DpnVratPodani.PodaniAbstractType = .OdpovedData.Item
                            If TypeOf podani Is DpnVratPodani.PodaniRdpn1Type Then
                                Pis_RDPN1_Answer(fw, CType(podani, DpnVratPodani.PodaniRdpn1Type))
                            ElseIf TypeOf podani Is DpnVratPodani.PodaniHolType Then
                                Pis_HOL_Answer(fw, CType(podani, DpnVratPodani.PodaniHolType))
                            Else
                                ' Other submission types are named from their class:
                                ' PodaniZolusuType loses "Podani" and "Type" and becomes ZOLUSU,
                                ' and PodaniPtdpnType becomes PTDPN.
                                Pis_Answer(fw, podani.GetType.Name.Replace("Podani", "").Replace("Type", "").ToUpper)
                                Pis_Answer(fw, podani.KodSSZ)
                                Pis_SpravcePojisteni_Answer(fw, podani.SpravcePojisteni)
                                Pis_Answer(fw, podani.CisloRozhodnuti)
                            End If

                            ' pStr collects readable lines for the report window only; Answer.tmp
                            ' has already been written above.
                            pStr = RtbStr(pStr, "ID podání", outDpnVratPodani.IdPodani)
                            pStr = RtbStr(pStr, "Typ podání", podani.GetType.Name)
                            pStr = RtbStr(pStr, "Číslo rozhodnutí", podani.CisloRozhodnuti)
                            RtbStr_SpravcePojisteni(pStr, podani.SpravcePojisteni)
                            ' AktivniIcpe is shown only when its Specified flag says the reply
                            ' carried it, so the default value is never shown as if it had been
                            ' received.
                            If .OdpovedData.AktivniIcpeSpecified Then RtbStr_Priznak(pStr, "Aktivní IČPE", .OdpovedData.AktivniIcpe)
                            If TypeOf podani Is DpnVratPodani.PodaniRdpn1Type Then
                                With CType(podani, DpnVratPodani.PodaniRdpn1Type)
                                    If Not IsNothing(.Pojistenec) Then RtbStr_Pojistenec(pStr, .Pojistenec)
                                    If Not IsNothing(.AdresaMistaPobytu) Then RtbStr_Adresa(pStr, "Pobyt", .AdresaMistaPobytu)
                                    If Not IsNothing(.PracovniNeschopnost) AndAlso Not IsNothing(.PracovniNeschopnost.LekarVystavil) Then RtbStr_Lekar(pStr, "Vystavil", .PracovniNeschopnost.LekarVystavil)
                                End With
                            ElseIf TypeOf podani Is DpnVratPodani.PodaniHolType Then
                                With CType(podani, DpnVratPodani.PodaniHolType)
                                    If Not IsNothing(.Pojistenec) Then RtbStr_Pojistenec(pStr, .Pojistenec)
                                    If Not IsNothing(.LekarVystavil) Then RtbStr_Lekar(pStr, "Vystavil", .LekarVystavil)
                                End With
                            End If
                            _rtfBackColor = System.Drawing.Color.White
                        Else
                            Pis_Answer(fw, "DpnVratDetailPodani_CSSZ")
                            Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")
                        End If
                    Else
                        Pis_Chyba_Answer("DpnVratDetailPodani_CSSZ", .OdpovedHlavicka, .AplikacniStatus, fw)
                    End If
                End With
                fw.Close()
            End Using

            ' Odpoved cannot be Nothing here, because that case returned before the file was
            ' written.
            If GlobalParams.HlaAll Then
                Dim RTBJmenoSouboru As String = ""
                ' RTBJmenoSouboru holds the report text, not a file name: the two Pis_..._FrmRtb
                ' calls receive it first, then the returned values from pStr are appended.
                Pis_Vysledky_FrmRtb(RTBJmenoSouboru, Odpoved.OdpovedHlavicka, Odpoved.AplikacniStatus)
                Pis_PozadavekHlavicka_FrmRtb(RTBJmenoSouboru, v_IkreDpnVratDetailPodani.verzeSluzby, outDpnVratPodani.SuklSn, v_IkreDpnVratDetailPodani.PozadavekHlavicka)
                RTBJmenoSouboru &= "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf & pStr
                ShowFormRtbTest("vrať detail podání ...", RTBJmenoSouboru, _rtfBackColor)
            End If

        Catch ex As Exception
            ' Errors go both to the log and to the answer file, so the caller gets a message even
            ' when no window is shown.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratDetailPodani_CSSZ")
        End Try
    End Sub

End Class
End Namespace
