' Prepares filings of eight kinds (parts 1 to 8), sends them to a remote SOAP service and reports
' the outcome through text files. Np_PripravPodani is the entry point: it clears the answer and
' print-state files, optionally writes a sample input file, reads NpPripravPodani.tmp line by line
' into the nested TypNpPripravPodani structure, validates it and hands it to
' Send_Np_PripravPodani. That method picks a Fill_ builder by the DilNp part number, calls the
' matching service operation with a client certificate, and writes Answer.tmp with either the
' success values or the error details. Depending on CoTiskDokl it also prints a PDF document, or
' prints without sending. The line layout of the input file is shared by
' Zapis_NpPripravPodani_do_TMP and Nacteni_NpPripravPodani and must stay identical in both.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Extensions
Imports MelvoVan.NpPripravPodani

Namespace Np
Public Class ClassNpPripravPodani

    ''' <summary>
    ''' Class-wide NLog logger. Only the Catch in Send_Np_PripravPodani writes to it. It passes the
    ''' whole exception, and the message is then also reported through Zapis_Chyby_do_Answer_TMP.
    ''' </summary>
    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Number of child hospitalisation slots in a part 8 filing. TypPhdzd.Initialize sizes its
    ''' source array with it (upper bound 6, slots 1 to 6 used). Fill_IkreNpPripravPodaniPhdzd sizes
    ''' the request array with CPocHosp - 1 (upper bound 5, indices 0 to 5). The loops that walk
    ''' these slots are written as 1 To 6, so they have to change together with this constant.
    ''' </summary>
    Private Const CPocHosp As Integer = 6
    ''' <summary>
    ''' One filing as carried through the temp file. HlavickaNp and OsetrovanaOsoba feed every part.
    ''' Of the remaining blocks, only the one selected by HlavickaNp.DilNp is read, written and
    ''' sent: Rpop for parts 1 and 2, PtNp for 3, HolNp for 4, Rpdp1 for 5, Rpdp2 for 6, Pdp for 7
    ''' and Phdzd for 8. Every value is held as text and is converted to dates or enums only inside
    ''' the Fill_ builders. Phdzd.Initialize must run before the structure is cleared, read or
    ''' written.
    ''' </summary>
    Public Structure TypNpPripravPodani
        Public HlavickaNp As TypHlavickaNp
        Public OsetrovanaOsoba As TypOsetrovanaOsoba
        Public Rpop As TypRpop
        Public PtNp As TypPtNp
        Public HolNp As TypHolNp
        Public Rpdp1 As TypRpdp1
        Public Rpdp2 As TypRpdp2
        Public Pdp As TypPdp
        Public Phdzd As TypPhdzd
        ''' <summary>
        ''' Free-text note carried as a single line of the temp file after the part block; no Fill_
        ''' builder places it into a request. A line break inside it would shift every Param line
        ''' that follows.
        ''' </summary>
        Public Pozn As String
        ''' <summary>
        ''' Printing and output options read at the end of the temp file. They steer
        ''' Send_Np_PripravPodani and the PDF step and are not copied into any request.
        ''' </summary>
        Public Param As TypParam
    End Structure

    ''' <summary>
    ''' Header block shared by all eight parts. Fill_PozadavekHlavicka turns it into the request
    ''' header. Each Fill_ builder copies the issuing doctor (NazOrd, Ico, Icz, IcpE, PriJmeLek),
    ''' KodOssz, CisloRozh and OprPod into the part's body. Kontrola_Naplneni_NpPripravPodani
    ''' requires DilNp 1 to 8, a non-empty SuklSn, PriJmeLek and NazOrd, an eight-digit IcpE and
    ''' Ico, and a decision number accepted by Test_CislaRozhodnuti.
    ''' </summary>
    Public Structure TypHlavickaNp
        ''' <summary>
        ''' Part number as text, parsed back with MyCInt wherever a branch is chosen. Parts 1 and 2
        ''' share the Rpop block, and Dej_KodSluzbyNp maps the number to the service code name.
        ''' </summary>
        Public DilNp As String
        ''' <summary>
        ''' Serial number of the client certificate. Send_Np_PripravPodani looks it up in the
        ''' current user's personal store, so a value not found there stops the send with an
        ''' exception before any request goes out.
        ''' </summary>
        Public SuklSn As String
        Public VerzeDr As String
        Public Popis As String
        ''' <summary>
        ''' Must be eight digits to pass validation. It is also sent as KlientId in the request
        ''' header and forms the first eight characters of the decision numbers generated in
        ''' Vzorove_Naplneni_NpPripravPodani.
        ''' </summary>
        Public IcpE As String
        Public PriJmeLek As String
        Public NazOrd As String
        Public Ico As String
        Public Icz As String
        Public VarSym As String
        Public CisCer As String
        Public IdDatSchr As String
        Public KodOssz As String
        Public PracOssz As String
        Public DuvodUcel As String
        ''' <summary>
        ''' Decision number, sent as CisloRozhodnuti in every part. In generated numbers, the three
        ''' characters from index 14 are the counter that Zapis_CisloRozhNp stores after a
        ''' successful send.
        ''' </summary>
        Public CisloRozh As String
        ''' <summary>
        ''' Corrective-filing flag. The exact text "1" is sent as PriznakType.A and any other value
        ''' as N; validation rewrites anything other than "1" to "0".
        ''' </summary>
        Public OprPod As String
        ''' <summary>
        ''' Issue date text used as DatumVystaveni by parts 1, 5, 7 and 8. Parts 2, 3, 4 and 6 take
        ''' their issue date from DatVysUkonRpop, DatVysPtNp, DatVysHolNp and DatVysUkonRpdp
        ''' instead. It goes through Convert.ToDateTime without a prior Platne_Datum check, so an
        ''' empty or unparsable value makes the builder fail.
        ''' </summary>
        Public DatVys As String
    End Structure
    ''' <summary>
    ''' Treated person, sent as OsetrovanaOsoba in parts 1 to 6, as Pojistenka in part 7 and as Dite
    ''' in part 8. The builders copy Jme, Pri, Rc (into the Item member), Tel and Email, each only
    ''' when Je_Text accepts it.
    ''' </summary>
    Public Structure TypOsetrovanaOsoba
        Public Jme As String
        Public Pri As String
        Public Tit As String
        Public Rc As String
        Public DatNar As String
        Public Tel As String
        Public Email As String
    End Structure
    ''' <summary>
    ''' Care reason for parts 1 and 2. TypRpop "1", "2" or "3" chooses the element name Onemocnela,
    ''' NarizenaKarantena or NemuzePecovatODite. Priznak "1" gives the value A and anything else
    ''' gives N. Any other TypRpop leaves the element empty.
    ''' </summary>
    Public Structure TypUdajeOsetrovaniPece
        Public Priznak As String
        Public TypRpop As String
    End Structure
    ''' <summary>
    ''' Block shared by parts 1 and 2. Part 1 sends DatOd. Part 2 sends DatOd and DatDo and takes
    ''' its issue date from DatVysUkonRpop. Dates are sent only when Platne_Datum accepts them.
    ''' </summary>
    Public Structure TypRpop
        Public UdajeOsetrovaniPece As TypUdajeOsetrovaniPece
        Public DatOd As String
        Public DatDo As String
        Public DatKontroly As String
        Public DatVysUkonRpop As String
    End Structure
    ''' <summary>
    ''' Part 3 block. DatumKeDni and KontrolaDatum are sent only when Platne_Datum accepts them.
    ''' DatVysPtNp is the issue date and is converted without that check.
    ''' </summary>
    Public Structure TypPtNp
        Public DatumKeDni As String
        Public KontrolaDatum As String
        Public DatVysPtNp As String
    End Structure
    ''' <summary>
    ''' Part 4 block. PrevzetiPredani "1" sends a taking-into-care record, with the handing-over
    ''' doctor taken from NazevPzs, IcoPzs, IczPzs, IcpE and JmenoLekare. "2" sends a handing-over
    ''' record without a doctor, and other values send neither. The hospitalisation pair and the
    ''' diagnosis pair are each sent only when at least one of their values is present.
    ''' </summary>
    Public Structure TypHolNp
        Public PrevzetiPredani As String
        Public DatumZmeny As String
        Public NazevPzs As String
        Public IcoPzs As String
        Public IczPzs As String
        Public IcpE As String
        Public JmenoLekare As String
        Public HospitalizaceOd As String
        Public HospitalizaceDo As String
        Public DatumZmenyDg As String
        Public KodDiagnozy As String
        Public DatVysHolNp As String
    End Structure
    ''' <summary>
    ''' Address of the treated person for part 5. The builder creates the address element in every
    ''' part 5 request and copies each field only when it holds text.
    ''' </summary>
    Public Structure TypAdresa
        Public Ulice As String
        Public CisPop As String
        Public CisOri As String
        Public NazevObce As String
        Public Psc As String
        Public KodStatu As String
    End Structure
    ''' <summary>
    ''' Data for DruhRdpd1 "1" in part 5: the hospitalisation period, diagnosis code and check date.
    ''' </summary>
    Public Structure TypUkonceniHospitalizace
        Public DatumOd As String
        Public DatumDo As String
        Public KodDiagnozy As String
        Public KontrolaDatum As String
    End Structure
    ''' <summary>
    ''' Data for DruhRdpd1 "2" in part 5: start date, diagnosis code and an optional check date.
    ''' </summary>
    Public Structure TypInkurabilniStav
        Public DatumOd As String
        Public KodDiagnozy As String
        Public KontrolaDatum As String
    End Structure
    ''' <summary>
    ''' Data for DruhRdpd1 "3" in part 5, referring to an earlier decision by its number and start
    ''' date.
    ''' </summary>
    Public Structure TypPredchoziRozhodnuti
        Public CisloRozhodnuti As String
        Public DatumOd As String
        Public KontrolaDatum As String
    End Structure
    ''' <summary>
    ''' Part 5 block. DruhRdpd1 selects which of UkonceniHospitalizace, InkurabilniStav and
    ''' PredchoziRozhodnuti becomes the body's Item. The other two are still read and written to the
    ''' temp file but not sent. NazevPzs, SidloPzs and IczPzs fill KontrolaLekar in whichever record
    ''' is chosen.
    ''' </summary>
    Public Structure TypRpdp1
        Public DruhRdpd1 As String
        Public Adresa As TypAdresa
        Public UkonceniHospitalizace As TypUkonceniHospitalizace
        Public InkurabilniStav As TypInkurabilniStav
        Public PredchoziRozhodnuti As TypPredchoziRozhodnuti
        Public NazevPzs As String
        Public SidloPzs As String
        Public IczPzs As String
    End Structure
    ''' <summary>
    ''' Part 6 block: final diagnosis code, end date, and the issue date that replaces the header's
    ''' DatVys.
    ''' </summary>
    Public Structure TypRpdp2
        Public KodKonecneDiagnozy As String
        Public DatumDo As String
        Public DatVysUkonRpdp As String
    End Structure
    ''' <summary>
    ''' Part 7 block. TypDatumu "0" sends Datum as DatumOcekavanehoPorodu and "1" sends it as
    ''' DatumPorodu. Datum is sent only when Platne_Datum accepts it.
    ''' </summary>
    Public Structure TypPdp
        Public TypDatumu As String
        Public Datum As String
    End Structure
    ''' <summary>
    ''' Part 8 block of child hospitalisation periods. HospitDite is a plain array field, so it is
    ''' Nothing until Initialize runs. Vynulovani_NpPripravPodani always indexes it, and the temp
    ''' file reader and writer do so for part 8, so each would throw on a NullReferenceException
    ''' without it.
    ''' </summary>
    Public Structure TypPhdzd
        Public HospitDite() As TypHospitalizace
        ''' <summary>
        ''' ReDim to upper bound CPocHosp gives seven slots, 0 to 6. Index 0 is never filled or read
        ''' by this class; slots 1 to 6 hold the periods in order. Calling Initialize again replaces
        ''' the array and discards any values already stored.
        ''' </summary>
        Public Sub Initialize()
            ReDim HospitDite(CPocHosp)
        End Sub
    End Structure
    ''' <summary>
    ''' One period; both texts must pass Platne_Datum for the period to be sent.
    ''' </summary>
    Public Structure TypHospitalizace
        Public DatumOd As String
        Public DatumDo As String
    End Structure
    ''' <summary>
    ''' Output options. CoTiskDokl "0" only sends, "1" only prints, and "2" sends and then prints
    ''' after a fully successful answer; validation also accepts "3" and "4". TiskS (0 direct, 1
    ''' own, 2 external per the validation text), TypViewer (0 or 1) and PrintName are checked only
    ''' when printing is requested. Eu must be "0" or "1" and defaults to "0".
    ''' Nacteni_NpPripravPodani overwrites TiskS with "2" and TypViewer with "1" after reading them.
    ''' </summary>
    Public Structure TypParam
        Public CoTiskDokl As String
        Public TiskS As String
        Public PrintName As String
        Public Eu As String
        Public TypViewer As String
    End Structure


#Region "---------------- FUNKCE MODULU ---------------- NÁVRH"

    ''' <summary>
    ''' Writes the failure details of a response to the already open Answer.tmp writer. The first
    ''' line is typDpn, where the caller passes its own name. When the transport status is CHYBA,
    ''' two lines follow per status detail: the sub-code name and its Popis. When the application
    ''' status is CHYBA or VAROVANI, it adds the Item and Popis of the first detail only, writing a
    ''' fixed placeholder line for each missing value. An exception while walking the response is
    ''' written as its message instead of propagating.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String, ByRef response As IkreNpPripravPodaniOdpovedType, ByRef fw As System.IO.StreamWriter)
        Pis_Answer(fw, typDpn)
        Try
            With response
                If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.CHYBA Then
                    If Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status.VysledekDetail) Then
                        For rad As Integer = 0 To .OdpovedHlavicka.OdpovedInfo.Status.VysledekDetail.Length - 1
                            With .OdpovedHlavicka.OdpovedInfo.Status.VysledekDetail(rad)
                                ' Unknown sub-codes are written as NEZNAMA_CHYBA, so every detail
                                ' still yields one name line followed by one Popis line.
                                Select Case .ChybaSubKod
                                    Case ChybaSubKodType.PREKROCEN_CAS
                                        Pis_Answer(fw, "PREKROCEN_CAS")
                                    Case ChybaSubKodType.PREKROCEN_SEZNAM
                                        Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                    Case ChybaSubKodType.NENI_OPRAVNENI
                                        Pis_Answer(fw, "NENI_OPRAVNENI")
                                    Case ChybaSubKodType.NEPLATNY_CAS
                                        Pis_Answer(fw, "NEPLATNY_CAS")
                                    Case ChybaSubKodType.NEPLATNA_VERZE
                                        Pis_Answer(fw, "NEPLATNA_VERZE")
                                    Case ChybaSubKodType.NENI_K_DISPOZICI
                                        Pis_Answer(fw, "NENI_K_DISPOZICI")
                                    Case ChybaSubKodType.NEVALIDNI_DATA
                                        Pis_Answer(fw, "NEVALIDNI_DATA")
                                    Case ChybaSubKodType.APLIKACNI_CHYBA
                                        Pis_Answer(fw, "APLIKACNI_CHYBA")
                                    Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                        Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                    Case Else
                                        Pis_Answer(fw, "NEZNAMA_CHYBA")
                                End Select
                                Pis_Answer(fw, .Popis)
                            End With
                        Next
                    End If
                End If
                ' Checked independently of the transport status. A response with status OK but
                ' application status CHYBA or VAROVANI therefore still reports the application
                ' detail here.
                With .AplikacniStatus
                    If .VysledekKod = AplikacniStatusKodType.CHYBA Then
                        If Not IsNothing(.VysledekDetail) Then
                            ' Only element 0 is read. A non-null but empty detail array raises an
                            ' IndexOutOfRangeException, which the Catch below writes as its
                            ' message.
                            If Not IsNothing(.VysledekDetail(0).Item) Then Pis_Answer(fw, .VysledekDetail(0).Item) Else Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                            If Not IsNothing(.VysledekDetail(0).Popis) Then Pis_Answer(fw, .VysledekDetail(0).Popis) Else Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                        End If
                    ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                        If Not IsNothing(.VysledekDetail) Then
                            If Not IsNothing(.VysledekDetail(0).Item) Then Pis_Answer(fw, .VysledekDetail(0).Item) Else Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                            If Not IsNothing(.VysledekDetail(0).Popis) Then Pis_Answer(fw, .VysledekDetail(0).Popis) Else Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                        End If
                    End If
                End With
            End With

        Catch ex As Exception
            Pis_Answer(fw, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a readable summary of both status levels of a response to pStr for the diagnostic
    ''' window. It lists every status detail with its sub-code name and Popis, and every
    ''' application-status detail with Item and Popis. Labels are padded to 40 characters so the
    ''' values line up in one column. Unlike Pis_Chyba_Answer, it also lists details for OK results
    ''' and walks all application details, not just the first. An exception is appended as its
    ''' message, and the text built so far is kept.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef response As IkreNpPripravPodaniOdpovedType)
        Try
            With response
                pStr &= "  ---------------------  VÝSLEDKY -----------------------------------" & vbNewLine
                With .OdpovedHlavicka.OdpovedInfo.Status
                    If .VysledekKod = StatusKodType.OK Then
                        pStr &= "  Výsledek kód:".PadRight(40) & "OK" & vbNewLine
                        If Not IsNothing(.VysledekDetail) Then
                            For rad As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(rad)
                                    pStr &= "  Popis:".PadRight(40) & .Popis & vbNewLine
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = StatusKodType.CHYBA Then
                        pStr &= "  Výsledek kód:".PadRight(40) & "CHYBA" & vbNewLine
                        If Not IsNothing(.VysledekDetail) Then
                            For rad As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(rad)

                                    ' Same sub-code-to-name mapping as Pis_Chyba_Answer, so the
                                    ' file and the window name errors identically.
                                    Select Case .ChybaSubKod
                                        Case ChybaSubKodType.PREKROCEN_CAS
                                            pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbNewLine
                                        Case ChybaSubKodType.PREKROCEN_SEZNAM
                                            pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbNewLine
                                        Case ChybaSubKodType.NENI_OPRAVNENI
                                            pStr &= "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbNewLine
                                        Case ChybaSubKodType.NEPLATNY_CAS
                                            pStr &= "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbNewLine
                                        Case ChybaSubKodType.NEPLATNA_VERZE
                                            pStr &= "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbNewLine
                                        Case ChybaSubKodType.NENI_K_DISPOZICI
                                            pStr &= "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbNewLine
                                        Case ChybaSubKodType.NEVALIDNI_DATA
                                            pStr &= "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbNewLine
                                        Case ChybaSubKodType.APLIKACNI_CHYBA
                                            pStr &= "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbNewLine
                                        Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            pStr &= "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbNewLine
                                        Case Else
                                            pStr &= "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbNewLine
                                    End Select
                                    pStr &= "  Popis:".PadRight(40) & .Popis & vbNewLine
                                End With
                            Next
                        End If
                    End If
                End With
                With .AplikacniStatus
                    ' The three application-status branches print Item and Popis for every detail;
                    ' other status values add nothing.
                    If .VysledekKod = AplikacniStatusKodType.OK Then
                        pStr &= "  AS výsledek kód:".PadRight(40) & "OK" & vbNewLine
                        If Not IsNothing(.VysledekDetail) Then
                            For rad As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(rad)
                                    pStr &= "  AS Item:".PadRight(40) & .Item & vbNewLine
                                    pStr &= "  AS popis:".PadRight(40) & .Popis & vbNewLine
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = AplikacniStatusKodType.CHYBA Then
                        pStr &= "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbNewLine
                        If Not IsNothing(.VysledekDetail) Then
                            For rad As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(rad)
                                    pStr &= "  AS chyba:".PadRight(40) & .Item & vbNewLine
                                    pStr &= "  AS popis:".PadRight(40) & .Popis & vbNewLine
                                End With
                            Next
                        End If
                    ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                        pStr &= "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbNewLine
                        If Not IsNothing(.VysledekDetail) Then
                            For rad As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(rad)
                                    pStr &= "  AS varování:".PadRight(40) & .Item & vbNewLine
                                    pStr &= "  AS varování popis:".PadRight(40) & .Popis & vbNewLine
                                End With
                            Next
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            pStr &= ex.Message & vbNewLine
        End Try
    End Sub

    ''' <summary>
    ''' Maps the part number to the service code name placed in the request header's KodSluzby and
    ''' shown in the diagnostic window: 1 Rpop1, 2 Rpop2, 3 PtNp, 4 HolNp, 5 Rpdp1, 6 Rpdp2, 7 Pdp,
    ''' 8 Phdzd, each prefixed with IkreNpPripravPodani. Validation limits DilNp to 1 to 8 before
    ''' any request is built.
    ''' </summary>
    Private Shared Function Dej_KodSluzbyNp(ByVal dilNp As Integer) As String
        '<> [1-RPOP1, 2-RPOP2, 3-PTNP, 4-HOLNP, 5-RPDP1, 6-RPDP2, 7-PDP, 8-PHDZD]
        Select Case dilNp
            Case 1
                Return "IkreNpPripravPodaniRpop1"
            Case 2
                Return "IkreNpPripravPodaniRpop2"
            Case 3
                Return "IkreNpPripravPodaniPtNp"
            Case 4
                Return "IkreNpPripravPodaniHolNp"
            Case 5
                Return "IkreNpPripravPodaniRpdp1"
            Case 6
                Return "IkreNpPripravPodaniRpdp2"
            Case 7
                Return "IkreNpPripravPodaniPdp"
            Case 8
                Return "IkreNpPripravPodaniPhdzd"
            ' Out-of-range values yield an empty code rather than an exception.
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the next three-digit sequence number for generated decision numbers. It reads the
    ''' first line of a fixed counter file, converts it with MyCLng and, when pridat is True, adds
    ''' one before formatting with "000". If MyCLng reads a stored "041" as 41, the result is "042"
    ''' with pridat and "041" without. Nothing is written back here. Zapis_CisloRozhNp stores the
    ''' number only after a successful send, so repeated generations without a send reuse the same
    ''' value.
    ''' </summary>
    Private Shared Function Dej_CisloRozhNp(ByVal pridat As Boolean) As String
        Dim strCislo As String = Nothing
        Try
            ' A missing counter file is created holding "001", and "001" is returned directly
            ' whatever pridat says.
            If File_Exists("D:\CisloRozhNp.txt") Then
                Using fr = New StreamReader("D:\CisloRozhNp.txt", System.Text.Encoding.Default)
                    ' An empty file leaves strCislo as Nothing, which is passed to MyCLng as is.
                    If Not fr.Peek() < 0 Then
                        strCislo = fr.ReadLine
                    End If
                End Using
                If pridat Then
                    ' Format with "000" pads to at least three digits but does not cut longer
                    ' values. A count above 999 yields four characters and no longer fits the
                    ' three-character slot that Zapis_CisloRozhNp reads back.
                    Return (Format(MyCLng(strCislo) + 1, "000"))
                Else
                    Return (Format(MyCLng(strCislo), "000"))
                End If
            Else
                Using fw = New StreamWriter("D:\CisloRozhNp.txt", False, System.Text.Encoding.Default)
                    fw.WriteLine("001")
                    fw.Close()
                End Using
                Return "001"
            End If
        Catch e As Exception
            If GlobalParams.HlaAll Then MsgBox(e.Message, MsgBoxStyle.Critical, "Dej_CisloRozhNp ...")
            Return "001"
        End Try
    End Function
    ''' <summary>
    ''' Stores the counter part of a decision number so the next Dej_CisloRozhNp(True) continues
    ''' from it. Generated numbers are IcpE (8 characters), a two-digit year (2), month and day (4),
    ''' the counter (3) and a one-letter suffix. Substring(14, 3) therefore takes exactly the
    ''' counter: for "12345678" + yy + MMdd + "042" + "N" it stores "042". A number shorter than 17
    ''' characters throws; the exception is caught and shown only when GlobalParams.HlaAll is set.
    ''' </summary>
    Private Shared Sub Zapis_CisloRozhNp(ByVal cisloRozh As String)
        Try
            Using fw = New StreamWriter("D:\CisloRozhNp.txt", False, System.Text.Encoding.Default)
                ' The file is overwritten (append False), so it holds just the last stored
                ' counter.
                fw.WriteLine(cisloRozh.Substring(14, 3))
                fw.Close()
            End Using
        Catch e As Exception
            If GlobalParams.HlaAll Then MsgBox(e.Message, MsgBoxStyle.Critical, "Zapis_CisloRozhNp ...")
        End Try
    End Sub
#End Region

#Region "---------------- FILL PROCEDURES PART OF MODULU ------------"

    '=====================================================================================================================
    Private Shared Function Fill_PozadavekHlavicka(ByRef hlavickaNp As TypHlavickaNp) As IkreDpnPozadavekHlavickaType
        ' Builds the request header shared by every part. KodSluzby comes from Dej_KodSluzbyNp,
        ' the time comes from the local clock, both channels are set to B2B, and the client is
        ' typed as PZS with IcpE as its id. Optional texts are copied only when Je_Text accepts
        ' them, so empty inputs leave those members Nothing. On an exception, the message goes to
        ' Zapis_Chyby_do_Answer_TMP and Nothing is returned. The calling builder stores that
        ' Nothing in PozadavekHlavicka without checking it.
        Dim iPozadavekHlavicka As New IkreDpnPozadavekHlavickaType()
        Try
            With iPozadavekHlavicka
                .KodSluzby = Dej_KodSluzbyNp(MyCInt(hlavickaNp.DilNp))
                .PozadavekInfo = New PozadavekInfoType
                With .PozadavekInfo
                    ' The current time is turned into round-trip ("o") text and parsed back with
                    ' CDate, so Cas holds the local clock time at the moment the header is built.
                    .Cas = CDate(Now().ToString("o"))
                    If Je_Text(hlavickaNp.DuvodUcel) Then .DuvodUcel = hlavickaNp.DuvodUcel
                    If Je_Text(hlavickaNp.Popis) Then .Popis = hlavickaNp.Popis
                    .VstupniKanalId = KanalIdType.B2B
                    .PozadovanyVystupniKanalId = KanalIdType.B2B
                End With

                .KlientInfo = New KlientInfoType
                With .KlientInfo
                    .TypKlienta = TypKlientaType.PZS
                    ' KlientId is assigned even when empty, unlike the optional members around it;
                    ' validation has already required eight digits.
                    .KlientId = hlavickaNp.IcpE
                    If Je_Text(hlavickaNp.PriJmeLek) Then .JmenoUzivatele = hlavickaNp.PriJmeLek
                    .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                    With .OrganizaceInfo
                        If Je_Text(hlavickaNp.NazOrd) Then .NazevOrganizace = hlavickaNp.NazOrd
                        If Je_Text(hlavickaNp.Ico) Then .ICO = hlavickaNp.Ico
                        If Je_Text(hlavickaNp.VarSym) Then .VariabilniSymbol = hlavickaNp.VarSym
                        If Je_Text(hlavickaNp.CisCer) Then .CisloCertifikatu = hlavickaNp.CisCer
                    End With
                    If Je_Text(hlavickaNp.IdDatSchr) Then .IdentifikatorDatoveSchranky = hlavickaNp.IdDatSchr
                End With

            End With
            Return iPozadavekHlavicka
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_PozadavekHlavicka")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 1 request from the header, the treated person and the Rpop block. Every
    ''' Fill_ builder repeats this pattern: service version from VerzeDr, the shared header from
    ''' Fill_PozadavekHlavicka, then a body with decision number, issue date, KodOssz, issuing
    ''' doctor, corrective flag and person, followed by the part's own data. Optional date texts
    ''' pass Platne_Datum first, while the issue date is converted directly. Any exception is
    ''' reported through Zapis_Chyby_do_Answer_TMP and makes the result Nothing, which
    ''' Send_Np_PripravPodani treats as failure before calling the service.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniRpop1(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniRpop1Type
        Dim npRpop1Type As New IkreNpPripravPodaniRpop1Type()
        Try

            With npRpop1Type

                ' verzeSluzby stays unset when VerzeDr is empty.
                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniRpop1DataType
                With .PozadavekData
                    .PodaniRpop1 = New PodaniRpop1Type

                    With .PodaniRpop1
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        ' Convert.ToDateTime returns DateTime.MinValue for a Nothing string and
                        ' throws for an empty or unparsable one. The throw lands in the Catch, and
                        ' the builder returns Nothing.
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.HlavickaNp.DatVys)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        ' The issuing doctor comes from the header; each member is set only when
                        ' its text is non-empty.
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        ' Only the exact text "1" marks a corrective filing. After validation, the
                        ' value is always "1" or "0" here.
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        ' OpravnePodaniSpecified is the generated proxy's flag that tells
                        ' XmlSerializer to write this value-type member. Every builder sets it, so
                        ' the flag is always sent, as A or N.
                        .OpravnePodaniSpecified = True
                        .OsetrovanaOsoba = New PojistenecNpType
                        With .OsetrovanaOsoba       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            ' Kontakt is created even when Tel and Email are both empty.
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        .UdajeOsetrovaniPece = New UdajeOsetrovaniPeceType
                        With .UdajeOsetrovaniPece    'e17
                            ' For TypRpop "1", "2" or "3", ItemElementName picks which element the
                            ' Item value is written as, and Item carries A or N from Priznak. For
                            ' any other TypRpop, both stay unset inside an empty
                            ' UdajeOsetrovaniPece.
                            If npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "1" Or
                               npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "2" Or
                               npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "3" Then
                                .ItemElementName = New ItemChoiceType1
                                Select Case npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop
                                    Case "1"
                                        .ItemElementName = ItemChoiceType1.Onemocnela
                                    Case "2"
                                        .ItemElementName = ItemChoiceType1.NarizenaKarantena
                                    Case "3"
                                        .ItemElementName = ItemChoiceType1.NemuzePecovatODite
                                End Select
                                .Item = New PriznakType
                                If npPripravPodani.Rpop.UdajeOsetrovaniPece.Priznak = "1" Then
                                    .Item = PriznakType.A
                                Else
                                    .Item = PriznakType.N
                                End If
                            End If
                        End With

                        ' Part 1 sends only the start date. A text that Platne_Datum rejects
                        ' leaves DatumOd unassigned.
                        If Platne_Datum(npPripravPodani.Rpop.DatOd, False, "") Then .DatumOd = Convert.ToDateTime(npPripravPodani.Rpop.DatOd)
                    End With
                End With
            End With
            Return npRpop1Type
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniRpop1")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 2 request. It matches Fill_IkreNpPripravPodaniRpop1 except in two ways: the
    ''' issue date comes from Rpop.DatVysUkonRpop instead of the header, and DatumDo is sent next to
    ''' DatumOd. Both dates are assigned only when Platne_Datum accepts them.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniRpop2(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniRpop2Type
        Dim npRpop2Type As New IkreNpPripravPodaniRpop2Type()
        Try

            With npRpop2Type

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniRpop2DataType
                With .PozadavekData
                    .PodaniRpop2 = New PodaniRpop2Type

                    With .PodaniRpop2
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        ' The issue date of the ending record is converted without a Platne_Datum
                        ' check, so an empty DatVysUkonRpop makes the whole builder return
                        ' Nothing.
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.Rpop.DatVysUkonRpop)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .OsetrovanaOsoba = New PojistenecNpType
                        With .OsetrovanaOsoba       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        .UdajeOsetrovaniPece = New UdajeOsetrovaniPeceType
                        With .UdajeOsetrovaniPece    'e17
                            If npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "1" Or
                               npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "2" Or
                               npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop = "3" Then
                                .ItemElementName = New ItemChoiceType1
                                Select Case npPripravPodani.Rpop.UdajeOsetrovaniPece.TypRpop
                                    Case "1"
                                        .ItemElementName = ItemChoiceType1.Onemocnela
                                    Case "2"
                                        .ItemElementName = ItemChoiceType1.NarizenaKarantena
                                    Case "3"
                                        .ItemElementName = ItemChoiceType1.NemuzePecovatODite
                                End Select
                                .Item = New PriznakType
                                If npPripravPodani.Rpop.UdajeOsetrovaniPece.Priznak = "1" Then
                                    .Item = PriznakType.A
                                Else
                                    .Item = PriznakType.N
                                End If
                            End If
                        End With

                        If Platne_Datum(npPripravPodani.Rpop.DatOd, False, "") Then .DatumOd = Convert.ToDateTime(npPripravPodani.Rpop.DatOd)
                        If Platne_Datum(npPripravPodani.Rpop.DatDo, False, "") Then .DatumDo = Convert.ToDateTime(npPripravPodani.Rpop.DatDo)
                    End With
                End With
            End With
            Return npRpop2Type
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniRpop2")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 3 request: the common body, the issue date from PtNp.DatVysPtNp, then
    ''' DatumKeDni and KontrolaDatum when each passes Platne_Datum.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniPtNp(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniPtNpType
        Dim npPtNp As New IkreNpPripravPodaniPtNpType()
        Try

            With npPtNp

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniPtNpDataType
                With .PozadavekData
                    .PodaniPtNp = New PodaniPtNpType

                    With .PodaniPtNp
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        ' A missing or unparsable DatVysPtNp stops the builder here, before the
                        ' part's own dates are looked at.
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.PtNp.DatVysPtNp)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .OsetrovanaOsoba = New PojistenecNpType
                        With .OsetrovanaOsoba       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        If Platne_Datum(npPripravPodani.PtNp.DatumKeDni, False, "") Then .DatumKeDni = Convert.ToDateTime(npPripravPodani.PtNp.DatumKeDni)
                        If Platne_Datum(npPripravPodani.PtNp.KontrolaDatum, False, "") Then .KontrolaDatum = Convert.ToDateTime(npPripravPodani.PtNp.KontrolaDatum)
                    End With
                End With
            End With
            Return npPtNp
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniPtNp")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 4 request. After the common body, it adds at most one care-change record
    ''' chosen by PrevzetiPredani. It then adds a hospitalisation change and a diagnosis change,
    ''' each created only when at least one of its inputs is present. The issue date comes from
    ''' HolNp.DatVysHolNp.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniHolNp(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniHolNpType
        Dim npHolNp As New IkreNpPripravPodaniHolNpType()
        Try

            With npHolNp

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniHolNpDataType
                With .PozadavekData
                    .PodaniHolNp = New PodaniHolNpType

                    With .PodaniHolNp
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.HolNp.DatVysHolNp)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .OsetrovanaOsoba = New PojistenecNpType
                        With .OsetrovanaOsoba       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        ' "1": taking into care, sent with flag A, an optional change date, and
                        ' the doctor who handed the person over, copied field by field from HolNp.
                        If npPripravPodani.HolNp.PrevzetiPredani = "1" Then     'převzetí pečované osoby
                            Dim prevzeti As New PrevzetiDoPeceType
                            .Item = prevzeti
                            With prevzeti
                                .PrevzetiDoPece = PriznakType.A
                                ' DatumZmenySpecified is raised only together with a valid date.
                                ' An invalid or empty DatumZmeny therefore leaves the date out
                                ' instead of sending a default value.
                                If Platne_Datum(npPripravPodani.HolNp.DatumZmeny, False, "") Then
                                    .DatumZmeny = Convert.ToDateTime(npPripravPodani.HolNp.DatumZmeny)
                                    .DatumZmenySpecified = True
                                End If
                                .LekarPredal = New LekarType
                                With .LekarPredal
                                    If Je_Text(npPripravPodani.HolNp.NazevPzs) Then .NazevPzs = npPripravPodani.HolNp.NazevPzs
                                    If Je_Text(npPripravPodani.HolNp.IcoPzs) Then .IcoPzs = npPripravPodani.HolNp.IcoPzs
                                    If Je_Text(npPripravPodani.HolNp.IczPzs) Then .IczPzs = npPripravPodani.HolNp.IczPzs
                                    If Je_Text(npPripravPodani.HolNp.IcpE) Then .Icpe = npPripravPodani.HolNp.IcpE
                                    If Je_Text(npPripravPodani.HolNp.JmenoLekare) Then .JmenoLekare = npPripravPodani.HolNp.JmenoLekare
                                End With
                            End With
                        ElseIf npPripravPodani.HolNp.PrevzetiPredani = "2" Then
                            ' "2": handing over, sent with flag A and the optional change date but
                            ' no doctor. Any other PrevzetiPredani leaves the body's Item Nothing.
                            Dim predani As New PredaniDoPeceType        'předání pečované osoby
                            .Item = predani
                            With predani
                                .PredaniDoPece = PriznakType.A
                                If Platne_Datum(npPripravPodani.HolNp.DatumZmeny, False, "") Then
                                    .DatumZmeny = Convert.ToDateTime(npPripravPodani.HolNp.DatumZmeny)
                                    .DatumZmenySpecified = True
                                End If
                            End With
                        End If
                        ' Or evaluates both Platne_Datum calls, and either valid date is enough to
                        ' create ZmenaHospitalizace. HospitalizaceOd is assigned without a
                        ' Specified flag, while HospitalizaceDo also raises
                        ' HospitalizaceDoSpecified when it is valid.
                        If Platne_Datum(npPripravPodani.HolNp.HospitalizaceOd, False, "") Or Platne_Datum(npPripravPodani.HolNp.HospitalizaceDo, False, "") Then
                            .ZmenaHospitalizace = New ZmenaHospitalizaceType
                            With .ZmenaHospitalizace
                                If Platne_Datum(npPripravPodani.HolNp.HospitalizaceOd, False, "") Then .HospitalizaceOd = Convert.ToDateTime(npPripravPodani.HolNp.HospitalizaceOd)
                                If Platne_Datum(npPripravPodani.HolNp.HospitalizaceDo, False, "") Then
                                    .HospitalizaceDo = Convert.ToDateTime(npPripravPodani.HolNp.HospitalizaceDo)
                                    .HospitalizaceDoSpecified = True
                                End If
                            End With
                        End If
                        ' A diagnosis change record is created when either the change date is
                        ' valid or a code is present. Each member is then copied on its own
                        ' condition.
                        If Platne_Datum(npPripravPodani.HolNp.DatumZmenyDg, False, "") Or Je_Text(npPripravPodani.HolNp.KodDiagnozy) Then
                            .ZmenaDiagnozy = New ZmenaDiagnozyType
                            With .ZmenaDiagnozy
                                If Platne_Datum(npPripravPodani.HolNp.DatumZmenyDg, False, "") Then .DatumZmeny = Convert.ToDateTime(npPripravPodani.HolNp.DatumZmenyDg)
                                If Je_Text(npPripravPodani.HolNp.KodDiagnozy) Then .KodDiagnozy = npPripravPodani.HolNp.KodDiagnozy
                            End With
                        End If
                    End With
                End With
            End With
            Return npHolNp
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniHolNp")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 5 request: the common body with the header's DatVys as issue date, the
    ''' person's address, and one end-of-care record chosen by DruhRdpd1. All three record kinds
    ''' take the checking doctor from NazevPzs, SidloPzs and IczPzs.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniRpdp1(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniRpdp1Type
        Dim npRpdp1 As New IkreNpPripravPodaniRpdp1Type()
        Try

            With npRpdp1

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniRpdp1DataType
                With .PozadavekData
                    .PodaniRpdp1 = New PodaniRpdp1Type

                    With .PodaniRpdp1
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.HlavickaNp.DatVys)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .OsetrovanaOsoba = New PojistenecNpType
                        With .OsetrovanaOsoba       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        ' The address element is created even when every address field is empty.
                        .AdresaOsetrovaneOsoby = New AdresaNpType
                        With .AdresaOsetrovaneOsoby
                            If Je_Text(npPripravPodani.Rpdp1.Adresa.Ulice) Then .Ulice = npPripravPodani.Rpdp1.Adresa.Ulice
                            If Je_Text(npPripravPodani.Rpdp1.Adresa.CisPop) Then .CisloPopisne = npPripravPodani.Rpdp1.Adresa.CisPop
                            If Je_Text(npPripravPodani.Rpdp1.Adresa.CisOri) Then .CisloOrientacni = npPripravPodani.Rpdp1.Adresa.CisOri
                            If Je_Text(npPripravPodani.Rpdp1.Adresa.NazevObce) Then .NazevObce = npPripravPodani.Rpdp1.Adresa.NazevObce
                            If Je_Text(npPripravPodani.Rpdp1.Adresa.Psc) Then .PostovniSmerovaciCislo = npPripravPodani.Rpdp1.Adresa.Psc
                            If Je_Text(npPripravPodani.Rpdp1.Adresa.KodStatu) Then .KodStatu = npPripravPodani.Rpdp1.Adresa.KodStatu
                        End With
                        ' "1": end of hospitalisation, carrying the hospitalisation period,
                        ' diagnosis code, check date and checking doctor. Any DruhRdpd1 other than
                        ' "1", "2" or "3" leaves Item Nothing.
                        If npPripravPodani.Rpdp1.DruhRdpd1 = "1" Then       'následné ukončení hospitalizace (d)
                            Dim konecHospit As New UkonceniHospitalizaceType
                            .Item = konecHospit
                            With konecHospit
                                .TrvaniHospitalizace = New HospitalizaceType
                                With .TrvaniHospitalizace
                                    If Platne_Datum(npPripravPodani.Rpdp1.UkonceniHospitalizace.DatumOd, False, "") Then .DatumOd = Convert.ToDateTime(npPripravPodani.Rpdp1.UkonceniHospitalizace.DatumOd)
                                    If Platne_Datum(npPripravPodani.Rpdp1.UkonceniHospitalizace.DatumDo, False, "") Then .DatumDo = Convert.ToDateTime(npPripravPodani.Rpdp1.UkonceniHospitalizace.DatumDo)
                                End With
                                If Je_Text(npPripravPodani.Rpdp1.UkonceniHospitalizace.KodDiagnozy) Then .KodDiagnozy = npPripravPodani.Rpdp1.UkonceniHospitalizace.KodDiagnozy
                                If Platne_Datum(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum, False, "") Then .KontrolaDatum = Convert.ToDateTime(npPripravPodani.Rpdp1.UkonceniHospitalizace.KontrolaDatum)
                                .KontrolaLekar = New PzsType
                                With .KontrolaLekar
                                    If Je_Text(npPripravPodani.Rpdp1.NazevPzs) Then .NazevPzs = npPripravPodani.Rpdp1.NazevPzs
                                    If Je_Text(npPripravPodani.Rpdp1.SidloPzs) Then .SidloPzs = npPripravPodani.Rpdp1.SidloPzs
                                    If Je_Text(npPripravPodani.Rpdp1.IczPzs) Then .IczPzs = npPripravPodani.Rpdp1.IczPzs
                                End With
                            End With
                        ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "2" Then       ' následné ukončení inkurabilního stavu (e)
                            Dim konecInkurabilita As New InkurabilniStavType
                            .Item = konecInkurabilita
                            With konecInkurabilita
                                If Je_Text(npPripravPodani.Rpdp1.InkurabilniStav.KodDiagnozy) Then .KodDiagnozy = npPripravPodani.Rpdp1.InkurabilniStav.KodDiagnozy
                                If Platne_Datum(npPripravPodani.Rpdp1.InkurabilniStav.DatumOd, False, "") Then .DatumOd = Convert.ToDateTime(npPripravPodani.Rpdp1.InkurabilniStav.DatumOd)
                                ' Only the incurable-state and earlier-decision records raise a
                                ' KontrolaDatumSpecified flag. It is raised together with a valid
                                ' date, so an invalid check date is left out.
                                If Platne_Datum(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum, False, "") Then
                                    .KontrolaDatum = Convert.ToDateTime(npPripravPodani.Rpdp1.InkurabilniStav.KontrolaDatum)
                                    .KontrolaDatumSpecified = True
                                End If
                                .KontrolaLekar = New PzsType
                                With .KontrolaLekar
                                    If Je_Text(npPripravPodani.Rpdp1.NazevPzs) Then .NazevPzs = npPripravPodani.Rpdp1.NazevPzs
                                    If Je_Text(npPripravPodani.Rpdp1.SidloPzs) Then .SidloPzs = npPripravPodani.Rpdp1.SidloPzs
                                    If Je_Text(npPripravPodani.Rpdp1.IczPzs) Then .IczPzs = npPripravPodani.Rpdp1.IczPzs
                                End With
                            End With
                        ElseIf npPripravPodani.Rpdp1.DruhRdpd1 = "3" Then
                            ' "3": refers to an earlier decision by number and start date, with an
                            ' optional check date and the checking doctor.
                            Dim konecRozhodnuti As New PredchoziRozhodnutiType
                            .Item = konecRozhodnuti
                            With konecRozhodnuti
                                If Je_Text(npPripravPodani.Rpdp1.PredchoziRozhodnuti.CisloRozhodnuti) Then .CisloRozhodnuti = npPripravPodani.Rpdp1.PredchoziRozhodnuti.CisloRozhodnuti
                                If Platne_Datum(npPripravPodani.Rpdp1.PredchoziRozhodnuti.DatumOd, False, "") Then .DatumOd = Convert.ToDateTime(npPripravPodani.Rpdp1.PredchoziRozhodnuti.DatumOd)
                                If Platne_Datum(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum, False, "") Then
                                    .KontrolaDatum = Convert.ToDateTime(npPripravPodani.Rpdp1.PredchoziRozhodnuti.KontrolaDatum)
                                    .KontrolaDatumSpecified = True
                                End If
                                .KontrolaLekar = New PzsType
                                With .KontrolaLekar
                                    If Je_Text(npPripravPodani.Rpdp1.NazevPzs) Then .NazevPzs = npPripravPodani.Rpdp1.NazevPzs
                                    If Je_Text(npPripravPodani.Rpdp1.SidloPzs) Then .SidloPzs = npPripravPodani.Rpdp1.SidloPzs
                                    If Je_Text(npPripravPodani.Rpdp1.IczPzs) Then .IczPzs = npPripravPodani.Rpdp1.IczPzs
                                End With
                            End With
                        End If
                    End With
                End With
            End With
            Return npRpdp1
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniRpdp1")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 6 request: the common body with Rpdp2.DatVysUkonRpdp as issue date, then the
    ''' final diagnosis code when present and DatumDo when Platne_Datum accepts it.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniRpdp2(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniRpdp2Type
        Dim npRpdp2 As New IkreNpPripravPodaniRpdp2Type()
        Try

            With npRpdp2

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniRpdp2DataType
                With .PozadavekData
                    .PodaniRpdp2 = New PodaniRpdp2Type

                    With .PodaniRpdp2
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.Rpdp2.DatVysUkonRpdp)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .OsetrovanaOsoba = New PojistenecNpType
                        With .OsetrovanaOsoba       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With

                        If Je_Text(npPripravPodani.Rpdp2.KodKonecneDiagnozy) Then .KodKonecneDiagnozy = npPripravPodani.Rpdp2.KodKonecneDiagnozy
                        If Platne_Datum(npPripravPodani.Rpdp2.DatumDo, False, "") Then .DatumDo = Convert.ToDateTime(npPripravPodani.Rpdp2.DatumDo)
                    End With
                End With
            End With
            Return npRpdp2
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniRpdp2")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 7 request. The person goes into Pojistenka rather than OsetrovanaOsoba, and
    ''' a single date is sent under the element name chosen by TypDatumu.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniPdp(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniPdpType
        Dim npPdp As New IkreNpPripravPodaniPdpType()
        Try
            With npPdp

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniPdpDataType
                With .PozadavekData
                    .PodaniPdp = New PodaniPdpType

                    With .PodaniPdp
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.HlavickaNp.DatVys)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil     'E15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .Pojistenka = New PojistenecNpType
                        With .Pojistenka       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        ' "0" selects DatumOcekavanehoPorodu and "1" selects DatumPorodu. For any
                        ' other TypDatumu, ItemElementName keeps the enum's default value that New
                        ' gave it.
                        .ItemElementName = New ItemChoiceType
                        If npPripravPodani.Pdp.TypDatumu = "0" Then
                            .ItemElementName = ItemChoiceType.DatumOcekavanehoPorodu
                        ElseIf npPripravPodani.Pdp.TypDatumu = "1" Then
                            .ItemElementName = ItemChoiceType.DatumPorodu
                        End If
                        ' The date itself goes into Item. A date that Platne_Datum rejects leaves
                        ' Item Nothing while ItemElementName is still set.
                        If Platne_Datum(npPripravPodani.Pdp.Datum, False, "") Then .Item = Convert.ToDateTime(npPripravPodani.Pdp.Datum)

                    End With
                End With
            End With
            Return npPdp
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniPdp")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the part 8 request. The person goes into Dite, and child hospitalisation periods are
    ''' copied from Phdzd.HospitDite slots 1 to 6 into request indices 0 to 5, one-to-one by
    ''' position.
    ''' </summary>
    Private Shared Function Fill_IkreNpPripravPodaniPhdzd(ByRef npPripravPodani As TypNpPripravPodani) As IkreNpPripravPodaniPhdzdType
        Dim npPhdzd As New IkreNpPripravPodaniPhdzdType()
        Try
            With npPhdzd

                If Je_Text(npPripravPodani.HlavickaNp.VerzeDr) Then .verzeSluzby = npPripravPodani.HlavickaNp.VerzeDr 'e35
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                .PozadavekHlavicka = Fill_PozadavekHlavicka(npPripravPodani.HlavickaNp)
                .PozadavekData = New IkreNpPripravPodaniPhdzdDataType
                With .PozadavekData
                    .PodaniPhdzd = New PodaniPhdzdType

                    With .PodaniPhdzd
                        .CisloRozhodnuti = npPripravPodani.HlavickaNp.CisloRozh     'E01
                        .DatumVystaveni = Convert.ToDateTime(npPripravPodani.HlavickaNp.DatVys)
                        .KodOssz = npPripravPodani.HlavickaNp.KodOssz
                        .LekarVystavil = New LekarType
                        With .LekarVystavil             'e15
                            If Je_Text(npPripravPodani.HlavickaNp.NazOrd) Then .NazevPzs = npPripravPodani.HlavickaNp.NazOrd
                            If Je_Text(npPripravPodani.HlavickaNp.Ico) Then .IcoPzs = npPripravPodani.HlavickaNp.Ico
                            If Je_Text(npPripravPodani.HlavickaNp.Icz) Then .IczPzs = npPripravPodani.HlavickaNp.Icz
                            If Je_Text(npPripravPodani.HlavickaNp.IcpE) Then .Icpe = npPripravPodani.HlavickaNp.IcpE
                            If Je_Text(npPripravPodani.HlavickaNp.PriJmeLek) Then .JmenoLekare = npPripravPodani.HlavickaNp.PriJmeLek     'Item
                        End With
                        .OpravnePodani = New PriznakType        'e19
                        If npPripravPodani.HlavickaNp.OprPod = "1" Then
                            .OpravnePodani = PriznakType.A
                        Else
                            .OpravnePodani = PriznakType.N
                        End If
                        .OpravnePodaniSpecified = True
                        .Dite = New PojistenecNpType
                        With .Dite       'e20
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Jme) Then .Jmeno = npPripravPodani.OsetrovanaOsoba.Jme
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Pri) Then .Prijmeni = npPripravPodani.OsetrovanaOsoba.Pri
                            If Je_Text(npPripravPodani.OsetrovanaOsoba.Rc) Then .Item = npPripravPodani.OsetrovanaOsoba.Rc
                            .Kontakt = New KontaktType  'e23
                            With .Kontakt
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Tel) Then .Telefon = npPripravPodani.OsetrovanaOsoba.Tel
                                If Je_Text(npPripravPodani.OsetrovanaOsoba.Email) Then .Email = npPripravPodani.OsetrovanaOsoba.Email
                            End With
                        End With
                        ' Upper bound CPocHosp - 1 = 5 gives six request slots, matching source
                        ' slots 1 to 6 shifted down by one.
                        ReDim .HospitalizaceDitete(CPocHosp - 1)
                        For i As Integer = 1 To 6
                            ' A period is copied only when both of its dates pass Platne_Datum;
                            ' otherwise that index stays Nothing and the array keeps its length.
                            ' With the sample data, slots 1 to 5 are complete and slot 6 has no
                            ' end date. Indices 0 to 4 are therefore filled, and index 5 stays
                            ' Nothing. And evaluates both checks without short-circuiting.
                            If Platne_Datum(npPripravPodani.Phdzd.HospitDite(i).DatumOd, False, "") And
                               Platne_Datum(npPripravPodani.Phdzd.HospitDite(i).DatumDo, False, "") Then
                                .HospitalizaceDitete(i - 1) = New HospitalizaceType     'hDite
                                With .HospitalizaceDitete(i - 1)
                                    ' CDate parses the texts with the current culture settings, as
                                    ' Convert.ToDateTime does in the other builders.
                                    If Platne_Datum(npPripravPodani.Phdzd.HospitDite(i).DatumOd, False, "") Then .DatumOd = CDate(npPripravPodani.Phdzd.HospitDite(i).DatumOd)
                                    If Platne_Datum(npPripravPodani.Phdzd.HospitDite(i).DatumDo, False, "") Then .DatumDo = CDate(npPripravPodani.Phdzd.HospitDite(i).DatumDo)
                                End With
                            End If
                        Next
                    End With
                End With
            End With
            Return npPhdzd
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpPripravPodaniPdp")
            Return Nothing
        End Try
    End Function

#End Region

#Region "---------------- CREATE TISK DOKL. ---------------- (Fill_XpPripravPodani, Create_XpPdfFile)"

    ''' <summary>
    ''' Each Create_ method hands the whole filing to a new ClassNpTiskDokl and calls its part's
    ''' Create...PdfFile method. It calls Pis_PrintOk only when that method returns True, and a
    ''' False result adds nothing here. Parts 1 and 2 both print through this method.
    ''' </summary>
    Private Shared Sub Create_RpopPdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreateRpopPdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub
    Private Shared Sub Create_PtNpPdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreatePtNpPdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub
    Private Shared Sub Create_HolNpPdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreateHolNpPdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub
    Private Shared Sub Create_Rpdp1PdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreateRpdp1PdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub
    Private Shared Sub Create_Rpdp2PdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreateRpdp2PdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub
    Private Shared Sub Create_PdpPdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreatePdpPdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub
    Private Shared Sub Create_PhdzdPdfFile(ByRef npPripravPodani As TypNpPripravPodani)
        Dim oTiskDokl As New ClassNpTiskDokl
        If oTiskDokl.CreatePhdzdPdfFile(npPripravPodani) Then Pis_PrintOk()
    End Sub

#End Region

#Region "---------------- HLAVNÍ PROCEDURY ----------------"

    ''' <summary>
    ''' Sends one validated filing, or prints it, depending on DilNp and Param.CoTiskDokl. A send
    ''' picks the matching Fill_ builder and calls the service operation of the same name on a
    ''' client that presents the SuklSn certificate. On a usable response, it writes Answer.tmp:
    ''' success values when both status levels are OK, otherwise the error lines from
    ''' Pis_Chyba_Answer. After a success with CoTiskDokl "2", the part's PDF is created first. With
    ''' GlobalParams.HlaAll set, a diagnostic window shows the sent and returned values. The client
    ''' is closed or aborted in Finally on every path.
    ''' </summary>
    Private Shared Sub Send_Np_PripravPodani(ByRef npPripravPodani As TypNpPripravPodani)
        'Návratová barva rtb okna
        Dim naColor As Color = Color.MistyRose
        'Certifikát
        Dim sCert As String = Nothing
        ' Stays Nothing on every path that does not call the service, and the check after the
        ' Select relies on this.
        Dim response As IkreNpPripravPodaniOdpovedType = Nothing

        'Vytvoření instance proxy clienta z Service reference
        Dim service As New IkreNpPripravPodaniPortTypev1Client

        ' Sets TLS 1.2 as the process-wide ServicePointManager protocol before the client is used,
        ' so the setting also applies to later connections made through ServicePointManager
        ' elsewhere in the application.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Try
            'Certifikát
            sCert = npPripravPodani.HlavickaNp.SuklSn

            ' Finds the client certificate by serial number in the current user's personal store.
            ' When no certificate matches, SetCertificate throws and the Catch reports it, so
            ' nothing is sent.
            service.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, sCert)
            '==============================================================================================================================

            Select Case MyCInt(npPripravPodani.HlavickaNp.DilNp)
                Case 1
                    ' CoTiskDokl "0" and "2" build and send; "1" only prints and returns without
                    ' contacting the service. "3" and "4" match neither branch and leave response
                    ' Nothing. The same shape repeats for every part below.
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim rpop1 As IkreNpPripravPodaniRpop1Type = Fill_IkreNpPripravPodaniRpop1(npPripravPodani)
                        ' A failed builder has already reported its exception. This reports a
                        ' further message naming the builder and stops before the service call.
                        If IsNothing(rpop1) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniRpop1.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniRpop1(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniRpop1(rpop1)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        ' Pis_OnlyPrint is called before the PDF is created. Return then skips all
                        ' response handling below.
                        Pis_OnlyPrint()
                        Create_RpopPdfFile(npPripravPodani)
                        Return
                    End If
                Case 2
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim rpop2 As IkreNpPripravPodaniRpop2Type = Fill_IkreNpPripravPodaniRpop2(npPripravPodani)
                        If IsNothing(rpop2) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniRpop2.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniRpop2(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniRpop2(rpop2)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        ' Part 2 prints with the same Rpop document method as part 1.
                        Create_RpopPdfFile(npPripravPodani)
                        Return
                    End If
                Case 3
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim ptNp As IkreNpPripravPodaniPtNpType = Fill_IkreNpPripravPodaniPtNp(npPripravPodani)
                        If IsNothing(ptNp) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniPtNp.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniPtNp(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniPtNp(ptNp)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        Create_PtNpPdfFile(npPripravPodani)
                        Return
                    End If
                Case 4
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim holNp As IkreNpPripravPodaniHolNpType = Fill_IkreNpPripravPodaniHolNp(npPripravPodani)
                        If IsNothing(holNp) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniHolNp.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniHolNp(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniHolNp(holNp)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        Create_HolNpPdfFile(npPripravPodani)
                        Return
                    End If
                Case 5
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim rpdp1 As IkreNpPripravPodaniRpdp1Type = Fill_IkreNpPripravPodaniRpdp1(npPripravPodani)
                        If IsNothing(rpdp1) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniRpdp1.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniRpdp1(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniRpdp1(rpdp1)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        Create_Rpdp1PdfFile(npPripravPodani)
                        Return
                    End If
                Case 6
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim rpdp2 As IkreNpPripravPodaniRpdp2Type = Fill_IkreNpPripravPodaniRpdp2(npPripravPodani)
                        If IsNothing(rpdp2) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniRpdp2.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniRpdp2(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniRpdp2(rpdp2)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        Create_Rpdp2PdfFile(npPripravPodani)
                        Return
                    End If
                Case 7
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim pdp As IkreNpPripravPodaniPdpType = Fill_IkreNpPripravPodaniPdp(npPripravPodani)
                        If IsNothing(pdp) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniPdp.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniPdp(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniPdp(pdp)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        Create_PdpPdfFile(npPripravPodani)
                        Return
                    End If
                Case 8
                    If npPripravPodani.Param.CoTiskDokl = "0" Or npPripravPodani.Param.CoTiskDokl = "2" Then
                        Dim phdzd As IkreNpPripravPodaniPhdzdType = Fill_IkreNpPripravPodaniPhdzd(npPripravPodani)
                        If IsNothing(phdzd) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpPripravPodaniPhdzd.", "Send_Np_PripravPodani")
                            Return
                        Else
                            'Volání metody 'IkreNpPripravPodaniPhdzd(...)' pro lékaře PZS: Vrací  'IkreNpPripravPodaniOdpovedType
                            response = service.IkreNpPripravPodaniPhdzd(phdzd)
                        End If
                    ElseIf npPripravPodani.Param.CoTiskDokl = "1" Then
                        Pis_OnlyPrint()
                        Create_PhdzdPdfFile(npPripravPodani)
                        Return

                    End If
            End Select

            If Not IsNothing(response) Then
                With response
                    ' Answer.tmp is written only when the response header, its info, its status
                    ' and the application status are all present. Otherwise the no-response
                    ' message below is reported.
                    If Not IsNothing(.OdpovedHlavicka) AndAlso
                       Not IsNothing(.AplikacniStatus) AndAlso
                       Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso
                       Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then

                        ' Creates Answer.tmp afresh (append False) after Np_PripravPodani deleted
                        ' it at the start. Its line order is what a consumer of the file reads.
                        Using fw = New StreamWriter(GCestaTemp + "Answer.tmp", False, System.Text.Encoding.Default)
                            ' Success needs both the transport status and the application status
                            ' to be OK. An application status of VAROVANI therefore goes to the
                            ' error branch and Pis_Chyba_Answer.
                            If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And
                               .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                                ' With CoTiskDokl "2", the PDF is created before the answer lines
                                ' are written, while the Answer.tmp writer is already open.
                                If npPripravPodani.Param.CoTiskDokl = "2" Then
                                    Select Case MyCInt(npPripravPodani.HlavickaNp.DilNp)
                                        Case 1, 2
                                            Create_RpopPdfFile(npPripravPodani)
                                        Case 3
                                            Create_PtNpPdfFile(npPripravPodani)
                                        Case 4
                                            Create_HolNpPdfFile(npPripravPodani)
                                        Case 5
                                            Create_Rpdp1PdfFile(npPripravPodani)
                                        Case 6
                                            Create_Rpdp2PdfFile(npPripravPodani)
                                        Case 7
                                            Create_PdpPdfFile(npPripravPodani)
                                        Case 8
                                            Create_PhdzdPdfFile(npPripravPodani)
                                    End Select
                                End If
                                ' Success layout, one value per line: NOERRORS, WASSEND, response
                                ' time, OznameniVysledku, IdPodani, JednotneEvidencniCislo,
                                ' OdpovedId, PozadavekId.
                                Pis_Answer(fw, "NOERRORS")
                                Pis_Answer(fw, "WASSEND")
                                Pis_Answer(fw, .OdpovedHlavicka.OdpovedInfo.Cas)

                                Pis_Answer(fw, .OdpovedData.OznameniVysledku)
                                Pis_Answer(fw, .OdpovedData.IdPodani)

                                Pis_Answer(fw, .OdpovedHlavicka.JednotneEvidencniCislo)
                                Pis_Answer(fw, .OdpovedHlavicka.OdpovedInfo.OdpovedId)
                                Pis_Answer(fw, .OdpovedHlavicka.OdpovedInfo.PozadavekId)

                                ' Parts 1, 5, 7 and 8 are the ones whose sample decision numbers
                                ' come from the counter, so only their successful sends advance
                                ' it. With GlobalParams.ZVb6 set, the counter is left alone.
                                If Not GlobalParams.ZVb6 And (MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 Or
                                                              MyCInt(npPripravPodani.HlavickaNp.DilNp) = 5 Or
                                                              MyCInt(npPripravPodani.HlavickaNp.DilNp) = 7 Or
                                                              MyCInt(npPripravPodani.HlavickaNp.DilNp) = 8) Then Zapis_CisloRozhNp(npPripravPodani.HlavickaNp.CisloRozh)
                                ' White marks a successful send in the diagnostic window; every
                                ' other outcome keeps MistyRose.
                                naColor = Color.White
                            Else
                                ' Pis_Chyba_Answer writes this method's name as the first line,
                                ' then the error details.
                                Pis_Chyba_Answer("Send_Np_PripravPodani", response, fw)
                            End If
                            fw.Close()
                        End Using

                        ' The diagnostic view is built only when GlobalParams.HlaAll is set. It
                        ' shows the results first, then the header and person as sent, the part
                        ' block for parts 1 to 3, and Param. It ends with the returned header,
                        ' statuses and data.
                        If GlobalParams.HlaAll Then
                            Dim pStr As String = ""
                            Pis_Vysledky_FrmRtb(pStr, response)
                            pStr &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbNewLine
                            With npPripravPodani.HlavickaNp
                                pStr = RtbStr(pStr, "Díl NP", Dej_KodSluzbyNp(MyCInt(.DilNp)))
                                pStr = RtbStr(pStr, "SÚKLcert SN", .SuklSn)
                                pStr = RtbStr(pStr, "VerzeDr služby", .VerzeDr)
                                pStr = RtbStr(pStr, "Popis", .Popis)
                                pStr = RtbStr(pStr, "IČPE", .IcpE)
                                pStr = RtbStr(pStr, "PříJme lékaře", .PriJmeLek)
                                pStr = RtbStr(pStr, "Název ordinace", .NazOrd)
                                pStr = RtbStr(pStr, "IČO", .Ico)
                                pStr = RtbStr(pStr, "IČZ", .Icz)
                                pStr = RtbStr(pStr, "Var. symbol", .VarSym)
                                pStr = RtbStr(pStr, "Číslo certifikátu", .CisCer)
                                pStr = RtbStr(pStr, "ID datové schránky", .IdDatSchr)
                                pStr = RtbStr(pStr, "Kód OSSZ", .KodOssz)
                                pStr = RtbStr(pStr, "Pracoviště OSSZ", .PracOssz)
                                pStr = RtbStr(pStr, "Důvod/účel", .DuvodUcel)
                                pStr = RtbStr(pStr, "Číslo rozhodnutí", .CisloRozh)
                                pStr = RtbStr(pStr, "Opravné podání", .OprPod)
                                pStr = RtbStr(pStr, "Datum vystavení", .DatVys)


                                ' These lines read the service's echo of the request header, not
                                ' the local structure. PozadavekInfo and KlientInfo are checked
                                ' for Nothing before use.
                                pStr = RtbStr(pStr, "Kód služby", response.OdpovedHlavicka.KodSluzby)
                                If Not IsNothing(response.OdpovedHlavicka.PozadavekInfo) Then
                                    pStr = RtbStr(pStr, "Čas odeslání", response.OdpovedHlavicka.PozadavekInfo.Cas)
                                    pStr = RtbStr(pStr, "Vstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                    pStr = RtbStr(pStr, "Výstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                End If
                                If Not IsNothing(response.OdpovedHlavicka.KlientInfo) Then pStr = RtbStr(pStr, "Typ klienta(4=PZS)", response.OdpovedHlavicka.KlientInfo.TypKlienta)
                            End With
                            pStr &= "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & vbNewLine
                            With npPripravPodani.OsetrovanaOsoba
                                pStr = RtbStr(pStr, "OsetrovanaOsoba", "")
                                pStr = RtbStr(pStr, "Jme", .Jme)
                                pStr = RtbStr(pStr, "Pri", .Pri)
                                pStr = RtbStr(pStr, "Tit", .Tit)
                                pStr = RtbStr(pStr, "Rc", .Rc)
                                pStr = RtbStr(pStr, "DatNar", .DatNar)
                                pStr = RtbStr(pStr, "Tel", .Tel)
                                pStr = RtbStr(pStr, "Email", .Email)
                            End With
                            ' Part data is listed for parts 1 to 3; the other parts add nothing to
                            ' this section.
                            Select Case MyCInt(npPripravPodani.HlavickaNp.DilNp)
                                Case 1
                                    With npPripravPodani.Rpop
                                        With .UdajeOsetrovaniPece
                                            pStr = RtbStr(pStr, "Priznak", .Priznak)
                                            pStr = RtbStr(pStr, "Typ", .TypRpop)
                                        End With
                                        pStr = RtbStr(pStr, "Datum od", .DatOd)
                                        pStr = RtbStr(pStr, "Datum kontroly", .DatKontroly)
                                    End With
                                Case 2
                                    With npPripravPodani.Rpop
                                        With .UdajeOsetrovaniPece
                                            pStr = RtbStr(pStr, "Priznak", .Priznak)
                                            pStr = RtbStr(pStr, "Typ", .TypRpop)
                                        End With
                                        pStr = RtbStr(pStr, "Datum od", .DatOd)
                                        pStr = RtbStr(pStr, "Datum do", .DatDo)
                                    End With
                                Case 3
                                    With npPripravPodani.PtNp
                                        pStr = RtbStr(pStr, "DatumKeDni", .DatumKeDni)
                                        pStr = RtbStr(pStr, "KontrolaDatum", .KontrolaDatum)
                                    End With
                                Case 4
                                Case 5
                            End Select
                            With npPripravPodani.Param
                                pStr = RtbStr(pStr, "CoTiskDokl", .CoTiskDokl)
                                pStr = RtbStr(pStr, "TiskS", .TiskS)
                                pStr = RtbStr(pStr, "PrintName", .PrintName)
                                pStr = RtbStr(pStr, "Eu", .Eu)
                                pStr = RtbStr(pStr, "TypViewer", .TypViewer)
                            End With
                            pStr &= "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & vbNewLine
                            ' The returned section shows what the service echoed back. .ToSql from
                            ' MelvoVan.Extensions is applied to each returned string before it is
                            ' shown.
                            If Not IsNothing(response.verzeSluzby) Then pStr = RtbStr(pStr, "VerzeDr služby", response.verzeSluzby)
                            If Not IsNothing(response.OdpovedHlavicka) Then
                                With response.OdpovedHlavicka
                                    pStr = RtbStr(pStr, "Kód služby", .KodSluzby.ToSql)
                                    If Not IsNothing(.PozadavekInfo) Then
                                        With .PozadavekInfo
                                            If Not IsNothing(.Cas) Then pStr = RtbStr(pStr, "Čas požadavku", .Cas)
                                            pStr = RtbStr(pStr, "Čas požadavku", .DuvodUcel.ToSql)
                                            pStr = RtbStr(pStr, "DuvodUcel", .DuvodUcel.ToSql)
                                            pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                        End With
                                    End If
                                    If Not IsNothing(.KlientInfo) Then
                                        With .KlientInfo
                                            pStr = RtbStr(pStr, "ID datové schránky", .IdentifikatorDatoveSchranky.ToSql)
                                            pStr = RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele.ToSql)
                                            pStr = RtbStr(pStr, "ID klienta", .KlientId.ToSql)
                                            If Not IsNothing(.OrganizaceInfo) Then
                                                With .OrganizaceInfo
                                                    pStr = RtbStr(pStr, "Číslo certifikátu", .CisloCertifikatu.ToSql)
                                                    pStr = RtbStr(pStr, "IČO", .ICO.ToSql)
                                                    pStr = RtbStr(pStr, "Název organizace", .NazevOrganizace.ToSql)
                                                    pStr = RtbStr(pStr, "Variabilní symbol", .VariabilniSymbol.ToSql)
                                                End With
                                            End If
                                        End With
                                    End If
                                    If Not IsNothing(.OdpovedInfo) Then
                                        With .OdpovedInfo
                                            If Not IsNothing(.Cas) Then pStr = RtbStr(pStr, "Čas odpovědi", .Cas)
                                            If Not IsNothing(.Status) Then
                                                With .Status
                                                    If .VysledekKod = StatusKodType.CHYBA Then
                                                        pStr = RtbStr(pStr, "Výsledek kod", "CHYBA")
                                                        If Not IsNothing(.VysledekDetail) Then
                                                            For rad As Integer = 0 To .VysledekDetail.Length - 1
                                                                With .VysledekDetail(rad)
                                                                    Select Case .ChybaSubKod
                                                                        Case ChybaSubKodType.PREKROCEN_CAS
                                                                            pStr = RtbStr(pStr, "Chyba", "PREKROCEN_CAS")
                                                                        Case ChybaSubKodType.PREKROCEN_SEZNAM
                                                                            pStr = RtbStr(pStr, "Chyba", "PREKROCEN_SEZNAM")
                                                                        Case ChybaSubKodType.NENI_OPRAVNENI
                                                                            pStr = RtbStr(pStr, "Chyba", "NENI_OPRAVNENI")
                                                                        Case ChybaSubKodType.NEPLATNY_CAS
                                                                            pStr = RtbStr(pStr, "Chyba", "NEPLATNY_CAS")
                                                                        Case ChybaSubKodType.NEPLATNA_VERZE
                                                                            pStr = RtbStr(pStr, "Chyba", "NEPLATNA_VERZE")
                                                                        Case ChybaSubKodType.NENI_K_DISPOZICI
                                                                            pStr = RtbStr(pStr, "Chyba", "NENI_K_DISPOZICI")
                                                                        Case ChybaSubKodType.NEVALIDNI_DATA
                                                                            pStr = RtbStr(pStr, "Chyba", "NEVALIDNI_DATA")
                                                                        Case ChybaSubKodType.APLIKACNI_CHYBA
                                                                            pStr = RtbStr(pStr, "Chyba", "APLIKACNI_CHYBA")
                                                                        Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                                            pStr = RtbStr(pStr, "Chyba", "SPECIFIKACE_V_POPISU")
                                                                        Case Else
                                                                            pStr = RtbStr(pStr, "Chyba", "NEZNAMA_CHYBA")
                                                                    End Select
                                                                    pStr = RtbStr(pStr, "Popis", .Popis.ToSql)
                                                                End With
                                                            Next
                                                        End If
                                                    ElseIf .VysledekKod = StatusKodType.OK Then
                                                        pStr = RtbStr(pStr, "Výsledek kod", "OK")
                                                    End If
                                                End With
                                            End If
                                            pStr = RtbStr(pStr, "ID požadavku", .PozadavekId.ToSql)
                                            pStr = RtbStr(pStr, "ID odpovědi", .OdpovedId.ToSql)
                                        End With
                                    End If
                                    pStr = RtbStr(pStr, "Jednotné evid. číslo", .JednotneEvidencniCislo.ToSql)
                                End With
                            End If
                            ' As in Pis_Chyba_Answer, only the first application-status detail is
                            ' shown.
                            If Not IsNothing(response.AplikacniStatus) Then
                                With response.AplikacniStatus
                                    Select Case .VysledekKod
                                        Case AplikacniStatusKodType.OK
                                            pStr = RtbStr(pStr, "AS výsledek kód", "OK")
                                        Case AplikacniStatusKodType.CHYBA
                                            pStr = RtbStr(pStr, "AS výsledek kód", "CHYBA")
                                            If Not IsNothing(.VysledekDetail) Then
                                                pStr = RtbStr(pStr, "AS chyba", .VysledekDetail(0).Item.ToSql)
                                                pStr = RtbStr(pStr, "AS popis", .VysledekDetail(0).Popis.ToSql)
                                            End If
                                        Case AplikacniStatusKodType.VAROVANI
                                            pStr = RtbStr(pStr, "AS výsledek kód", "VAROVANI")
                                            If Not IsNothing(.VysledekDetail) Then
                                                pStr = RtbStr(pStr, "AS varování", .VysledekDetail(0).Item.ToSql)
                                                pStr = RtbStr(pStr, "AS popis", .VysledekDetail(0).Popis.ToSql)
                                            End If
                                    End Select
                                End With
                            End If
                            If Not IsNothing(response.OdpovedData) Then
                                With response.OdpovedData
                                    pStr = RtbStr(pStr, "ID podání", .IdPodani.ToSql)
                                    pStr = RtbStr(pStr, "Oznámení výsledku", .OznameniVysledku.ToSql)
                                End With
                            End If
                            ' The window title carries the service code name, and the colour set
                            ' above marks success or failure.
                            ShowFormRtbTest("stav odeslání    " & Dej_KodSluzbyNp(MyCInt(npPripravPodani.HlavickaNp.DilNp)) & "    ...", pStr, naColor)
                        End If
                    Else
                        ' Reached when the response is non-null but lacks one of the four members
                        ' checked above.
                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_PripravPodani")
                    End If
                End With
            Else
                ' Reached when no service call produced a response, for example with CoTiskDokl
                ' "3" or "4". The message is reported unless the run is a part 1 print-only run.
                If Not (MyCInt(npPripravPodani.HlavickaNp.DilNp) = 1 And npPripravPodani.Param.CoTiskDokl = "1") Then
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_PripravPodani")
                End If
            End If
        Catch ex As Exception
            ' The full exception goes to the log, and its message goes through
            ' Zapis_Chyby_do_Answer_TMP. Exceptions inside the Fill_ builders are caught there and
            ' do not arrive here.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_PripravPodani")
        Finally
            ' A faulted WCF client cannot be closed cleanly, so it is aborted. Close on a healthy
            ' client can still throw, for example on a timeout, and in that case Abort releases it
            ' instead.
            Try
                If service.State = System.ServiceModel.CommunicationState.Faulted Then
                    service.Abort()
                Else
                    service.Close()
                End If
            Catch
                service.Abort()
            End Try
        End Try
    End Sub

#End Region

#Region "---------------- VZORY ---------------- "

    ''' <summary>
    ''' Sets every text field of the filing to an empty string, including all six Phdzd periods and
    ''' Param. It indexes HospitDite, so Phdzd.Initialize must have run first. Otherwise the
    ''' exception is caught and shown only when GlobalParams.HlaAll is set, and Pozn and Param keep
    ''' their previous values.
    ''' </summary>
    Private Shared Sub Vynulovani_NpPripravPodani(ByRef npPripravPodani As TypNpPripravPodani)
        Try
            With npPripravPodani.HlavickaNp
                .DilNp = ""
                .SuklSn = ""
                .VerzeDr = ""
                .Popis = ""
                .IcpE = ""
                .PriJmeLek = ""
                .NazOrd = ""
                .Ico = ""
                .Icz = ""
                .VarSym = ""
                .CisCer = ""
                .IdDatSchr = ""
                .KodOssz = ""
                .PracOssz = ""
                .DuvodUcel = ""
                .CisloRozh = ""
                .OprPod = ""
                .DatVys = ""
            End With
            With npPripravPodani.OsetrovanaOsoba
                .Jme = ""
                .Pri = ""
                .Tit = ""
                .Rc = ""
                .DatNar = ""
                .Tel = ""
                .Email = ""
            End With
            With npPripravPodani.Rpop
                With .UdajeOsetrovaniPece
                    .Priznak = ""
                    .TypRpop = ""
                End With
                .DatOd = ""
                .DatDo = ""
                .DatKontroly = ""
                .DatVysUkonRpop = ""
            End With
            With npPripravPodani.PtNp
                .KontrolaDatum = ""
                .DatumKeDni = ""
                .DatVysPtNp = ""
            End With
            With npPripravPodani.HolNp
                .PrevzetiPredani = ""
                .DatumZmeny = ""
                .NazevPzs = ""
                .IcoPzs = ""
                .IczPzs = ""
                .IcpE = ""
                .JmenoLekare = ""
                .HospitalizaceOd = ""
                .HospitalizaceDo = ""
                .DatumZmenyDg = ""
                .KodDiagnozy = ""
                .DatVysHolNp = ""
            End With
            With npPripravPodani.Rpdp1
                .DruhRdpd1 = ""
                With .Adresa
                    .Ulice = ""
                    .CisPop = ""
                    .CisOri = ""
                    .NazevObce = ""
                    .Psc = ""
                    .KodStatu = ""
                End With
                With .UkonceniHospitalizace
                    .DatumOd = ""
                    .DatumDo = ""
                    .KodDiagnozy = ""
                    .KontrolaDatum = ""
                End With
                With .InkurabilniStav
                    .DatumOd = ""
                    .KodDiagnozy = ""
                    .KontrolaDatum = ""
                End With
                With .PredchoziRozhodnuti
                    .CisloRozhodnuti = ""
                    .DatumOd = ""
                    .KontrolaDatum = ""
                End With
                .NazevPzs = ""
                .SidloPzs = ""
                .IczPzs = ""
            End With
            With npPripravPodani.Rpdp2
                .KodKonecneDiagnozy = ""
                .DatumDo = ""
                .DatVysUkonRpdp = ""
            End With
            With npPripravPodani.Pdp
                .TypDatumu = ""
                .Datum = ""
            End With
            With npPripravPodani.Phdzd
                ' Slot 0 is not cleared, since no code in this class uses it.
                For i As Integer = 1 To 6
                    With .HospitDite(i)
                        .DatumOd = ""
                        .DatumDo = ""
                    End With
                Next
            End With

            npPripravPodani.Pozn = ""
            With npPripravPodani.Param
                .CoTiskDokl = ""
                .TiskS = ""
                .PrintName = ""
                .Eu = ""
                .TypViewer = ""
            End With

        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the structure with a complete sample filing for the given part, used when the input
    ''' file is generated rather than supplied. It clears everything first, takes the practice
    ''' identity from Hlavicka_Dpn, builds or picks a decision number, and fills the person, the
    ''' part's block and Param. It returns False when Hlavicka_Dpn returns False or an exception
    ''' occurs; the exception's message box appears only when GlobalParams.HlaAll is set.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_NpPripravPodani(ByRef npPripravPodani As TypNpPripravPodani, ByVal dilNp As Integer) As Boolean
        Try
            ' Clearing first turns every field not set below into an empty string rather than
            ' Nothing.
            Vynulovani_NpPripravPodani(npPripravPodani)
            With npPripravPodani.HlavickaNp
                ' The header members are handed to Hlavicka_Dpn. The sample values below are set
                ' only when it returns True.
                If Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, .PriJmeLek, .VerzeDr, .VarSym, .IdDatSchr, .Icz) Then
                    ' MyStr(dilNp, True) produces the DilNp text that every later branch parses
                    ' back with MyCInt.
                    .DilNp = MyStr(dilNp, True)
                    .Popis = "QuadeDex;Medical;10.20/2025"
                    .KodOssz = "557"
                    .PracOssz = "557 - Most"
                    .DuvodUcel = ""
                    .CisCer = ""
                    Select Case dilNp
                        Case 1
                            ' Generated decision number: IcpE, the last two digits of the year,
                            ' month and day, the next counter value from Dej_CisloRozhNp(True),
                            ' and a part letter (N here, L for part 5, M for part 7, T for part
                            ' 8). With an eight-digit IcpE this is 8 + 2 + 4 + 3 + 1 = 18
                            ' characters, the layout Zapis_CisloRozhNp reads. Parts 2, 3, 4 and 6
                            ' use fixed numbers instead.
                            .CisloRozh = .IcpE & Format(Now(), "yyyy").ToString.Substring(2, 2) & Format(Now(), "MMdd") & Dej_CisloRozhNp(True) & "N"
                        Case 2
                            .CisloRozh = "95209383241227006L"
                        Case 3
                            .CisloRozh = "95209383241211039N"
                        Case 4
                            .CisloRozh = "95194460240918001N"
                            .CisloRozh = "2024112N"
                            .CisloRozh = "95194460241113001L"

                            .CisloRozh = "1234561N"

                            .CisloRozh = "58088287250124001N"
                            .CisloRozh = "2234561L"
                            .CisloRozh = "95176145240830023N"
                        Case 5
                            .CisloRozh = .IcpE & Format(Now(), "yyyy").ToString.Substring(2, 2) & Format(Now(), "MMdd") & Dej_CisloRozhNp(True) & "L"
                        Case 6
                            .CisloRozh = "95209383241227006L"
                        Case 7
                            .CisloRozh = .IcpE & Format(Now(), "yyyy").ToString.Substring(2, 2) & Format(Now(), "MMdd") & Dej_CisloRozhNp(True) & "M"
                        Case 8
                            .CisloRozh = .IcpE & Format(Now(), "yyyy").ToString.Substring(2, 2) & Format(Now(), "MMdd") & Dej_CisloRozhNp(True) & "T"
                    End Select
                    ' Sample filings are never corrective, and the issue date is the current date
                    ' in day.month.year text.
                    .OprPod = "0"
                    .DatVys = Format(Now, "dd.MM.yyyy")
                Else
                    Return False
                End If
            End With
            With npPripravPodani.OsetrovanaOsoba
                .Jme = "Jana"
                .Pri = "Testová"
                .Tit = ""
                .Rc = "6752121112"
                .DatNar = "1.1.1960"
                .Tel = "700000000"
                .Email = "jana.testova@mail.example"
            End With
            ' Only the block of the chosen part is filled; the other blocks stay empty from the
            ' clearing above.
            Select Case dilNp
                Case 1
                    With npPripravPodani.Rpop
                        With .UdajeOsetrovaniPece
                            .Priznak = "1"
                            .TypRpop = "3"
                        End With
                        .DatOd = Format(Now, "dd.MM.yyyy")
                        .DatKontroly = "05.01.2025"
                    End With
                Case 2
                    With npPripravPodani.Rpop
                        With .UdajeOsetrovaniPece
                            .Priznak = "1"
                            .TypRpop = "1"
                        End With
                        .DatOd = Format(Now, "dd.MM.yyyy")
                        .DatDo = "31.12.2024"
                        .DatVysUkonRpop = Format(Now, "dd.MM.yyyy")
                    End With
                Case 3
                    With npPripravPodani.PtNp
                        .DatumKeDni = "13.12.2024"
                        .KontrolaDatum = "14.12.2025"
                        .DatVysPtNp = Format(Now, "dd.MM.yyyy")
                    End With
                Case 4
                    With npPripravPodani.HolNp
                        .PrevzetiPredani = "1"
                        .DatumZmeny = Format(Now, "dd.MM.yyyy")
                        .IcpE = "95222333"
                        .JmenoLekare = "MUDr. Novák Jan"
                        .DatVysHolNp = Format(Now, "dd.MM.yyyy")
                    End With
                Case 5
                    With npPripravPodani.Rpdp1
                        ' DruhRdpd1 "1" means only UkonceniHospitalizace is sent, although all
                        ' three sub-blocks get sample values.
                        .DruhRdpd1 = "1"
                        With .Adresa
                            .Ulice = "Hlavní"
                            .CisPop = "1"
                            .CisOri = ""
                            .NazevObce = "Most"
                            .Psc = "43401"
                            .KodStatu = "CZ"
                        End With
                        With .UkonceniHospitalizace
                            .DatumOd = "5.1.2025"
                            .DatumDo = "30.1.2025"
                            .KodDiagnozy = "A000"
                            .KontrolaDatum = "14.2.2025"
                        End With
                        With .InkurabilniStav
                            .DatumOd = "15.12.2024"
                            .KodDiagnozy = "C00"
                            .KontrolaDatum = "15.1.2025"
                        End With
                        With .PredchoziRozhodnuti
                            .CisloRozhodnuti = "95194460241113001L"
                            .DatumOd = "15.12.2024"
                            .KontrolaDatum = "15.1.2025"
                        End With
                        .NazevPzs = "PLDD Most"
                        .SidloPzs = "Hlavní 1, MOST"
                        .IczPzs = "00000000"
                    End With
                Case 6
                    With npPripravPodani.Rpdp2
                        .KodKonecneDiagnozy = "J00"
                        .DatumDo = "31.12.2024"
                        .DatVysUkonRpdp = Format(Now, "dd.MM.yyyy")
                    End With
                Case 7
                    With npPripravPodani.Pdp
                        .TypDatumu = "0"
                        .Datum = "31.5.2025"
                    End With
                Case 8
                    With npPripravPodani.Phdzd
                        With .HospitDite(1) '1
                            .DatumOd = "1.11.2024"
                            .DatumDo = "2.11.2024"
                        End With
                        With .HospitDite(2) '2
                            .DatumOd = "3.12.2024"
                            .DatumDo = "4.12.2024"
                        End With
                        With .HospitDite(3) '3
                            .DatumOd = "5.12.2024"
                            .DatumDo = "6.12.2024"
                        End With
                        With .HospitDite(4) '4
                            .DatumOd = "7.12.2024"
                            .DatumDo = "8.12.2024"
                        End With
                        With .HospitDite(5) '5
                            .DatumOd = "9.12.2024"
                            .DatumDo = "10.12.2024"
                        End With
                        ' Slot 6 has no end date, so Fill_IkreNpPripravPodaniPhdzd skips it and
                        ' sends five periods.
                        With .HospitDite(6) '6
                            .DatumOd = "11.12.2024"
                            .DatumDo = ""
                        End With
                    End With
            End Select
            npPripravPodani.Pozn = "Dlouháááááááááááááááááááááá poznámka"
            With npPripravPodani.Param
                ' CoTiskDokl "2" makes a sample run send and then print on success. PrintName is
                ' whatever MyGetDefaultPrinter returns.
                .CoTiskDokl = "2"
                .TiskS = "2"
                .PrintName = MyGetDefaultPrinter()
                .Eu = "0"
                .TypViewer = "1"
            End With
            Return True
        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

#End Region

#Region "---------------- VSTUPNÍ TMP SOUBOR a kontrola, zda je správně naplněn ---------------- "

    ''' <summary>
    ''' Writes the filing to NpPripravPodani.tmp in the temp directory, one field per line: 18
    ''' header lines, 7 person lines, the block of the part named by DilNp, Pozn, and 5 Param lines.
    ''' A part 7 filing therefore has 18 + 7 + 2 + 1 + 5 = 33 lines, and a part 8 filing has 18 + 7
    ''' + 12 + 1 + 5 = 43. Nacteni_NpPripravPodani reads the same order back, so any change here
    ''' must be mirrored there. Errors are reported and return False.
    ''' </summary>
    Private Shared Function Zapis_NpPripravPodani_do_TMP(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        '==========
        'NpPripravPodani.tmp
        '==========
        Try
            Using fw = New StreamWriter(Common.ClassDekl.GCestaTemp + "NpPripravPodani.tmp", False, System.Text.Encoding.Default)
                With npPripravPodani.HlavickaNp
                    ' DilNp is written first because the reader chooses which part block follows
                    ' from it.
                    fw.WriteLine(.DilNp)
                    fw.WriteLine(.SuklSn)
                    fw.WriteLine(.VerzeDr)
                    fw.WriteLine(.Popis)
                    fw.WriteLine(.IcpE)
                    fw.WriteLine(.PriJmeLek)
                    fw.WriteLine(.NazOrd)
                    fw.WriteLine(.Ico)
                    fw.WriteLine(.Icz)
                    fw.WriteLine(.VarSym)
                    fw.WriteLine(.CisCer)
                    fw.WriteLine(.IdDatSchr)
                    fw.WriteLine(.KodOssz)
                    fw.WriteLine(.PracOssz)
                    fw.WriteLine(.DuvodUcel)
                    fw.WriteLine(.CisloRozh)
                    fw.WriteLine(.OprPod)
                    fw.WriteLine(.DatVys)
                End With
                With npPripravPodani.OsetrovanaOsoba
                    fw.WriteLine(.Jme)
                    fw.WriteLine(.Pri)
                    fw.WriteLine(.Tit)
                    fw.WriteLine(.Rc)
                    fw.WriteLine(.DatNar)
                    fw.WriteLine(.Tel)
                    fw.WriteLine(.Email)
                End With

                ' An unknown DilNp writes no part block, so Pozn follows the person lines
                ' directly.
                Select Case MyCInt(npPripravPodani.HlavickaNp.DilNp)
                    Case 1 '    rpop,	1	-----------------------------------------------
                        With npPripravPodani.Rpop
                            With .UdajeOsetrovaniPece
                                fw.WriteLine(.Priznak)
                                fw.WriteLine(.TypRpop)
                            End With
                            fw.WriteLine(.DatOd)
                            fw.WriteLine(.DatKontroly)
                        End With
                    Case 2 '    rpop2,	2	-----------------------------------------------
                        With npPripravPodani.Rpop
                            With .UdajeOsetrovaniPece
                                fw.WriteLine(.Priznak)
                                fw.WriteLine(.TypRpop)
                            End With
                            fw.WriteLine(.DatOd)
                            fw.WriteLine(.DatDo)
                            fw.WriteLine(.DatVysUkonRpop)
                        End With
                    Case 3 '    ptNp,	3	-----------------------------------------------
                        With npPripravPodani.PtNp
                            ' PtNp writes KontrolaDatum before DatumKeDni, the reverse of the
                            ' structure's declaration order; the reader uses this same order.
                            fw.WriteLine(.KontrolaDatum)
                            fw.WriteLine(.DatumKeDni)
                            fw.WriteLine(.DatVysPtNp)
                        End With
                    Case 4 '    holNp,	4	-----------------------------------------------
                        With npPripravPodani.HolNp
                            fw.WriteLine(.PrevzetiPredani)
                            fw.WriteLine(.DatumZmeny)
                            fw.WriteLine(.NazevPzs)
                            fw.WriteLine(.IcoPzs)
                            fw.WriteLine(.IczPzs)
                            fw.WriteLine(.IcpE)
                            fw.WriteLine(.JmenoLekare)
                            fw.WriteLine(.HospitalizaceOd)
                            fw.WriteLine(.HospitalizaceDo)
                            fw.WriteLine(.DatumZmenyDg)
                            fw.WriteLine(.KodDiagnozy)
                            fw.WriteLine(.DatVysHolNp)
                        End With
                    Case 5 '    rpdp1,	5	-----------------------------------------------
                        With npPripravPodani.Rpdp1
                            fw.WriteLine(.DruhRdpd1)
                            With .Adresa
                                fw.WriteLine(.Ulice)
                                fw.WriteLine(.CisPop)
                                fw.WriteLine(.CisOri)
                                fw.WriteLine(.NazevObce)
                                fw.WriteLine(.Psc)
                                fw.WriteLine(.KodStatu)
                            End With
                            With .UkonceniHospitalizace
                                fw.WriteLine(.DatumOd)
                                fw.WriteLine(.DatumDo)
                                fw.WriteLine(.KodDiagnozy)
                                fw.WriteLine(.KontrolaDatum)
                            End With
                            With .InkurabilniStav
                                fw.WriteLine(.DatumOd)
                                fw.WriteLine(.KodDiagnozy)
                                fw.WriteLine(.KontrolaDatum)
                            End With
                            With .PredchoziRozhodnuti
                                fw.WriteLine(.CisloRozhodnuti)
                                fw.WriteLine(.DatumOd)
                                fw.WriteLine(.KontrolaDatum)
                            End With
                            fw.WriteLine(.NazevPzs)
                            fw.WriteLine(.SidloPzs)
                            fw.WriteLine(.IczPzs)
                        End With
                    Case 6 '    rpdp2,	6	-----------------------------------------------
                        With npPripravPodani.Rpdp2
                            fw.WriteLine(.KodKonecneDiagnozy)
                            fw.WriteLine(.DatumDo)
                            fw.WriteLine(.DatVysUkonRpdp)
                        End With
                    Case 7 '    pdp,	7	-----------------------------------------------
                        With npPripravPodani.Pdp
                            fw.WriteLine(.TypDatumu)
                            fw.WriteLine(.Datum)
                        End With
                    Case 8 '    phdzd,	8	-----------------------------------------------
                        With npPripravPodani.Phdzd
                            ' Six pairs, DatumOd then DatumDo, for slots 1 to 6, giving 12 lines.
                            For i As Integer = 1 To 6
                                With .HospitDite(i)
                                    fw.WriteLine(.DatumOd)
                                    fw.WriteLine(.DatumDo)
                                End With
                            Next
                        End With
                End Select

                ' Every value is written with WriteLine, so a value containing a line break would
                ' split into two lines and shift every later field when read back.
                fw.WriteLine(npPripravPodani.Pozn)
                With npPripravPodani.Param
                    fw.WriteLine(.CoTiskDokl)
                    fw.WriteLine(.TiskS)
                    fw.WriteLine(.PrintName)
                    fw.WriteLine(.Eu)
                    fw.WriteLine(.TypViewer)
                End With
                fw.Close()
            End Using
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_NpPripravPodani_do_TMP")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Produces the input file unless GlobalParams.ZVb6 is set. In that case the file is expected
    ''' to exist already, and True is returned without touching the structure. Otherwise it fills
    ''' the sample filing and writes it to NpPripravPodani.tmp, returning True only when both steps
    ''' succeed.
    ''' </summary>
    Private Shared Function Generace_NpPripravPodani(ByRef npPripravPodani As TypNpPripravPodani, ByVal dilNp As Integer) As Boolean
        '----------------------------------------------------------------------------------------------------------
        'správné naplnění struktury :   'NpPripravPodani.tmp
        '----------------------------------------------------------------------------------------------------------
        Try
            ' With ZVb6 set, the structure's strings stay Nothing. Nacteni_NpPripravPodani then
            ' leaves Nothing in any field the file does not provide.
            If GlobalParams.ZVb6 Then Return True
            If Vzorove_Naplneni_NpPripravPodani(npPripravPodani, dilNp) Then
                If Zapis_NpPripravPodani_do_TMP(npPripravPodani) Then Return True
            End If
            Return False
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_NpPripravPodani")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Validates a filing read from the file, stopping at the first failing rule. The header checks
    ''' run in order: part number 1 to 8, SuklSn present, eight-digit IcpE, doctor name, practice
    ''' name, eight-digit Ico, and a decision number accepted by Test_CislaRozhodnuti. If all pass,
    ''' OprPod is normalised. CoTiskDokl must then be 0 to 4, and print settings are checked when it
    ''' requests printing. Each failure sets strChyba and returns False, and the Finally block
    ''' reports strChyba once. Dates are not checked here.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_NpPripravPodani(ByRef npPripravPodani As TypNpPripravPodani) As Boolean
        Dim strChyba As String = ""
        Dim Radek As Integer = 0
        Try
            With npPripravPodani.HlavickaNp
                If MyCInt(.DilNp) < 1 Or MyCInt(.DilNp) > 8 Then
                    strChyba = "Špatné číslo dílu nemocenské péče (musí být 1-8)."
                    Return False
                ElseIf Not Je_Text(.SuklSn) Then
                    strChyba = "Schází sériové číslo SÚKL certifikátu."
                    Return False
                ElseIf Not (Vsechno_Cislice(.IcpE) And
                            Len(.IcpE) = 8) Then
                    ' And evaluates both sides, and both must hold: "1234567" (seven digits) fails
                    ' on length.
                    strChyba = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                    Return False
                ElseIf Not Je_Text(.PriJmeLek) Then
                    strChyba = "Schází jméno a příjmení lékaře organizace."
                    Return False
                ElseIf Not Je_Text(.NazOrd) Then
                    strChyba = "Schází název organizace."
                    Return False
                ElseIf Not (Vsechno_Cislice(.Ico) And
                            Len(.Ico) = 8) Then
                    strChyba = "Schází nebo chybně zadané IČO (8 číslic)."
                    Return False
                ElseIf Not Test_CislaRozhodnuti(MyStr(.CisloRozh, True)) Then
                    strChyba = "Chybně zadané číslo rozhodnutí (18 číslic nebo 1 písmeno E-Z vyjma K + 7 číslic)."
                    Return False
                ElseIf Not .OprPod = "1" Then
                    .OprPod = "0"
                End If
            End With
            With npPripravPodani.Param
                ' Accepted values are "0" to "4"; an empty CoTiskDokl fails here.
                If Not .CoTiskDokl = "0" And Not .CoTiskDokl = "1" And Not .CoTiskDokl = "2" And Not .CoTiskDokl = "3" And Not .CoTiskDokl = "4" Then
                    strChyba = "Chybně zadaný příznak odeslání/tisku (0,1,2,3,4)."
                    Return False
                End If
                ' "1", "2" and "4" involve printing, so they need PrintName and a TiskS of 0, 1 or
                ' 2. TypViewer 0 or 1 is required only for TiskS "1". "0" and "3" skip these
                ' checks.
                If .CoTiskDokl = "1" Or .CoTiskDokl = "2" Or .CoTiskDokl = "4" Then
                    If Not Je_Text(.PrintName) Then
                        strChyba = "Schází zadání tiskárny pro tisk dokladu."
                        Return False
                    ElseIf Not .TiskS = "0" And Not .TiskS = "1" And Not .TiskS = "2" Then
                        strChyba = "Chybně zadaný parametr způsobu tisku (0-přímý tisk, 1-vlastní tisk, 2-externí tisk)."
                        Return False
                    ElseIf .TiskS = "1" Then
                        If Not .TypViewer = "0" And Not .TypViewer = "1" Then
                            strChyba = "Chybně zadaný parametr způsobu interního tisku (0-PDFViewer, 1-WebBrowser)."
                            Return False
                        End If
                    End If
                End If

                ' An empty Eu defaults to "0" before the range check, so only a non-empty value
                ' other than "0" or "1" fails.
                If Not Je_Text(.Eu) Then .Eu = "0"  '(implicitní hodnota)
                If Not .Eu = "0" And Not .Eu = "1" Then
                    strChyba = "Chybně zadaná příslušnost pojištěnce (0-CZ, 1-EU)."
                    Return False
                End If
            End With
            Return True
        Catch ex As Exception
            strChyba = ex.Message
            Return False
        Finally
            ' Runs on every exit, so validation messages and a caught exception's message are
            ' reported from one place. A passing run leaves strChyba empty and reports nothing.
            If Je_Text(strChyba) Then Zapis_Chyby_do_Answer_TMP(strChyba, "Kontrola_Naplneni_NpPripravPodani")
        End Try
    End Function
    ''' <summary>
    ''' Reads celaCesta in the layout written by Zapis_NpPripravPodani_do_TMP, then validates the
    ''' result. Which part block is read depends on the DilNp line read first, so a wrong first line
    ''' shifts every following field. An exception here is reported and returns False; validation messages come only
    ''' from Kontrola_Naplneni_NpPripravPodani.
    ''' </summary>
    Private Shared Function Nacteni_NpPripravPodani(ByRef npPripravPodani As TypNpPripravPodani, ByVal celaCesta As String) As Boolean
        'plně akceptován NÁVRH
        Try
            ' Reads with the same Encoding.Default that Zapis_NpPripravPodani_do_TMP writes with.
            Using fr = New StreamReader(celaCesta, System.Text.Encoding.Default)
                With npPripravPodani.HlavickaNp
                    ' Each field is read only while Peek shows more input. Once the file ends, the
                    ' remaining fields keep whatever they held before: Nothing on the ZVb6 path,
                    ' or empty strings after sample generation.
                    If Not fr.Peek() < 0 Then .DilNp = fr.ReadLine
                    If Not fr.Peek() < 0 Then .SuklSn = fr.ReadLine
                    If Not fr.Peek() < 0 Then .VerzeDr = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Popis = fr.ReadLine
                    If Not fr.Peek() < 0 Then .IcpE = fr.ReadLine
                    If Not fr.Peek() < 0 Then .PriJmeLek = fr.ReadLine
                    If Not fr.Peek() < 0 Then .NazOrd = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Ico = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Icz = fr.ReadLine
                    If Not fr.Peek() < 0 Then .VarSym = fr.ReadLine
                    If Not fr.Peek() < 0 Then .CisCer = fr.ReadLine
                    If Not fr.Peek() < 0 Then .IdDatSchr = fr.ReadLine
                    If Not fr.Peek() < 0 Then .KodOssz = fr.ReadLine
                    If Not fr.Peek() < 0 Then .PracOssz = fr.ReadLine
                    If Not fr.Peek() < 0 Then .DuvodUcel = fr.ReadLine
                    If Not fr.Peek() < 0 Then .CisloRozh = fr.ReadLine
                    If Not fr.Peek() < 0 Then .OprPod = fr.ReadLine
                    If Not fr.Peek() < 0 Then .DatVys = fr.ReadLine
                End With
                With npPripravPodani.OsetrovanaOsoba
                    If Not fr.Peek() < 0 Then .Jme = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Pri = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Tit = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Rc = fr.ReadLine
                    If Not fr.Peek() < 0 Then .DatNar = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Tel = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Email = fr.ReadLine
                End With

                ' The part block is chosen from DilNp as read. A value outside 1 to 8 skips the
                ' block, so the next line is taken as Pozn, and validation later rejects the part
                ' number.
                Select Case MyCInt(npPripravPodani.HlavickaNp.DilNp)

                    Case 1 '    rpop,	1	-----------------------------------------------
                        With npPripravPodani.Rpop
                            With .UdajeOsetrovaniPece
                                If Not fr.Peek() < 0 Then .Priznak = fr.ReadLine
                                If Not fr.Peek() < 0 Then .TypRpop = fr.ReadLine
                            End With
                            If Not fr.Peek() < 0 Then .DatOd = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatKontroly = fr.ReadLine
                        End With
                    Case 2 '    rpop2,	2	-----------------------------------------------
                        With npPripravPodani.Rpop
                            With .UdajeOsetrovaniPece
                                If Not fr.Peek() < 0 Then .Priznak = fr.ReadLine
                                If Not fr.Peek() < 0 Then .TypRpop = fr.ReadLine
                            End With
                            If Not fr.Peek() < 0 Then .DatOd = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatDo = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatVysUkonRpop = fr.ReadLine
                        End With
                    Case 3 '    ptNp,	3	-----------------------------------------------
                        With npPripravPodani.PtNp
                            If Not fr.Peek() < 0 Then .KontrolaDatum = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatumKeDni = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatVysPtNp = fr.ReadLine
                        End With
                    Case 4 '    holNp,	4	-----------------------------------------------
                        With npPripravPodani.HolNp
                            If Not fr.Peek() < 0 Then .PrevzetiPredani = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatumZmeny = fr.ReadLine
                            If Not fr.Peek() < 0 Then .NazevPzs = fr.ReadLine
                            If Not fr.Peek() < 0 Then .IcoPzs = fr.ReadLine
                            If Not fr.Peek() < 0 Then .IczPzs = fr.ReadLine
                            If Not fr.Peek() < 0 Then .IcpE = fr.ReadLine
                            If Not fr.Peek() < 0 Then .JmenoLekare = fr.ReadLine
                            If Not fr.Peek() < 0 Then .HospitalizaceOd = fr.ReadLine
                            If Not fr.Peek() < 0 Then .HospitalizaceDo = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatumZmenyDg = fr.ReadLine
                            If Not fr.Peek() < 0 Then .KodDiagnozy = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatVysHolNp = fr.ReadLine
                        End With
                    Case 5 '    rpdp1,	5	-----------------------------------------------
                        With npPripravPodani.Rpdp1
                            If Not fr.Peek() < 0 Then .DruhRdpd1 = fr.ReadLine
                            With .Adresa
                                If Not fr.Peek() < 0 Then .Ulice = fr.ReadLine
                                If Not fr.Peek() < 0 Then .CisPop = fr.ReadLine
                                If Not fr.Peek() < 0 Then .CisOri = fr.ReadLine
                                If Not fr.Peek() < 0 Then .NazevObce = fr.ReadLine
                                If Not fr.Peek() < 0 Then .Psc = fr.ReadLine
                                If Not fr.Peek() < 0 Then .KodStatu = fr.ReadLine
                            End With
                            With .UkonceniHospitalizace
                                If Not fr.Peek() < 0 Then .DatumOd = fr.ReadLine
                                If Not fr.Peek() < 0 Then .DatumDo = fr.ReadLine
                                If Not fr.Peek() < 0 Then .KodDiagnozy = fr.ReadLine
                                If Not fr.Peek() < 0 Then .KontrolaDatum = fr.ReadLine
                            End With
                            With .InkurabilniStav
                                If Not fr.Peek() < 0 Then .DatumOd = fr.ReadLine
                                If Not fr.Peek() < 0 Then .KodDiagnozy = fr.ReadLine
                                If Not fr.Peek() < 0 Then .KontrolaDatum = fr.ReadLine
                            End With
                            With .PredchoziRozhodnuti
                                If Not fr.Peek() < 0 Then .CisloRozhodnuti = fr.ReadLine
                                If Not fr.Peek() < 0 Then .DatumOd = fr.ReadLine
                                If Not fr.Peek() < 0 Then .KontrolaDatum = fr.ReadLine
                            End With
                            If Not fr.Peek() < 0 Then .NazevPzs = fr.ReadLine
                            If Not fr.Peek() < 0 Then .SidloPzs = fr.ReadLine
                            If Not fr.Peek() < 0 Then .IczPzs = fr.ReadLine
                        End With
                    Case 6 '    rpdp2,	6	-----------------------------------------------
                        With npPripravPodani.Rpdp2
                            If Not fr.Peek() < 0 Then .KodKonecneDiagnozy = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatumDo = fr.ReadLine
                            If Not fr.Peek() < 0 Then .DatVysUkonRpdp = fr.ReadLine
                        End With
                    Case 7 '    pdp,	7	-----------------------------------------------
                        With npPripravPodani.Pdp
                            If Not fr.Peek() < 0 Then .TypDatumu = fr.ReadLine
                            If Not fr.Peek() < 0 Then .Datum = fr.ReadLine
                        End With
                    Case 8 '    phdzd,	8	-----------------------------------------------
                        With npPripravPodani.Phdzd
                            For i As Integer = 1 To 6
                                With .HospitDite(i)
                                    If Not fr.Peek() < 0 Then .DatumOd = fr.ReadLine
                                    If Not fr.Peek() < 0 Then .DatumDo = fr.ReadLine
                                End With
                            Next
                        End With
                End Select
                If Not fr.Peek() < 0 Then npPripravPodani.Pozn = fr.ReadLine
                With npPripravPodani.Param
                    If Not fr.Peek() < 0 Then .CoTiskDokl = fr.ReadLine
                    If Not fr.Peek() < 0 Then .TiskS = fr.ReadLine
                    If Not fr.Peek() < 0 Then .PrintName = fr.ReadLine
                    If Not fr.Peek() < 0 Then .Eu = fr.ReadLine
                    If Not fr.Peek() < 0 Then .TypViewer = fr.ReadLine

                    ' Overwritten after reading, so the filing continues with TiskS "2" and
                    ' TypViewer "1" whatever the file holds. Those lines are still read, so the
                    ' positions of Eu and TypViewer stay aligned.
                    .TiskS = "2"
                    .TypViewer = "1"
                End With
                fr.Close()
            End Using


            ' Validation reports its own message, so a False from it needs no further report here.
            If Kontrola_Naplneni_NpPripravPodani(npPripravPodani) Then Return True
            Return False
        Catch e As Exception
            Zapis_Chyby_do_Answer_TMP(e.Message, "Nacteni_NpPripravPodani")
            Return False
        End Try
    End Function


#End Region

#Region "++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ PUBLIC +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++"

    ''' <summary>
    ''' Entry point for one filing of the given part. The steps run in a fixed order: initialise the
    ''' Phdzd array, delete Answer.tmp and PrintState.tmp, generate the input file (unless
    ''' GlobalParams.ZVb6 is set), confirm NpPripravPodani.tmp exists, read and validate it, then
    ''' send or print. Each failing step reports a message and returns, so later steps never run on
    ''' a partial result. dilNp only chooses the sample part; the part actually used is the DilNp
    ''' read from the file.
    ''' </summary>
    Public Shared Sub Np_PripravPodani(ByVal dilNp As Integer)
        Dim npPripravPodani As TypNpPripravPodani
        Try
            ' Must come first. npPripravPodani is a local structure whose HospitDite array is
            ' Nothing until this call, and the clearing, reading and writing steps index it.
            npPripravPodani.Phdzd.Initialize()

            'Smazání výstupního souboru 	
            If Not File_Kill(Common.ClassDekl.GCestaTemp + "Answer.tmp") Then
                ' Stops the run when the previous answer file cannot be removed, so its content
                ' cannot be taken for the result of this run.
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Np_PripravPodani")
                Return
            End If
            'Smazání kontrolního soubor o stavu tisku (zamezeni tisku v ISPitac)
            If Not File_Kill(Common.ClassDekl.GCestaTemp + "PrintState.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'PrintState.tmp' !", "Np_PripravPodani")
                Return
            End If
            'správné naplnění struktury :   'NpPripravPodani.tmp
            If Not Generace_NpPripravPodani(npPripravPodani, dilNp) Then Return
            'kontrola existence txt soubor (vstupní - v adresáři Temp)
            If Not File_Exists(GCestaTemp + "NpPripravPodani.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'NpPripravPodani.tmp' !", "Np_PripravPodani")
                ' Covers the ZVb6 path, where no file was generated here and the input has to be
                ' present already.
                Return
            End If
            'načtení z txt souborů do strukury npPripravPodani
            If Not Nacteni_NpPripravPodani(npPripravPodani, GCestaTemp + "NpPripravPodani.tmp") Then Return

            '=============================  Rozcestník dle KodSluzbyNp: ([1-RPOP1], 2-RPOP2, 3-PTNP, 4-HOLNP, 5-RPDP1, 6-RPDP2, 7-PDP, 8-PHDZD) ================================

            Send_Np_PripravPodani(npPripravPodani)

            '==================================================================================================================================================================

        Catch ex As Exception
            ' Reports, under this method's name, any exception that escapes the steps above.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Np_PripravPodani")
        End Try
    End Sub
#End Region

End Class
End Namespace
