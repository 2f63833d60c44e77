' Turns a DPN preparation response into readable text and builds parts of the request for it.
' Pis_Chyba_Answer writes the request type and any error or warning details through
' ClassFce.Pis_Answer to an open StreamWriter, one value per call. Pis_Vysledky_FrmRtb appends a
' labelled, column-aligned report of the same response to a string. Fill_PozadavekHlavicka and
' Fill_Pojistenec copy fields from the program's own header and insured-person records into the
' request types, skipping empty text. Each method catches its own exceptions: the writers put the
' message into their output, and the fill functions report it through
' ClassFce.Zapis_Chyby_do_Answer_TMP and return Nothing.
Imports System.IO
Imports MelvoVan.Common
Imports MelvoVan.DpnPripravPodani

Namespace Dpn
Partial Public Class ClassDpnPripravPodani
    Private Const CMaxPocKon As Integer = 9 '2D max 9 kontaktních osob
    Private Const CMaxPocVych As Integer = 4 '4D max 4 výchozí ambulance
    Private Const CMaxPocPril As Integer = 9 '5D max 9 připojištění

    ''' <summary>
    ''' Shared by every instance; GetCurrentClassLogger names the logger after the enclosing class.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger

#Region "Vypis výsledku do AnswerXML souboru"
    ''' <summary>
    ''' Writes only failure information, one value per Pis_Answer call, so the answer file gets a
    ''' type line followed by code and description pairs.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String, ByRef outResponse As IkreDpnPripravPodaniOdpovedType, ByRef fw As StreamWriter)
        ' This call sits before the Try, so the type line is written even when reading the
        ' response fails.
        Call ClassFce.Pis_Answer(fw, typDpn)

        Try
            With outResponse
                'Status ----------------------------------------------------------------------
                With .OdpovedHlavicka.OdpovedInfo.Status
                    ' Only an error status produces lines here; an OK status adds nothing beyond
                    ' the type line.
                    If .VysledekKod = StatusKodType.CHYBA Then
                        If Not IsNothing(.VysledekDetail) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    ' Each detail yields two lines, the subcode name and then its
                                    ' description; a subcode outside the listed values is written
                                    ' as NEZNAMA_CHYBA.
                                    Select Case .ChybaSubKod
                                        Case ChybaSubKodType.PREKROCEN_CAS : Call ClassFce.Pis_Answer(fw, "PREKROCEN_CAS")
                                        Case ChybaSubKodType.PREKROCEN_SEZNAM : Call ClassFce.Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                        Case ChybaSubKodType.NENI_OPRAVNENI : Call ClassFce.Pis_Answer(fw, "NENI_OPRAVNENI")
                                        Case ChybaSubKodType.NEPLATNY_CAS : Call ClassFce.Pis_Answer(fw, "NEPLATNY_CAS")
                                        Case ChybaSubKodType.NEPLATNA_VERZE : Call ClassFce.Pis_Answer(fw, "NEPLATNA_VERZE")
                                        Case ChybaSubKodType.NENI_K_DISPOZICI : Call ClassFce.Pis_Answer(fw, "NENI_K_DISPOZICI")
                                        Case ChybaSubKodType.NEVALIDNI_DATA : Call ClassFce.Pis_Answer(fw, "NEVALIDNI_DATA")
                                        Case ChybaSubKodType.APLIKACNI_CHYBA : Call ClassFce.Pis_Answer(fw, "APLIKACNI_CHYBA")
                                        Case ChybaSubKodType.SPECIFIKACE_V_POPISU : Call ClassFce.Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                        Case Else : Call ClassFce.Pis_Answer(fw, "NEZNAMA_CHYBA")
                                    End Select
                                    Call ClassFce.Pis_Answer(fw, .Popis)
                                End With
                            Next
                        End If
                    End If
                End With
                'AplikacniStatus ------------------------------------------------------------------
                With .AplikacniStatus
                    ' Unlike the status block, only the first application detail is read and later
                    ' entries are not written. A missing Item or Popis is replaced by a fixed
                    ' placeholder, so an error with details still gives two lines.
                    If .VysledekKod = AplikacniStatusKodType.CHYBA Then
                        If Not IsNothing(.VysledekDetail) Then
                            ' An empty VysledekDetail array makes index 0 throw, and the Catch
                            ' then writes the exception message instead.
                            If Not IsNothing(.VysledekDetail(0).Item) Then
                                Call ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)
                            Else
                                Call ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                            End If
                            If Not IsNothing(.VysledekDetail(0).Popis) Then
                                Call ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)
                            Else
                                Call ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                            End If
                        End If
                    ' Warnings are handled the same way as errors, with their own placeholder
                    ' texts.
                    ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                        If Not IsNothing(.VysledekDetail) Then
                            If Not IsNothing(.VysledekDetail(0).Item) Then
                                Call ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)
                            Else
                                Call ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                            End If
                            If Not IsNothing(.VysledekDetail(0).Popis) Then
                                Call ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)
                            Else
                                Call ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                            End If
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            ' Any failure, such as a missing OdpovedHlavicka, stops the writing at that point;
            ' lines already written stay, and the message follows them.
            Call ClassFce.Pis_Answer(fw, ex.Message)
        End Try
    End Sub
#End Region

#Region "Vypis výsledku do FRM res_Rtb"
    ''' <summary>
    ''' Appends to pStr instead of returning text, so whatever the caller's string already held is
    ''' kept in front of the report.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef outResponse As IkreDpnPripravPodaniOdpovedType)
        Try
            With outResponse
                'Status ----------------------------------------------------------------------
                pStr &= "  ---------------------  VÝSLEDKY -----------------------------------" & vbCrLf
                With .OdpovedHlavicka.OdpovedInfo.Status
                    If .VysledekKod = StatusKodType.OK Then
                        ' PadRight(40) puts all values in one column: the 15-character label "
                        ' Výsledek kód:" gets 25 spaces, so "OK" starts at column 41.
                        pStr &= "  Výsledek kód:".PadRight(40) & "OK" & vbCrLf
                        If Not IsNothing(.VysledekDetail) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &= "  Popis:".PadRight(40) & .Popis & vbCrLf
                                End With
                            Next
                        End If
                    ' The error branch prints a subcode name and description per detail, using the
                    ' same mapping as Pis_Chyba_Answer, with unknown subcodes shown as
                    ' NEZNAMA_CHYBA.
                    ElseIf .VysledekKod = StatusKodType.CHYBA Then
                        pStr &= "  Výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                        If Not IsNothing(.VysledekDetail) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    Select Case .ChybaSubKod
                                        Case ChybaSubKodType.PREKROCEN_CAS : pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbCrLf
                                        Case ChybaSubKodType.PREKROCEN_SEZNAM : pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbCrLf
                                        Case ChybaSubKodType.NENI_OPRAVNENI : pStr &= "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbCrLf
                                        Case ChybaSubKodType.NEPLATNY_CAS : pStr &= "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbCrLf
                                        Case ChybaSubKodType.NEPLATNA_VERZE : pStr &= "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbCrLf
                                        Case ChybaSubKodType.NENI_K_DISPOZICI : pStr &= "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbCrLf
                                        Case ChybaSubKodType.NEVALIDNI_DATA : pStr &= "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbCrLf
                                        Case ChybaSubKodType.APLIKACNI_CHYBA : pStr &= "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbCrLf
                                        Case ChybaSubKodType.SPECIFIKACE_V_POPISU : pStr &= "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbCrLf
                                        Case Else : pStr &= "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbCrLf
                                    End Select
                                    pStr &= "  Popis:".PadRight(40) & .Popis & vbCrLf
                                End With
                            Next
                        End If
                    End If
                End With
                'AplikacniStatus ------------------------------------------------------------------
                With .AplikacniStatus
                    ' This block reports OK details too and walks every entry, whereas
                    ' Pis_Chyba_Answer writes only the first error or warning.
                    If .VysledekKod = AplikacniStatusKodType.OK Then
                        pStr &= "  AS výsledek kód:".PadRight(40) & "OK" & vbCrLf
                        If Not IsNothing(.VysledekDetail) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    ' Concatenating Nothing with & yields empty text, so a missing
                                    ' Item or Popis gives a label with no value rather than an
                                    ' exception.
                                    pStr &= "  AS Item:".PadRight(40) & .Item & vbCrLf
                                    pStr &= "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = AplikacniStatusKodType.CHYBA Then
                        pStr &= "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                        If Not IsNothing(.VysledekDetail) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &= "  AS chyba:".PadRight(40) & .Item & vbCrLf
                                    pStr &= "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                        pStr &= "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbCrLf
                        If Not IsNothing(.VysledekDetail) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &= "  AS varování:".PadRight(40) & .Item & vbCrLf
                                    pStr &= "  AS varování popis:".PadRight(40) & .Popis & vbCrLf
                                End With
                            Next
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            ' Text appended before the failure stays in pStr, and the message is added on its own
            ' line.
            pStr &= ex.Message & vbCrLf
        End Try
    End Sub
#End Region

#Region "Naplnění požadavku tlačebj + výstupního"
    'Naplnění hlavičky vstupního požadavku
    Private Shared Function Fill_PozadavekHlavicka(ByRef hlavickaDpn As TypHlavickaDpn) As IkreDpnPozadavekHlavickaType
        ' Assigning to the function name sets the return value up front; the Return Nothing in the
        ' Catch replaces it, so callers must test for Nothing.
        Fill_PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
        Try
            With Fill_PozadavekHlavicka
                ' DilDpn is converted by ClassFce.MyCInt before Dej_KodSluzbyDpn picks the service
                ' code from it.
                .KodSluzby = Dej_KodSluzbyDpn(ClassFce.MyCInt(hlavickaDpn.DilDpn))
                .PozadavekInfo = New PozadavekInfoType
                With .PozadavekInfo
                    ' Format "o" is the round-trip ISO 8601 pattern, giving local time with seven
                    ' fractional-second digits and the UTC offset.
                    .Cas = Now.ToString("o")

                    ' Optional fields are set only when Je_Text accepts the source value;
                    ' otherwise they stay Nothing.
                    If ClassFce.Je_Text(hlavickaDpn.DuvodUcel) Then .DuvodUcel = hlavickaDpn.DuvodUcel  'hlavni důvod z toho dne
                    If ClassFce.Je_Text(hlavickaDpn.Popis) Then .Popis = hlavickaDpn.Popis

                    ' The input channel and the requested output channel are both fixed to B2B,
                    ' whatever the header holds.
                    .VstupniKanalId = KanalIdType.B2B                               'Vstupní kanál hledáme pro určení třídy XXXXX
                    .PozadovanyVystupniKanalId = KanalIdType.B2B                    'Kam to chceme vstupní kanál hledáme pro určení třídy XXXXX
                End With
                .KlientInfo = New KlientInfoType
                With .KlientInfo
                    ' The client type is fixed to PZS; the header supplies only identity and
                    ' organisation data.
                    .TypKlienta = TypKlientaType.PZS
                    ' KlientId is copied unconditionally, unlike the optional fields around it.
                    .KlientId = hlavickaDpn.IcpE

                    If ClassFce.Je_Text(hlavickaDpn.PriJmeLek) Then .JmenoUzivatele = hlavickaDpn.PriJmeLek

                    ' OrganizaceInfo is created even when none of its four fields gets a value.
                    .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo()
                    With .OrganizaceInfo
                        If ClassFce.Je_Text(hlavickaDpn.NazOrd) Then .NazevOrganizace = hlavickaDpn.NazOrd
                        If ClassFce.Je_Text(hlavickaDpn.Ico) Then .ICO = hlavickaDpn.Ico

                        If ClassFce.Je_Text(hlavickaDpn.VarSym) Then .VariabilniSymbol = hlavickaDpn.VarSym
                        If ClassFce.Je_Text(hlavickaDpn.CisCer) Then .CisloCertifikatu = hlavickaDpn.CisCer
                    End With
                    If ClassFce.Je_Text(hlavickaDpn.IdDatSchr) Then .IdentifikatorDatoveSchranky = hlavickaDpn.IdDatSchr
                End With
            End With
        Catch ex As Exception
            ' The message and method name go to ClassFce.Zapis_Chyby_do_Answer_TMP, and the partly
            ' filled header is discarded.
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_PozadavekHlavicka")
            Return Nothing
        End Try
    End Function

    'Naplnění údajů pojištenec
    Private Shared Function Fill_Pojistenec(ByRef outPojistenec As TypPojistenec) As PojistenecDpnType
        ' Same pattern as the header: the result is created first and each field is copied only
        ' when Je_Text accepts it.
        Fill_Pojistenec = New PojistenecDpnType
        Try
            With Fill_Pojistenec
                If ClassFce.Je_Text(outPojistenec.Jme) Then .Jmeno = outPojistenec.Jme
                If ClassFce.Je_Text(outPojistenec.Pri) Then .Prijmeni = outPojistenec.Pri
                If ClassFce.Je_Text(outPojistenec.Tit) Then .Titul = outPojistenec.Tit
                ' Rc is stored in the Item property of PojistenecDpnType.
                If ClassFce.Je_Text(outPojistenec.Rc) Then .Item = outPojistenec.Rc
                ' A KontaktType is created only when a phone number is present, so Kontakt stays
                ' Nothing otherwise.
                If ClassFce.Je_Text(outPojistenec.Tel) Then
                    .Kontakt = New KontaktType
                    .Kontakt.Telefon = outPojistenec.Tel
                End If
            End With
        Catch ex As Exception
            Call ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_Pojistenec")
            ' Returns Nothing instead of a partly filled insured person, after the error is
            ' recorded through ClassFce.Zapis_Chyby_do_Answer_TMP.
            Return Nothing
        End Try
    End Function
#End Region

End Class
End Namespace
