' Turns the outcome of a case-listing service call into text, and builds the request for the
' variant that is looked up by ICPE. Pis_Chyba_Answer writes the error parts of a response line by
' line through Pis_Answer. Pis_Vysledky_FrmRtb appends a column-aligned report of the same
' response to a caller-owned string. Fill_IkreDpnVratPripadyDleIcpe maps a structure of string
' inputs onto the request object. It returns Nothing on any failure, so callers must check the
' result before sending it.
Imports System.ServiceModel
Imports MelvoVan.Common.ClassFce

Namespace Dpn
    Partial Public Class ClassDpnVratPripady
        ''' <summary>
        ''' Shared by every instance of the partial class; GetCurrentClassLogger names the logger
        ''' after the containing class.
        ''' </summary>
        Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()


        ''' <summary>
        ''' Writes the error lines of a response to fw. The header status adds two lines per detail:
        ''' the sub-code name, then its Popis. The application status adds two lines taken from its
        ''' first detail only. outResponse is passed ByRef but is only read here.
        ''' </summary>
        Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String, ByRef outResponse As DpnVratPripady.IkreDpnVratPripadyOdpovedType, ByRef fw As System.IO.StreamWriter)
            ' Written before the Try, so the service type heads the output even when walking the
            ' response throws at once.
            Call Pis_Answer(fw, typDpn)
            Try
                With outResponse
                    With .OdpovedHlavicka.OdpovedInfo.Status
                        ' Only CHYBA produces header lines here; an OK or any other header status
                        ' writes nothing for this section.
                        If .VysledekKod = DpnVratPripady.StatusKodType.CHYBA Then
                            If Not IsNothing(.VysledekDetail) Then
                                For iP As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(iP)
                                        ' Each known sub-code is written as its own enum name, and
                                        ' any other value is written as NEZNAMA_CHYBA. For
                                        ' example, a detail with NENI_OPRAVNENI and Popis "x"
                                        ' yields the line NENI_OPRAVNENI followed by the line x.
                                        Select Case .ChybaSubKod
                                            Case DpnVratPripady.ChybaSubKodType.PREKROCEN_CAS
                                                Call Pis_Answer(fw, "PREKROCEN_CAS")
                                            Case DpnVratPripady.ChybaSubKodType.PREKROCEN_SEZNAM
                                                Call Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                            Case DpnVratPripady.ChybaSubKodType.NENI_OPRAVNENI
                                                Call Pis_Answer(fw, "NENI_OPRAVNENI")
                                            Case DpnVratPripady.ChybaSubKodType.NEPLATNY_CAS
                                                Call Pis_Answer(fw, "NEPLATNY_CAS")
                                            Case DpnVratPripady.ChybaSubKodType.NEPLATNA_VERZE
                                                Call Pis_Answer(fw, "NEPLATNA_VERZE")
                                            Case DpnVratPripady.ChybaSubKodType.NENI_K_DISPOZICI
                                                Call Pis_Answer(fw, "NENI_K_DISPOZICI")
                                            Case DpnVratPripady.ChybaSubKodType.NEVALIDNI_DATA
                                                Call Pis_Answer(fw, "NEVALIDNI_DATA")
                                            Case DpnVratPripady.ChybaSubKodType.APLIKACNI_CHYBA
                                                Call Pis_Answer(fw, "APLIKACNI_CHYBA")
                                            Case DpnVratPripady.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                Call Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                            Case Else
                                                Call Pis_Answer(fw, "NEZNAMA_CHYBA")
                                        End Select
                                        Call Pis_Answer(fw, .Popis)
                                    End With
                                Next
                            End If
                        End If
                    End With
                    ' Checked independently of the header status, so one response can write both
                    ' header errors and an application error or warning.
                    With .AplikacniStatus
                        If .VysledekKod = DpnVratPripady.AplikacniStatusKodType.CHYBA Then
                            If Not IsNothing(.VysledekDetail) Then
                                ' Only index 0 is read. If VysledekDetail is an empty array, the
                                ' indexing throws, and the Catch writes the exception message
                                ' instead.
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    Call Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else
                                    ' The placeholder keeps the branch writing exactly two lines
                                    ' (item, then description) even when Item is missing.
                                    Call Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                                End If
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    Call Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else
                                    Call Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                                End If
                            End If
                        ' Mirrors the CHYBA branch, with its own placeholder texts so a missing
                        ' warning field can be told apart from a missing error field. An OK
                        ' application status writes nothing here.
                        ElseIf .VysledekKod = DpnVratPripady.AplikacniStatusKodType.VAROVANI Then
                            If Not IsNothing(.VysledekDetail) Then
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    Call Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else
                                    Call Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                                End If
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    Call Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else
                                    Call Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                                End If
                            End If
                        End If
                    End With
                End With
            Catch ex As Exception
                ' Any failure while reading the response ends processing. Lines already written
                ' stay in fw, and the exception message is appended after them.
                Call Pis_Answer(fw, ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Appends to pStr a report of the whole response, both header and application status.
        ''' Unlike Pis_Chyba_Answer, it also reports OK results and lists every detail, not just the
        ''' first. Each label is padded to 40 characters so that values line up. For example, "
        ''' Popis:" is 8 characters plus 32 spaces, so its value starts in column 41.
        ''' </summary>
        Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef outResponse As DpnVratPripady.IkreDpnVratPripadyOdpovedType)
            Try
                With outResponse
                    pStr &= "  ---------------------  VÝSLEDKY -----------------------------------" & vbCrLf
                    With .OdpovedHlavicka.OdpovedInfo.Status
                        ' OK lists only the descriptions; CHYBA also names the sub-code. Any other
                        ' header status adds only the section heading written above.
                        If .VysledekKod = DpnVratPripady.StatusKodType.OK Then
                            pStr &= "  Výsledek kód:".PadRight(40) & "OK" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For iP As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(iP)
                                        pStr &= "  Popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        ElseIf .VysledekKod = DpnVratPripady.StatusKodType.CHYBA Then
                            pStr &= "  Výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For iP As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(iP)
                                        ' Uses the same code-to-name mapping as Pis_Chyba_Answer,
                                        ' so both must be changed together if a sub-code is added.
                                        Select Case .ChybaSubKod
                                            Case DpnVratPripady.ChybaSubKodType.PREKROCEN_CAS
                                                pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.PREKROCEN_SEZNAM
                                                pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.NENI_OPRAVNENI
                                                pStr &= "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.NEPLATNY_CAS
                                                pStr &= "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.NEPLATNA_VERZE
                                                pStr &= "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.NENI_K_DISPOZICI
                                                pStr &= "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.NEVALIDNI_DATA
                                                pStr &= "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.APLIKACNI_CHYBA
                                                pStr &= "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbCrLf
                                            Case DpnVratPripady.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                pStr &= "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbCrLf
                                            Case Else
                                                pStr &= "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbCrLf
                                        End Select
                                        pStr &= "  Popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        End If
                    End With
                    ' All application details are listed as Item and description pairs. The label
                    ' wording changes with OK, CHYBA or VAROVANI so the reader can tell which case
                    ' applied.
                    With .AplikacniStatus
                        If .VysledekKod = DpnVratPripady.AplikacniStatusKodType.OK Then
                            pStr &= "  AS výsledek kód:".PadRight(40) & "OK" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For iP As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(iP)
                                        pStr &= "  AS Item:".PadRight(40) & .Item & vbCrLf
                                        pStr &= "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        ElseIf .VysledekKod = DpnVratPripady.AplikacniStatusKodType.CHYBA Then
                            pStr &= "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For iP As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(iP)
                                        pStr &= "  AS chyba:".PadRight(40) & .Item & vbCrLf
                                        pStr &= "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        ElseIf .VysledekKod = DpnVratPripady.AplikacniStatusKodType.VAROVANI Then
                            pStr &= "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For iP As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(iP)
                                        pStr &= "  AS varování:".PadRight(40) & .Item & vbCrLf
                                        pStr &= "  AS varování popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        End If
                    End With
                End With
            Catch ex As Exception
                ' Because pStr is ByRef, the text built before the failure stays with the caller,
                ' and the exception message ends it.
                pStr &= ex.Message & vbCrLf
            End Try
        End Sub


        ''' <summary>
        ''' Builds the request from outDpnVratPripadyDleIcpe. Optional text fields are copied only
        ''' when Je_Text accepts them, so rejected inputs leave the request members at their
        ''' defaults. On any exception, it records the message under this method's name and returns
        ''' Nothing instead of a partly filled request.
        ''' </summary>
        Private Shared Function Fill_IkreDpnVratPripadyDleIcpe(ByRef outDpnVratPripadyDleIcpe As ClassDpnVratPripady.TypDpnVratPripadyDleIcpe) As DpnVratPripady.IkreDpnVratPripadyDleIcpeType
            Dim return1 As New DpnVratPripady.IkreDpnVratPripadyDleIcpeType
            Try
                With return1
                    ' Copied without any check, unlike the optional fields below.
                    .verzeSluzby = outDpnVratPripadyDleIcpe.VerzeSluzby
                    .PozadavekHlavicka = New DpnVratPripady.IkreDpnPozadavekHlavickaType
                    With .PozadavekHlavicka
                        .KodSluzby = "IkreDpnVratPripadyDleIcpe"   ' kód služby
                        .PozadavekInfo = New MelvoVan.DpnVratPripady.PozadavekInfoType()
                        With .PozadavekInfo
                            ' The "o" format on a local DateAndTime.Now value also yields seven
                            ' fractional-second digits and the local UTC offset, for example
                            ' 2013-05-20T12:59:59.0000000+01:00.
                            .Cas = DateAndTime.Now.ToString("o") '"2013-05-20T12:59:59+01:00" 'ISO 8601 formát
                            If Je_Text(outDpnVratPripadyDleIcpe.DuvodUcel) Then .DuvodUcel = outDpnVratPripadyDleIcpe.DuvodUcel 'účel ohlášení
                            If Je_Text(outDpnVratPripadyDleIcpe.Popis) Then .Popis = outDpnVratPripadyDleIcpe.Popis
                            ' The input and the requested output channel are both fixed to B2B,
                            ' whatever the input structure holds.
                            .VstupniKanalId = DpnVratPripady.KanalIdType.B2B
                            .PozadovanyVystupniKanalId = DpnVratPripady.KanalIdType.B2B
                        End With
                        .KlientInfo = New MelvoVan.DpnVratPripady.KlientInfoType()
                        With .KlientInfo
                            ' The client type is always PZS. IcpE serves both as the client
                            ' identifier here and as the search key in the request data below.
                            .TypKlienta = MelvoVan.DpnVratPripady.TypKlientaType.PZS
                            If Je_Text(outDpnVratPripadyDleIcpe.IcpE) Then .KlientId = outDpnVratPripadyDleIcpe.IcpE
                            If Je_Text(outDpnVratPripadyDleIcpe.PriJmeLek) Then .JmenoUzivatele = outDpnVratPripadyDleIcpe.PriJmeLek
                            .OrganizaceInfo = New MelvoVan.DpnVratPripady.KlientInfoTypeOrganizaceInfo()
                            With .OrganizaceInfo
                                If Je_Text(outDpnVratPripadyDleIcpe.NazOrd) Then .NazevOrganizace = outDpnVratPripadyDleIcpe.NazOrd
                                If Je_Text(outDpnVratPripadyDleIcpe.Ico) Then .ICO = outDpnVratPripadyDleIcpe.Ico ' IČO organizace
                                If Je_Text(outDpnVratPripadyDleIcpe.VarSym) Then .VariabilniSymbol = outDpnVratPripadyDleIcpe.VarSym ' Variabilní symbol organizace
                                If Je_Text(outDpnVratPripadyDleIcpe.CisCer) Then .CisloCertifikatu = outDpnVratPripadyDleIcpe.CisCer
                            End With
                            If Je_Text(outDpnVratPripadyDleIcpe.IdDatSchr) Then .IdentifikatorDatoveSchranky = outDpnVratPripadyDleIcpe.IdDatSchr

                        End With
                    End With
                    .PozadavekData = New DpnVratPripady.IkrDpnVratPripadyDleIcpeVstupDataType
                    With .PozadavekData
                        ' Unlike KlientId above, Icpe is assigned without the Je_Text check.
                        .Icpe = outDpnVratPripadyDleIcpe.IcpE
                        ' Only "0" or "1" set the value and its Specified flag. Under the
                        ' XmlSerializer convention, when BezPodaniSpecified stays unset for any
                        ' other text, the element is left out of the request entirely.
                        If outDpnVratPripadyDleIcpe.BezPodani = "0" Then
                            .BezPodani = False
                            .BezPodaniSpecified = True
                        ElseIf outDpnVratPripadyDleIcpe.BezPodani = "1" Then
                            .BezPodani = True
                            .BezPodaniSpecified = True
                        End If

                        ' Paging comes only from these fixed values: start 1 and a count of
                        ' 1000000, which asks for all cases in one page. Only the sort settings
                        ' are taken from the input.
                        .Strankovani = New DpnVratPripady.StrankovaniType
                        With .Strankovani
                            .Start = "1"
                            .Pocet = "1000000"
                            .Trideni = New DpnVratPripady.TrideniType
                            With .Trideni
                                ' Maps the input code to the attribute name the service sorts by.
                                ' For example, "3" gives NazevPzs and "11" gives StavPripadu. An
                                ' empty value, "0", "12" or any other text falls back to
                                ' DatumVystaveni.
                                Select Case outDpnVratPripadyDleIcpe.Strankovani.Trideni.Atribut
                                    Case "1"
                                        .Atribut = "CisloRozhodnuti"
                                    Case "2"
                                        .Atribut = "Icpe"
                                    Case "3"
                                        .Atribut = "NazevPzs"
                                    Case "4"
                                        .Atribut = "JmenoLekare"
                                    Case "5"
                                        .Atribut = "RodneCislo"
                                    Case "6"
                                        .Atribut = "Jmeno"
                                    Case "7"
                                        .Atribut = "Prijmeni"
                                    Case "8"
                                        .Atribut = "DatumVystaveni"
                                    Case "9"
                                        .Atribut = "DatumPotvrzeniTrvani"
                                    Case "10"
                                        .Atribut = "DatumUkonceni"
                                    Case "11"
                                        .Atribut = "StavPripadu"
                                    Case Else
                                        .Atribut = "DatumVystaveni"
                                End Select
                                ' Only exactly "1" sorts ascending. "0", any other text, and input
                                ' rejected by Je_Text all give descending order.
                                If Je_Text(outDpnVratPripadyDleIcpe.Strankovani.Trideni.Vzestupne) Then '(1=vzestupně, 0=sestupně); implicitně 0.
                                    If outDpnVratPripadyDleIcpe.Strankovani.Trideni.Vzestupne = "0" Then
                                        .Vzestupne = False
                                    ElseIf outDpnVratPripadyDleIcpe.Strankovani.Trideni.Vzestupne = "1" Then
                                        .Vzestupne = True
                                    Else
                                        .Vzestupne = False
                                    End If
                                Else
                                    .Vzestupne = False
                                End If
                            End With
                        End With
                    End With
                End With
                ' Assigning to the function name sets the return value; it is reached only if
                ' every step above succeeded.
                Fill_IkreDpnVratPripadyDleIcpe = return1
            Catch ex As Exception
                ' The error is recorded through Zapis_Chyby_do_Answer_TMP rather than the Logger,
                ' tagged with the method name, before Nothing is returned.
                Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratPripadyDleIcpe")
                Fill_IkreDpnVratPripadyDleIcpe = Nothing
            End Try
        End Function

    End Class

End Namespace
