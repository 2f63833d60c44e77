' Looks up a person's address records and employment records through two WCF service clients and
' writes the combined result, in a fixed line layout, to Answer.tmp in the GCestaTemp folder. The
' public entry DpnVratAdrZamPojistence deletes the old Answer.tmp and lets
' Generace_DpnVratAdrZamPojistence fill, check and store a TypDpnVratAdrZamPojistence record in
' DpnVratAdrZamPojistence.tmp. It then reads that file back with Nacteni_DpnVratAdrZamPojistence
' and hands the record to DpnVratAdrZamPojistence_CSSZ. That method builds one request per service
' with the two Fill_ functions, sets the same client certificate on both clients and calls them
' one after the other. Errors at any step go to Zapis_Chyby_do_Answer_TMP or Pis_Answer, and when
' GlobalParams.HlaAll is set, a readable report of the sent values and both answers is shown
' through ShowFormRtbTest.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Dll
Imports MelvoVan.Common
Namespace Dpn
''' <summary>
''' All members are Shared, and the class keeps no state of its own between calls apart from the
''' Logger. Data moves between steps only through the TypDpnVratAdrZamPojistence value passed ByRef,
''' the two temp files and shared settings such as GlobalParams and GCestaTemp, so the steps must
''' run in the order the entry point uses.
''' </summary>
Public Class ClassDpnVratAdrZamPojistence
    ''' <summary>
    ''' Used only in the outer Catch of DpnVratAdrZamPojistence_CSSZ, to log the whole exception
    ''' before its message is recorded; every other error path passes on only the message text.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Holds the 17 string values of one lookup. They are written to and read from
    ''' DpnVratAdrZamPojistence.tmp as 17 lines in exactly this declaration order, so a new field
    ''' must be added at the same position here, in Zapis_DpnVratAdrZamPojistence_do_TMP and in
    ''' Nacteni_DpnVratAdrZamPojistence.
    ''' </summary>
    Public Structure TypDpnVratAdrZamPojistence
        ''' <summary>
        ''' CertSn and CertSubj are only carried through the temp file and shown in the HlaAll
        ''' report; neither request nor the certificate lookup reads them.
        ''' </summary>
        Dim CertSn As String
        Dim CertSubj As String
        ''' <summary>
        ''' SuklSn is the serial number used to find the client certificate in the current user's
        ''' personal store for both services. Kontrola_Naplneni_DpnVratAdrZamPojistence rejects the
        ''' record when Je_Text does not accept it. SuklSubj is only shown in the report.
        ''' </summary>
        Dim SuklSn As String
        Dim SuklSubj As String

        ''' <summary>
        ''' Optional request values: each Fill_ function copies them into the request only when
        ''' Je_Text accepts them, and otherwise leaves the request property unset.
        ''' </summary>
        Dim VerzeSluzby As String
        Dim DuvodUcel As String
        Dim Popis As String

        ''' <summary>
        ''' Sent as KlientId in both requests without a Je_Text test; the check requires exactly 8
        ''' characters that Vsechno_Cislice accepts.
        ''' </summary>
        Dim IcpE As String
        ''' <summary>
        ''' PriJmeLek, NazOrd, Ico, VarSym, CisCer and IdDatSchr fill the client and organisation
        ''' part of both requests, each only when Je_Text accepts it. NazOrd and Ico are also
        ''' required by the check, Ico as exactly 8 characters.
        ''' </summary>
        Dim PriJmeLek As String
        Dim NazOrd As String
        Dim Ico As String
        ''' <summary>
        ''' Icz and Icp travel through the temp file and the report, but they are not put into
        ''' either request.
        ''' </summary>
        Dim Icz As String
        Dim Icp As String
        Dim VarSym As String
        Dim CisCer As String
        Dim IdDatSchr As String

        ''' <summary>
        ''' Copied without any test into PozadavekData.RodneCislo of both requests; the check
        ''' rejects the record when it is missing.
        ''' </summary>
        Dim Rc As String
    End Structure
    ''' <summary>
    ''' Writes the error lines of the address answer into the open Answer.tmp writer; it is called
    ''' only when the four status codes were not all OK. A transport status of CHYBA gives two lines
    ''' per detail entry, the sub-code name and then its Popis, so two entries give four lines. For
    ''' an AplikacniStatus of CHYBA or VAROVANI, only VysledekDetail(0) is written, as Item and then
    ''' Popis, with a fixed placeholder line when either is Nothing. An OK code in either status
    ''' writes nothing for that status.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer_Adr(ByRef outResponse As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceOdpovedType, ByRef fw As StreamWriter)
        Try
            With outResponse
                With .OdpovedHlavicka.OdpovedInfo.Status
                    If .VysledekKod = DpnVratAdresuPojistence.StatusKodType.CHYBA Then
                        If IsNothing(.VysledekDetail) = False Then
                            For cy = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(cy)
                                    ' Each of the nine listed sub-codes is written under its own
                                    ' enum name. Any other value writes NEZNAMA_CHYBA, so every
                                    ' entry still gets a sub-code line before its Popis.
                                    Select Case .ChybaSubKod
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.PREKROCEN_CAS
                                            Pis_Answer(fw, "PREKROCEN_CAS")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.PREKROCEN_SEZNAM
                                            Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NENI_OPRAVNENI
                                            Pis_Answer(fw, "NENI_OPRAVNENI")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NEPLATNY_CAS
                                            Pis_Answer(fw, "NEPLATNY_CAS")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NEPLATNA_VERZE
                                            Pis_Answer(fw, "NEPLATNA_VERZE")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NENI_K_DISPOZICI
                                            Pis_Answer(fw, "NENI_K_DISPOZICI")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NEVALIDNI_DATA
                                            Pis_Answer(fw, "NEVALIDNI_DATA")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.APLIKACNI_CHYBA
                                            Pis_Answer(fw, "APLIKACNI_CHYBA")
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                        Case Else
                                            Pis_Answer(fw, "NEZNAMA_CHYBA")
                                    End Select
                                    ' Popis is written for every detail, whatever the sub-code,
                                    ' right after the sub-code line.
                                    Pis_Answer(fw, .Popis)
                                End With
                            Next
                        End If
                    End If
                End With
                ' The application status is checked after, and independently of, the transport
                ' status, so an answer with both in error lists the transport details first.
                With .AplikacniStatus
                    If .VysledekKod = DpnVratAdresuPojistence.AplikacniStatusKodType.CHYBA Then
                        If IsNothing(.VysledekDetail) = False Then
                            ' Only the first detail is read here, and further entries of
                            ' VysledekDetail are not written, unlike the report built by
                            ' Pis_Vysledky_FrmRtb_Adr, which loops over all of them.
                            If IsNothing(.VysledekDetail(0).Item) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Item)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                            End If
                            If IsNothing(.VysledekDetail(0).Popis) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Popis)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                            End If
                        End If
                    ElseIf .VysledekKod = DpnVratAdresuPojistence.AplikacniStatusKodType.VAROVANI Then
                        If IsNothing(.VysledekDetail) = False Then
                            If IsNothing(.VysledekDetail(0).Item) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Item)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                            End If
                            If IsNothing(.VysledekDetail(0).Popis) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Popis)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                            End If
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            ' Any exception while walking the answer, for example from indexing an empty
            ' VysledekDetail array, ends the walk. Its message goes to Pis_Answer as one more
            ' line, and the lines already written stay in place.
            Pis_Answer(fw, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same walk as Pis_Chyba_Answer_Adr over the employer answer. The status and enum
    ''' types come from the DpnVratZamestnavatelePojistence service reference namespace, which is
    ''' why the address version cannot take this response. A change to one method should be mirrored
    ''' in the other so that both error parts of Answer.tmp keep the same shape.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer_Zam(ByRef outResponse As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceOdpovedType, ByRef fw As StreamWriter)
        Try
            With outResponse
                With .OdpovedHlavicka.OdpovedInfo.Status
                    If .VysledekKod = DpnVratZamestnavatelePojistence.StatusKodType.CHYBA Then
                        If IsNothing(.VysledekDetail) = False Then
                            For cy = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(cy)
                                    Select Case .ChybaSubKod
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.PREKROCEN_CAS
                                            Pis_Answer(fw, "PREKROCEN_CAS")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.PREKROCEN_SEZNAM
                                            Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NENI_OPRAVNENI
                                            Pis_Answer(fw, "NENI_OPRAVNENI")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NEPLATNY_CAS
                                            Pis_Answer(fw, "NEPLATNY_CAS")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NEPLATNA_VERZE
                                            Pis_Answer(fw, "NEPLATNA_VERZE")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NENI_K_DISPOZICI
                                            Pis_Answer(fw, "NENI_K_DISPOZICI")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NEVALIDNI_DATA
                                            Pis_Answer(fw, "NEVALIDNI_DATA")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.APLIKACNI_CHYBA
                                            Pis_Answer(fw, "APLIKACNI_CHYBA")
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                        Case Else
                                            Pis_Answer(fw, "NEZNAMA_CHYBA")
                                    End Select
                                    Pis_Answer(fw, .Popis)
                                End With
                            Next
                        End If
                    End If
                End With
                With .AplikacniStatus
                    If .VysledekKod = DpnVratZamestnavatelePojistence.AplikacniStatusKodType.CHYBA Then
                        If IsNothing(.VysledekDetail) = False Then
                            ' Again, only the first application detail is written, as Item and
                            ' Popis, each with its own placeholder line when it is Nothing.
                            If IsNothing(.VysledekDetail(0).Item) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Item)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                            End If
                            If IsNothing(.VysledekDetail(0).Popis) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Popis)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                            End If
                        End If
                    ElseIf .VysledekKod = DpnVratZamestnavatelePojistence.AplikacniStatusKodType.VAROVANI Then
                        If IsNothing(.VysledekDetail) = False Then
                            If IsNothing(.VysledekDetail(0).Item) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Item)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                            End If
                            If IsNothing(.VysledekDetail(0).Popis) = False Then
                                Pis_Answer(fw, .VysledekDetail(0).Popis)
                            Else
                                Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                            End If
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            ' As in the address version, an exception adds its message as a final line after
            ' whatever was already written.
            Pis_Answer(fw, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends a readable block for the address answer to pStr. The string is passed ByRef so the
    ''' caller can append the employer block to it afterwards. Every label is padded with
    ''' PadRight(40); for example, the 8-character label '  Chyba:' gets 32 spaces, so each value
    ''' starts at column 41. Transport details are listed as in Pis_Chyba_Answer_Adr, but every
    ''' application detail is listed, not just the first.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_FrmRtb_Adr(ByRef pStr As String, ByRef outResponse As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceOdpovedType)
        Try
            With outResponse
                ' The heading is appended before any status is read, so it appears even when
                ' reading the answer fails.
                pStr += "  ---------------------  VÝSLEDKY ADRESA  -----------------------------------" + vbCrLf
                With .OdpovedHlavicka.OdpovedInfo.Status
                    ' Status codes other than OK and CHYBA add no result line at all.
                    If .VysledekKod = DpnVratAdresuPojistence.StatusKodType.OK Then
                        pStr += "  Výsledek kód:".PadRight(40) + "OK" + vbCrLf
                    ElseIf .VysledekKod = DpnVratAdresuPojistence.StatusKodType.CHYBA Then
                        pStr += "  Výsledek kód:".PadRight(40) + "CHYBA" + vbCrLf
                        If IsNothing(.VysledekDetail) = False Then
                            For cy = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(cy)
                                    Select Case .ChybaSubKod
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.PREKROCEN_CAS
                                            pStr += "  Chyba:".PadRight(40) + "PREKROCEN_CAS" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.PREKROCEN_SEZNAM
                                            pStr += "  Chyba:".PadRight(40) + "PREKROCEN_SEZNAM" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NENI_OPRAVNENI
                                            pStr += "  Chyba:".PadRight(40) + "NENI_OPRAVNENI" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NEPLATNY_CAS
                                            pStr += "  Chyba:".PadRight(40) + "NEPLATNY_CAS" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NEPLATNA_VERZE
                                            pStr += "  Chyba:".PadRight(40) + "NEPLATNA_VERZE" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NENI_K_DISPOZICI
                                            pStr += "  Chyba:".PadRight(40) + "NENI_K_DISPOZICI" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.NEVALIDNI_DATA
                                            pStr += "  Chyba:".PadRight(40) + "NEVALIDNI_DATA" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.APLIKACNI_CHYBA
                                            pStr += "  Chyba:".PadRight(40) + "APLIKACNI_CHYBA" + vbCrLf
                                        Case DpnVratAdresuPojistence.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            pStr += "  Chyba:".PadRight(40) + "SPECIFIKACE_V_POPISU" + vbCrLf
                                        Case Else
                                            pStr += "  Chyba:".PadRight(40) + "NEZNAMA_CHYBA" + vbCrLf
                                    End Select
                                    ' Concatenation with + treats a Nothing Popis as empty, so a
                                    ' missing description gives a label with no value rather than
                                    ' an exception.
                                    pStr += "  Popis:".PadRight(40) + .Popis + vbCrLf
                                End With
                            Next
                        End If
                    End If
                End With
                With .AplikacniStatus
                    If .VysledekKod = DpnVratAdresuPojistence.AplikacniStatusKodType.OK Then
                        pStr += "  AS výsledek kód:".PadRight(40) + "OK" + vbCrLf
                    ElseIf .VysledekKod = DpnVratAdresuPojistence.AplikacniStatusKodType.CHYBA Then
                        pStr += "  AS výsledek kód:".PadRight(40) + "CHYBA" + vbCrLf
                        If IsNothing(.VysledekDetail) = False Then
                            ' Loops over every application detail and adds two labelled lines for
                            ' each, so three details give six lines.
                            For i = 0 To .VysledekDetail.Length - 1
                                pStr += "  AS chyba:".PadRight(40) + .VysledekDetail(i).Item + vbCrLf
                                pStr += "  AS popis:".PadRight(40) + .VysledekDetail(i).Popis + vbCrLf
                            Next
                        End If
                    ElseIf .VysledekKod = DpnVratAdresuPojistence.AplikacniStatusKodType.VAROVANI Then
                        pStr += "  AP výsledek kód:".PadRight(40) + "VAROVANI" + vbCrLf
                        If IsNothing(.VysledekDetail) = False Then
                            For i = 0 To .VysledekDetail.Length - 1
                                pStr += "  AS varování:".PadRight(40) + .VysledekDetail(i).Item + vbCrLf
                                pStr += "  AS varování popis:".PadRight(40) + .VysledekDetail(i).Popis + vbCrLf
                            Next
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            ' An exception appends its message as a final line and keeps whatever was already
            ' added to pStr.
            pStr += ex.Message + vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' The employer counterpart of Pis_Vysledky_FrmRtb_Adr, with its own heading and the
    ''' DpnVratZamestnavatelePojistence types. It appends after whatever the address block already
    ''' left in pStr.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_FrmRtb_Zam(ByRef pStr As String, ByRef outResponse As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceOdpovedType)
        Try
            With outResponse
                pStr += "  ---------------------  VÝSLEDKY ZAMĚSTNAVATEL  -----------------------------------" + vbCrLf
                With .OdpovedHlavicka.OdpovedInfo.Status
                    If .VysledekKod = DpnVratZamestnavatelePojistence.StatusKodType.OK Then
                        pStr += "  Výsledek kód:".PadRight(40) + "OK" + vbCrLf
                    ElseIf .VysledekKod = DpnVratZamestnavatelePojistence.StatusKodType.CHYBA Then
                        pStr += "  Výsledek kód:".PadRight(40) + "CHYBA" + vbCrLf
                        If IsNothing(.VysledekDetail) = False Then
                            For cy = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(cy)
                                    Select Case .ChybaSubKod
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.PREKROCEN_CAS
                                            pStr += "  Chyba:".PadRight(40) + "PREKROCEN_CAS" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.PREKROCEN_SEZNAM
                                            pStr += "  Chyba:".PadRight(40) + "PREKROCEN_SEZNAM" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NENI_OPRAVNENI
                                            pStr += "  Chyba:".PadRight(40) + "NENI_OPRAVNENI" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NEPLATNY_CAS
                                            pStr += "  Chyba:".PadRight(40) + "NEPLATNY_CAS" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NEPLATNA_VERZE
                                            pStr += "  Chyba:".PadRight(40) + "NEPLATNA_VERZE" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NENI_K_DISPOZICI
                                            pStr += "  Chyba:".PadRight(40) + "NENI_K_DISPOZICI" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.NEVALIDNI_DATA
                                            pStr += "  Chyba:".PadRight(40) + "NEVALIDNI_DATA" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.APLIKACNI_CHYBA
                                            pStr += "  Chyba:".PadRight(40) + "APLIKACNI_CHYBA" + vbCrLf
                                        Case DpnVratZamestnavatelePojistence.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            pStr += "  Chyba:".PadRight(40) + "SPECIFIKACE_V_POPISU" + vbCrLf
                                        Case Else
                                            pStr += "  Chyba:".PadRight(40) + "NEZNAMA_CHYBA" + vbCrLf
                                    End Select
                                    pStr += "  Popis:".PadRight(40) + .Popis + vbCrLf
                                End With
                            Next
                        End If
                    End If
                End With
                With .AplikacniStatus
                    If .VysledekKod = DpnVratZamestnavatelePojistence.AplikacniStatusKodType.OK Then
                        pStr += "  AS výsledek kód:".PadRight(40) + "OK" + vbCrLf
                    ElseIf .VysledekKod = DpnVratZamestnavatelePojistence.AplikacniStatusKodType.CHYBA Then
                        pStr += "  AS výsledek kód:".PadRight(40) + "CHYBA" + vbCrLf
                        If IsNothing(.VysledekDetail) = False Then
                            ' As for addresses, every application detail of the employer answer is
                            ' listed, each with its Item and Popis.
                            For i = 0 To .VysledekDetail.Length - 1
                                pStr += "  AS chyba:".PadRight(40) + .VysledekDetail(i).Item + vbCrLf
                                pStr += "  AS popis:".PadRight(40) + .VysledekDetail(i).Popis + vbCrLf
                            Next
                        End If
                    ElseIf .VysledekKod = DpnVratZamestnavatelePojistence.AplikacniStatusKodType.VAROVANI Then
                        pStr += "  AP výsledek kód:".PadRight(40) + "VAROVANI" + vbCrLf
                        If IsNothing(.VysledekDetail) = False Then
                            For i = 0 To .VysledekDetail.Length - 1
                                pStr += "  AS varování:".PadRight(40) + .VysledekDetail(i).Item + vbCrLf
                                pStr += "  AS varování popis:".PadRight(40) + .VysledekDetail(i).Popis + vbCrLf
                            Next
                        End If
                    End If
                End With
            End With
        Catch ex As Exception
            pStr += ex.Message + vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Builds the address request from the record. Header values with a Je_Text test are set only
    ''' when accepted, so an unset field leaves the request property at its default; KlientId and
    ''' RodneCislo are copied without a test. The service code, both channel ids and the client type
    ''' are fixed. On any exception the message is recorded and Nothing is returned, which
    ''' DpnVratAdrZamPojistence_CSSZ tests before calling either service.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratAdresuPojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceType

        Dim outIkreDpnVratAdresuPojistence As New DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceType
        Try
            With outIkreDpnVratAdresuPojistence
                If Je_Text(outDpnVratAdrZamPojistence.VerzeSluzby) Then
                    .verzeSluzby = outDpnVratAdrZamPojistence.VerzeSluzby
                End If
                ' The header object is created first because the nested With blocks below write
                ' into the new PozadavekInfo and KlientInfo instances hung on it.
                .PozadavekHlavicka = New DpnVratAdresuPojistence.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    ' KodSluzby is a fixed text equal to the operation name. The HlaAll report
                    ' prints the KodSluzby that the answer returns, not this value.
                    .KodSluzby = "IkreDpnVratAdresuPojistence"
                    .PozadavekInfo = New DpnVratAdresuPojistence.PozadavekInfoType
                    With .PozadavekInfo
                        ' The current local time is formatted in the round-trip 'o' form and
                        ' converted back to DateTime with CType, which gives the request header a
                        ' DateTime holding the local time of building the request.
                        .Cas = CType(Now.ToString("o"), DateTime)
                        If Je_Text(outDpnVratAdrZamPojistence.DuvodUcel) Then
                            .DuvodUcel = outDpnVratAdrZamPojistence.DuvodUcel
                        End If
                        If Je_Text(outDpnVratAdrZamPojistence.Popis) Then
                            .Popis = outDpnVratAdrZamPojistence.Popis
                        End If
                        ' Both the input channel and the requested output channel are set to B2B;
                        ' the report shows their numeric values.
                        .VstupniKanalId = DpnVratAdresuPojistence.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnVratAdresuPojistence.KanalIdType.B2B
                    End With
                    .KlientInfo = New DpnVratAdresuPojistence.KlientInfoType
                    With .KlientInfo
                        ' The client type is fixed to PZS. KlientId takes IcpE without a Je_Text
                        ' test, and its 8-character rule is enforced only by
                        ' Kontrola_Naplneni_DpnVratAdrZamPojistence, which the ZVb6 path skips.
                        .TypKlienta = DpnVratAdresuPojistence.TypKlientaType.PZS
                        .KlientId = outDpnVratAdrZamPojistence.IcpE
                        If Je_Text(outDpnVratAdrZamPojistence.PriJmeLek) Then
                            .JmenoUzivatele = outDpnVratAdrZamPojistence.PriJmeLek
                        End If
                        ' OrganizaceInfo is always created, so KlientInfo always holds an
                        ' OrganizaceInfo object, even when none of its four values pass Je_Text.
                        .OrganizaceInfo = New DpnVratAdresuPojistence.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratAdrZamPojistence.NazOrd) Then
                                .NazevOrganizace = outDpnVratAdrZamPojistence.NazOrd
                            End If
                            If Je_Text(outDpnVratAdrZamPojistence.Ico) Then
                                .ICO = outDpnVratAdrZamPojistence.Ico
                            End If
                            If Je_Text(outDpnVratAdrZamPojistence.VarSym) Then
                                .VariabilniSymbol = outDpnVratAdrZamPojistence.VarSym
                            End If
                            If Je_Text(outDpnVratAdrZamPojistence.CisCer) Then
                                .CisloCertifikatu = outDpnVratAdrZamPojistence.CisCer
                            End If
                        End With
                        If Je_Text(outDpnVratAdrZamPojistence.IdDatSchr) Then
                            .IdentifikatorDatoveSchranky = outDpnVratAdrZamPojistence.IdDatSchr
                        End If
                    End With
                End With
                ' The only data item of the request is RodneCislo, copied from Rc.
                .PozadavekData = New DpnVratAdresuPojistence.IkrDpnVratAdresuPojistenceVstupDataType
                With .PozadavekData
                    .RodneCislo = outDpnVratAdrZamPojistence.Rc
                End With
            End With
            ' The result is assigned through the function name; the Catch replaces it with
            ' Nothing.
            Fill_IkreDpnVratAdresuPojistence = outIkreDpnVratAdresuPojistence
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratAdresuPojistence")
            Fill_IkreDpnVratAdresuPojistence = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the same construction as Fill_IkreDpnVratAdresuPojistence for the employer service,
    ''' from the same record, so both requests carry the same header values apart from KodSluzby and
    ''' the types.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratZamestnavatelePojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceType

        Dim outIkreDpnVratZamestnavatelePojistence As New DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceType
        Try
            With outIkreDpnVratZamestnavatelePojistence
                If Je_Text(outDpnVratAdrZamPojistence.VerzeSluzby) Then
                    .verzeSluzby = outDpnVratAdrZamPojistence.VerzeSluzby
                End If
                .PozadavekHlavicka = New DpnVratZamestnavatelePojistence.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratZamestnavatelePojistence"
                    .PozadavekInfo = New DpnVratZamestnavatelePojistence.PozadavekInfoType
                    With .PozadavekInfo
                        ' Cas is taken again here, so the two request times can differ by the time
                        ' spent between the two Fill_ calls.
                        .Cas = CType(Now.ToString("o"), DateTime)
                        If Je_Text(outDpnVratAdrZamPojistence.DuvodUcel) Then
                            .DuvodUcel = outDpnVratAdrZamPojistence.DuvodUcel
                        End If
                        If Je_Text(outDpnVratAdrZamPojistence.Popis) Then
                            .Popis = outDpnVratAdrZamPojistence.Popis
                        End If
                        .VstupniKanalId = DpnVratZamestnavatelePojistence.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnVratZamestnavatelePojistence.KanalIdType.B2B
                    End With
                    .KlientInfo = New DpnVratZamestnavatelePojistence.KlientInfoType
                    With .KlientInfo
                        .TypKlienta = DpnVratZamestnavatelePojistence.TypKlientaType.PZS
                        .KlientId = outDpnVratAdrZamPojistence.IcpE
                        If Je_Text(outDpnVratAdrZamPojistence.PriJmeLek) Then
                            .JmenoUzivatele = outDpnVratAdrZamPojistence.PriJmeLek
                        End If
                        .OrganizaceInfo = New DpnVratZamestnavatelePojistence.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(outDpnVratAdrZamPojistence.NazOrd) Then
                                .NazevOrganizace = outDpnVratAdrZamPojistence.NazOrd
                            End If
                            If Je_Text(outDpnVratAdrZamPojistence.Ico) Then
                                .ICO = outDpnVratAdrZamPojistence.Ico
                            End If
                            If Je_Text(outDpnVratAdrZamPojistence.VarSym) Then
                                .VariabilniSymbol = outDpnVratAdrZamPojistence.VarSym
                            End If
                            If Je_Text(outDpnVratAdrZamPojistence.CisCer) Then
                                .CisloCertifikatu = outDpnVratAdrZamPojistence.CisCer
                            End If
                        End With
                        If Je_Text(outDpnVratAdrZamPojistence.IdDatSchr) Then
                            .IdentifikatorDatoveSchranky = outDpnVratAdrZamPojistence.IdDatSchr
                        End If
                    End With
                End With
                .PozadavekData = New DpnVratZamestnavatelePojistence.IkrDpnVratZamestnavatelePojistenceVstupDataType
                With .PozadavekData
                    .RodneCislo = outDpnVratAdrZamPojistence.Rc
                End With
            End With
            Fill_IkreDpnVratZamestnavatelePojistence = outIkreDpnVratZamestnavatelePojistence
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratZamestnavatelePojistence")
            Fill_IkreDpnVratZamestnavatelePojistence = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Runs both service calls and produces Answer.tmp. The steps are: set TLS 1.2, attach the
    ''' certificate found by SuklSn to both clients, build both requests, call the address service
    ''' and then the employer service, check that both answers have their header and status parts,
    ''' and then write either the success layout or the error lines. The colour mMh starts as
    ''' MistyRose, turns White only on full success and is passed to the optional report. In
    ''' Finally, on every path, each client is closed, or aborted if it is faulted or Close fails.
    ''' </summary>
    Private Shared Sub DpnVratAdrZamPojistence_CSSZ(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence)
        '###################################################################################
        'CSSZ WS Klient
        '###################################################################################
        Dim mMh As Color = Color.MistyRose
        Dim mCertSn As String = Nothing
        Dim outRequestAdr As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceType = Nothing
        ' Both clients are created before the Try, so the Finally block can close them even when
        ' an early step throws.
        Dim mClientAdr As New DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1Client
        Dim outResponseAdr As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceOdpovedType = Nothing

        Dim outRequestZam As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceType
        Dim mClientZam As New DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1Client
        Dim outResponseZam As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceOdpovedType = Nothing

        '##########################################################################################
        '##########################################################################################
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        ' The SecurityProtocol set just above is a process-wide ServicePointManager setting, so it
        ' applies to every later connection of the process that uses it, not only to these two
        ' clients.
        Try
            mCertSn = outDpnVratAdrZamPojistence.SuklSn
            ' SetCertificate searches the CurrentUser personal store by serial number and throws
            ' when no certificate matches. That exception reaches the outer Catch, so nothing is
            ' sent and only the error is handled.
            mClientAdr.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, mCertSn)
            outRequestAdr = Fill_IkreDpnVratAdresuPojistence(outDpnVratAdrZamPojistence)

            ' The employer client uses the same serial, so one certificate must serve both
            ' services.
            mClientZam.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, mCertSn)
            outRequestZam = Fill_IkreDpnVratZamestnavatelePojistence(outDpnVratAdrZamPojistence)
            ' Both requests must be built before either call is made, and a Nothing from either
            ' Fill_ function skips both calls. This And evaluates both IsNothing tests, and
            ' neither of them can throw.
            If IsNothing(outRequestAdr) = False And IsNothing(outRequestZam) = False Then
                ' The calls run one after the other. If the address call throws, the employer call
                ' is never made and the outer Catch handles the exception.
                outResponseAdr = mClientAdr.IkreDpnVratAdresuPojistence(outRequestAdr)
                outResponseZam = mClientZam.IkreDpnVratZamestnavatelePojistence(outRequestZam)
                If IsNothing(outResponseAdr) = False And IsNothing(outResponseZam) = False Then
                    ' AndAlso stops at the first missing part, so each deeper property is read
                    ' only after its parent is known to exist. The answer-walking methods and the
                    ' HlaAll report read these same parts and rely on this guard.
                    If IsNothing(outResponseAdr.OdpovedHlavicka) = False AndAlso _
                        IsNothing(outResponseAdr.AplikacniStatus) = False AndAlso _
                        IsNothing(outResponseAdr.OdpovedHlavicka.OdpovedInfo) = False AndAlso _
                        IsNothing(outResponseAdr.OdpovedHlavicka.OdpovedInfo.Status) = False AndAlso _
                        IsNothing(outResponseZam.OdpovedHlavicka) = False AndAlso _
                        IsNothing(outResponseZam.AplikacniStatus) = False AndAlso _
                        IsNothing(outResponseZam.OdpovedHlavicka.OdpovedInfo) = False AndAlso _
                        IsNothing(outResponseZam.OdpovedHlavicka.OdpovedInfo.Status) = False Then
                        ' Answer.tmp is opened with append set to False, so it is overwritten, and
                        ' with Encoding.Default, which is the system ANSI code page on .NET
                        ' Framework; a reader of the file has to decode it with the same code
                        ' page.
                        Using fw As New StreamWriter(GCestaTemp + "Answer.tmp", False, System.Text.Encoding.Default)
                            ' Success requires all four codes to be OK: the transport and
                            ' application status of both answers. Any other combination, such as
                            ' an OK address answer with an employer warning, takes the error
                            ' branch and writes no data lines at all.
                            If outResponseAdr.OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratAdresuPojistence.StatusKodType.OK And _
                                outResponseAdr.AplikacniStatus.VysledekKod = DpnVratAdresuPojistence.AplikacniStatusKodType.OK And _
                                outResponseZam.OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratZamestnavatelePojistence.StatusKodType.OK And _
                                outResponseZam.AplikacniStatus.VysledekKod = DpnVratZamestnavatelePojistence.AplikacniStatusKodType.OK Then

                                ' NOERRORS is the first line of the success layout. The data lines
                                ' follow in a fixed order: six patient lines, an address count
                                ' with 11 lines per address, then an employment count with 18
                                ' lines per employment.
                                fw.WriteLine("NOERRORS")

                                ' The address part is always written before the employer part, and
                                ' a reader of Answer.tmp has to follow the same order.
                                With outResponseAdr
                                    If IsNothing(.OdpovedData) = False Then
                                        With .OdpovedData
                                            If IsNothing(.Pojistenec) = False Then
                                                With .Pojistenec
                                                    ' Dates are written as a two-digit day, a two-digit
                                                    ' month and a four-digit year separated by dots,
                                                    ' whatever the current culture, unlike the CStr used
                                                    ' in the report.
                                                    fw.WriteLine(.DatumNarozeni.ToString("dd.MM.yyyy"))
                                                    fw.WriteLine(.Item)
                                                    fw.WriteLine(.Jmeno)
                                                    fw.WriteLine(.Prijmeni)
                                                    fw.WriteLine(.TitulPred)
                                                    fw.WriteLine(.TitulZa)
                                                End With
                                            Else
                                                '1+6
                                                For i = 1 To 6
                                                    ' Six empty lines stand in for the missing patient
                                                    ' block, so the address count still lands on line
                                                    ' eight, after NOERRORS and the six patient lines.
                                                    fw.WriteLine("")
                                                Next
                                            End If
                                            If IsNothing(.Adresa) = False Then
                                                ' The count line comes before the addresses so that
                                                ' a reader knows how many 11-line blocks follow;
                                                ' with two addresses, the count formatted by MyStr
                                                ' is followed by 22 lines.
                                                fw.WriteLine(MyStr(.Adresa.Length, True))
                                                ' An Adresa array that is present but empty writes
                                                ' the MyStr form of 0 and no blocks. A Nothing array
                                                ' instead writes 1 and one blank block.
                                                For i = 0 To .Adresa.Length - 1
                                                    With .Adresa(i)
                                                        fw.WriteLine(.Ulice)
                                                        fw.WriteLine(.CisloPopisne)
                                                        fw.WriteLine(.CisloOrientacni)
                                                        fw.WriteLine(.CisloDomu)
                                                        fw.WriteLine(.NazevCastiObce)
                                                        fw.WriteLine(.NazevMestskeCasti)
                                                        fw.WriteLine(.NazevObce)
                                                        fw.WriteLine(.PostovniSmerovaciCislo)
                                                        fw.WriteLine(.KodStatu)
                                                        fw.WriteLine(.NazevStatu)
                                                        fw.WriteLine(.NazevTypuAdresy)
                                                    End With
                                                Next
                                            Else
                                                ' A missing Adresa array is written as one blank
                                                ' address, the count 1 followed by 11 empty lines,
                                                ' so the layout has the same length as with one real
                                                ' address.
                                                fw.WriteLine("1")
                                                '1+11
                                                For i = 1 To 11
                                                    fw.WriteLine("")
                                                Next
                                            End If
                                        End With
                                    Else
                                        ' With no OdpovedData at all, 18 lines are written: 6 empty
                                        ' patient lines, a count of 1 and one empty 11-line
                                        ' address.
                                        For i = 1 To 6
                                            fw.WriteLine("")
                                        Next
                                        fw.WriteLine("1")
                                        '1+17
                                        For i = 1 To 11
                                            fw.WriteLine("")
                                        Next
                                    End If
                                End With
                                ' The employer part starts right after the address part, so the
                                ' line its count lands on depends on how many addresses were
                                ' written before it.
                                With outResponseZam
                                    If IsNothing(.OdpovedData) = False Then
                                        With .OdpovedData
                                            If IsNothing(.ZamestnaniZamestnavatelem) = False Then
                                                ' Each employment is written as 18 lines: four from
                                                ' Zamestnani, three from Zamestnavatel and 11 from
                                                ' AdresaUplna. With two employments, the count is
                                                ' followed by 36 lines.
                                                fw.WriteLine(MyStr(.ZamestnaniZamestnavatelem.Length, True))
                                                For i = 0 To .ZamestnaniZamestnavatelem.Length - 1
                                                    With .ZamestnaniZamestnavatelem(i)
                                                        ' Zamestnani, Zamestnavatel and AdresaUplna are read
                                                        ' without Nothing checks. If one is missing, the
                                                        ' exception leaves the Using, Answer.tmp keeps the
                                                        ' lines written so far and the outer Catch handles
                                                        ' the message.
                                                        With .Zamestnani
                                                            fw.WriteLine(.ZacatekVztahu.ToString("dd.MM.yyyy"))
                                                            fw.WriteLine(.KonecVztahu.ToString("dd.MM.yyyy"))
                                                            fw.WriteLine(.NazevDruhuCinnosti)
                                                            fw.WriteLine(.IdZamestnani)
                                                        End With
                                                        With .Zamestnavatel
                                                            fw.WriteLine(.IdentifikacniCisloOrganizace)
                                                            fw.WriteLine(.NazevZamestnavatele)
                                                            fw.WriteLine(.VariabilniSymbol)
                                                        End With
                                                        With .AdresaUplna
                                                            fw.WriteLine(.Ulice)
                                                            fw.WriteLine(.CisloPopisne)
                                                            fw.WriteLine(.CisloOrientacni)
                                                            fw.WriteLine(.CisloDomu)
                                                            fw.WriteLine(.NazevCastiObce)
                                                            fw.WriteLine(.NazevMestskeCasti)
                                                            fw.WriteLine(.NazevObce)
                                                            fw.WriteLine(.PostovniSmerovaciCislo)
                                                            fw.WriteLine(.KodStatu)
                                                            fw.WriteLine(.NazevStatu)
                                                            fw.WriteLine(.NazevTypuAdresy)
                                                        End With
                                                    End With
                                                Next
                                            Else
                                                ' A missing employment array is written as one blank
                                                ' employment, the count 1 and 18 empty lines, which
                                                ' matches the size of one real entry.
                                                fw.WriteLine("1")
                                                '1+18
                                                For i = 1 To 18
                                                    fw.WriteLine("")
                                                Next
                                            End If
                                        End With
                                    Else
                                        ' The same blank employment is written when the employer
                                        ' answer has no OdpovedData at all.
                                        fw.WriteLine("1")
                                        '1+18
                                        For i = 1 To 18
                                            fw.WriteLine("")
                                        Next
                                    End If
                                End With

                                ' The colour changes to White only here, after the whole success
                                ' layout is written; every other path leaves MistyRose for the
                                ' report.
                                mMh = Color.White
                            Else
                                ' The error layout starts with this method's name as its first
                                ' line, followed by the address errors and then the employer
                                ' errors. It has no NOERRORS line, so the first line tells the two
                                ' layouts apart.
                                Pis_Answer(fw, "DpnVratAdrZamPojistence_CSSZ")
                                Pis_Chyba_Answer_Adr(outResponseAdr, fw)
                                Pis_Chyba_Answer_Zam(outResponseZam, fw)
                            End If
                            ' Closing here flushes and releases the file before the optional
                            ' report starts; the Dispose at End Using then has nothing left to do.
                            fw.Close()
                        End Using
                        ' The report is built for success and error answers alike, after
                        ' Answer.tmp is complete. An exception while building it goes to the outer
                        ' Catch.
                        If GlobalParams.HlaAll Then
                            Dim pStrx As String = ""
                            Pis_Vysledky_FrmRtb_Adr(pStrx, outResponseAdr)
                            Pis_Vysledky_FrmRtb_Zam(pStrx, outResponseZam)
                            pStrx += "  ---------------------  ODESLANÉ HODNOTY ------------------------" + vbCrLf
                            ' KodSluzby and PozadavekInfo are read from the answer headers, so
                            ' this section shows what the services echo back, not the request
                            ' objects.
                            pStrx += "  Kód služby ADR:".PadRight(40) + outResponseAdr.OdpovedHlavicka.KodSluzby + vbCrLf
                            pStrx += "  Kód služby ZAM:".PadRight(40) + outResponseZam.OdpovedHlavicka.KodSluzby + vbCrLf
                            If IsNothing(outResponseAdr.OdpovedHlavicka.PozadavekInfo) = False Then
                                pStrx += "  Čas odeslání ADR:".PadRight(40) + CStr(outResponseAdr.OdpovedHlavicka.PozadavekInfo.Cas) + vbCrLf
                            End If
                            If IsNothing(outResponseZam.OdpovedHlavicka.PozadavekInfo) = False Then
                                pStrx += "  Čas odeslání ZAM:".PadRight(40) + CStr(outResponseZam.OdpovedHlavicka.PozadavekInfo.Cas) + vbCrLf
                            End If
                            If IsNothing(outResponseAdr.OdpovedHlavicka.PozadavekInfo) = False Then
                                ' CStr of an enum value yields its number, not its name, which is
                                ' why these labels pair the number with the name.
                                pStrx += "  Vstup.kanál(6=B2B):".PadRight(40) + CStr(outResponseAdr.OdpovedHlavicka.PozadavekInfo.VstupniKanalId) + vbCrLf
                                pStrx += "  Výstup.kanál(6=B2B):".PadRight(40) + CStr(outResponseAdr.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId) + vbCrLf
                            End If
                            ' Only the client info of the address answer is reported in this
                            ' section.
                            If IsNothing(outResponseAdr.OdpovedHlavicka.KlientInfo) = False Then
                                pStrx += "  Typ klienta(4=PZS):".PadRight(40) + CStr(outResponseAdr.OdpovedHlavicka.KlientInfo.TypKlienta) + vbCrLf
                            End If
                            ' These sent values are taken from the record itself, including fields
                            ' such as Icz and Icp that were not part of either request.
                            pStrx += "  Číslo Q cert:".PadRight(40) + outDpnVratAdrZamPojistence.CertSn + vbCrLf
                            pStrx += "  Subjekt Q cert:".PadRight(40) + outDpnVratAdrZamPojistence.CertSubj + vbCrLf
                            pStrx += "  Číslo SÚKL cert:".PadRight(40) + outDpnVratAdrZamPojistence.SuklSn + vbCrLf
                            pStrx += "  Subjekt SÚKL cert:".PadRight(40) + outDpnVratAdrZamPojistence.SuklSubj + vbCrLf
                            pStrx += "  Verze služby:".PadRight(40) + outDpnVratAdrZamPojistence.VerzeSluzby + vbCrLf
                            pStrx += "  Důvod/účel:".PadRight(40) + outDpnVratAdrZamPojistence.DuvodUcel + vbCrLf
                            pStrx += "  Popis:".PadRight(40) + outDpnVratAdrZamPojistence.Popis + vbCrLf
                            pStrx += "  IČPE:".PadRight(40) + outDpnVratAdrZamPojistence.IcpE + vbCrLf
                            pStrx += "  Příjmení lékaře:".PadRight(40) + outDpnVratAdrZamPojistence.PriJmeLek + vbCrLf
                            pStrx += "  Název ordinace:".PadRight(40) + outDpnVratAdrZamPojistence.NazOrd + vbCrLf
                            pStrx += "  IČO:".PadRight(40) + outDpnVratAdrZamPojistence.Ico + vbCrLf
                            pStrx += "  IČZ:".PadRight(40) + outDpnVratAdrZamPojistence.Icz + vbCrLf
                            pStrx += "  IČP:".PadRight(40) + outDpnVratAdrZamPojistence.Icp + vbCrLf
                            pStrx += "  Var. symbol:".PadRight(40) + outDpnVratAdrZamPojistence.VarSym + vbCrLf
                            pStrx += "  Číslo certifikátu:".PadRight(40) + outDpnVratAdrZamPojistence.CisCer + vbCrLf
                            pStrx += "  ID datové schránky:".PadRight(40) + outDpnVratAdrZamPojistence.IdDatSchr + vbCrLf
                            pStrx += "  RČ:".PadRight(40) + outDpnVratAdrZamPojistence.Rc + vbCrLf
                            ' Returned address values are listed only when present. Unlike in
                            ' Answer.tmp nothing is padded here, so a missing Pojistenec or Adresa
                            ' simply adds no lines.
                            pStrx += "  ---------------------  VRÁCENÉ HODNOTY ADRESA:  ----------------------------" + vbCrLf
                            With outResponseAdr
                                If IsNothing(.OdpovedData) = False Then
                                    With .OdpovedData
                                        If IsNothing(.Pojistenec) = False Then
                                            With .Pojistenec
                                                ' Here the birth date goes through CStr, so its text
                                                ' follows the current culture, unlike the fixed
                                                ' format in Answer.tmp.
                                                pStrx += "  Datum narození:".PadRight(40) + CStr(.DatumNarozeni) + vbCrLf
                                                pStrx += "  RČ:".PadRight(40) + .Item + vbCrLf
                                                pStrx += "  Jméno:".PadRight(40) + .Jmeno + vbCrLf
                                                pStrx += "  Příjmení:".PadRight(40) + .Prijmeni + vbCrLf
                                                pStrx += "  Titul před:".PadRight(40) + .TitulPred + vbCrLf
                                                pStrx += "  Titul za:".PadRight(40) + .TitulZa + vbCrLf
                                            End With
                                        End If
                                        If IsNothing(.Adresa) = False Then
                                            For i = 0 To .Adresa.Length - 1
                                                With .Adresa(i)
                                                    ' Address headings are numbered from 1, using i + 1
                                                    ' formatted by MyStr.
                                                    pStrx += "  --------------------- " + MyStr(i + 1, True) + ". adresa pojištěnce ----------------------" + vbCrLf
                                                    pStrx += "  Ulice:".PadRight(40) + .Ulice + vbCrLf
                                                    pStrx += "  Č. popisné:".PadRight(40) + .CisloPopisne + vbCrLf
                                                    pStrx += "  Č. orientační:".PadRight(40) + .CisloOrientacni + vbCrLf
                                                    pStrx += "  Č. domu:".PadRight(40) + .CisloDomu + vbCrLf
                                                    pStrx += "  Část obce:".PadRight(40) + .NazevCastiObce + vbCrLf
                                                    pStrx += "  Městská část:".PadRight(40) + .NazevMestskeCasti + vbCrLf
                                                    pStrx += "  Název obce:".PadRight(40) + .NazevObce + vbCrLf
                                                    pStrx += "  PSČ:".PadRight(40) + .PostovniSmerovaciCislo + vbCrLf
                                                    pStrx += "  Kód státu:".PadRight(40) + .KodStatu + vbCrLf
                                                    pStrx += "  Název státu:".PadRight(40) + .NazevStatu + vbCrLf
                                                    pStrx += "  Typ adresy:".PadRight(40) + .NazevTypuAdresy + vbCrLf
                                                End With
                                            Next
                                        End If
                                    End With
                                End If
                            End With
                            pStrx += "  ---------------------  VRÁCENÉ HODNOTY ZAMĚSTNAVATEL:  ----------------------------" + vbCrLf
                            With outResponseZam
                                If IsNothing(.OdpovedData) = False Then
                                    With .OdpovedData
                                        If IsNothing(.ZamestnaniZamestnavatelem) = False Then
                                            ' Each employment entry is listed with a numbered
                                            ' heading, its three parts and a closing dashed line.
                                            For i = 0 To .ZamestnaniZamestnavatelem.Length - 1
                                                With .ZamestnaniZamestnavatelem(i)
                                                    pStrx += "  " + MyStr(i + 1, True) + ". zaměstnavatel" + vbCrLf
                                                    With .Zamestnani
                                                        pStrx += "  Začátek vztahu:".PadRight(40) + .ZacatekVztahu.ToString("dd.MM.yyyy") + vbCrLf
                                                        If IsNothing(.KonecVztahu) = False Then
                                                            pStrx += "  Konec vztahu:".PadRight(40) + .KonecVztahu.ToString("dd.MM.yyyy") + vbCrLf
                                                        Else
                                                            pStrx += "  Konec vztahu:".PadRight(40) + "Nothing" + vbCrLf
                                                        End If
                                                        pStrx += "  Název druhu činnosti:".PadRight(40) + .NazevDruhuCinnosti + vbCrLf
                                                        pStrx += "  ID zaměstnání:".PadRight(40) + .IdZamestnani + vbCrLf
                                                    End With
                                                    With .Zamestnavatel
                                                        pStrx += "  IČO:".PadRight(40) + .IdentifikacniCisloOrganizace + vbCrLf
                                                        pStrx += "  Název zamšstnavatele:".PadRight(40) + .NazevZamestnavatele + vbCrLf
                                                        pStrx += "  Var. symbol:".PadRight(40) + .VariabilniSymbol + vbCrLf
                                                    End With
                                                    With .AdresaUplna
                                                        pStrx += "  Ulice:".PadRight(40) + .Ulice + vbCrLf
                                                        pStrx += "  Č. popisné:".PadRight(40) + .CisloPopisne + vbCrLf
                                                        pStrx += "  Č. orientační:".PadRight(40) + .CisloOrientacni + vbCrLf
                                                        pStrx += "  Č. domu:".PadRight(40) + .CisloDomu + vbCrLf
                                                        pStrx += "  Část obce:".PadRight(40) + .NazevCastiObce + vbCrLf
                                                        pStrx += "  Městská část:".PadRight(40) + .NazevMestskeCasti + vbCrLf
                                                        pStrx += "  Název obce:".PadRight(40) + .NazevObce + vbCrLf
                                                        pStrx += "  PSČ:".PadRight(40) + .PostovniSmerovaciCislo + vbCrLf
                                                        pStrx += "  Kód státu:".PadRight(40) + .KodStatu + vbCrLf
                                                        pStrx += "  Název státu:".PadRight(40) + .NazevStatu + vbCrLf
                                                        pStrx += "  Typ adresy:".PadRight(40) + .NazevTypuAdresy + vbCrLf
                                                    End With
                                                    pStrx += "  -------------------------------------------------" + vbCrLf
                                                End With
                                            Next
                                        End If
                                    End With
                                End If
                            End With
                            ' The remaining header details of each answer are printed only when
                            ' present; each IsNothing test skips the line for a missing value.
                            With outResponseAdr
                                With .OdpovedHlavicka
                                    If IsNothing(.JednotneEvidencniCislo) = False Then
                                        pStrx += "  Jednotné evid. číslo:".PadRight(40) + .JednotneEvidencniCislo + vbCrLf
                                    End If
                                    If IsNothing(.KlientInfo) = False Then
                                        With .KlientInfo
                                            If IsNothing(.IdentifikatorDatoveSchranky) = False Then
                                                pStrx += "  ID datové schránky:".PadRight(40) + .IdentifikatorDatoveSchranky + vbCrLf
                                            End If
                                            If IsNothing(.JmenoUzivatele) = False Then
                                                pStrx += "  Jméno uživatele:".PadRight(40) + .JmenoUzivatele + vbCrLf
                                            End If
                                            If IsNothing(.KlientId) = False Then
                                                pStrx += "  ID klienta:".PadRight(40) + .KlientId + vbCrLf
                                            End If
                                            If IsNothing(.OrganizaceInfo) = False Then
                                                With .OrganizaceInfo
                                                    If IsNothing(.CisloCertifikatu) = False Then
                                                        pStrx += "  Číslo certifikátu:".PadRight(40) + .CisloCertifikatu + vbCrLf
                                                    End If
                                                    If IsNothing(.ICO) = False Then
                                                        pStrx += "  IČO:".PadRight(40) + .ICO + vbCrLf
                                                    End If
                                                    If IsNothing(.NazevOrganizace) = False Then
                                                        pStrx += "  Název organizace:".PadRight(40) + .NazevOrganizace + vbCrLf
                                                    End If
                                                    If IsNothing(.VariabilniSymbol) = False Then
                                                        pStrx += "  Variabilní symbol:".PadRight(40) + .VariabilniSymbol + vbCrLf
                                                    End If
                                                End With
                                            End If
                                        End With
                                    End If
                                    If IsNothing(.KodSluzby) = False Then
                                        pStrx += "  Kód služby:".PadRight(40) + .KodSluzby + vbCrLf
                                    End If
                                    ' OdpovedInfo is used without a test because the guard before
                                    ' the Using already required it for both answers.
                                    With .OdpovedInfo
                                        If IsNothing(.Cas) = False Then
                                            pStrx += "  Čas odpovědi:".PadRight(40) + CStr(.Cas) + vbCrLf
                                        End If
                                        If IsNothing(.OdpovedId) = False Then
                                            pStrx += "  ID odpovědi:".PadRight(40) + .OdpovedId + vbCrLf
                                        End If
                                        If IsNothing(.PozadavekId) = False Then
                                            pStrx += "  ID požadavku:".PadRight(40) + .PozadavekId + vbCrLf
                                        End If
                                    End With
                                End With
                            End With
                            pStrx += "  -------------------------------------------------" + vbCrLf
                            ' The employer header block mirrors the address block above, separated
                            ' from it by a dashed line.
                            With outResponseZam
                                With .OdpovedHlavicka
                                    If IsNothing(.JednotneEvidencniCislo) = False Then
                                        pStrx += "  Jednotné evid. číslo:".PadRight(40) + .JednotneEvidencniCislo + vbCrLf
                                    End If
                                    If IsNothing(.KlientInfo) = False Then
                                        With .KlientInfo
                                            If IsNothing(.IdentifikatorDatoveSchranky) = False Then
                                                pStrx += "  ID datové schránky:".PadRight(40) + .IdentifikatorDatoveSchranky + vbCrLf
                                            End If
                                            If IsNothing(.JmenoUzivatele) = False Then
                                                pStrx += "  Jméno uživatele:".PadRight(40) + .JmenoUzivatele + vbCrLf
                                            End If
                                            If IsNothing(.KlientId) = False Then
                                                pStrx += "  ID klienta:".PadRight(40) + .KlientId + vbCrLf
                                            End If
                                            If IsNothing(.OrganizaceInfo) = False Then
                                                With .OrganizaceInfo
                                                    If IsNothing(.CisloCertifikatu) = False Then
                                                        pStrx += "  Číslo certifikátu:".PadRight(40) + .CisloCertifikatu + vbCrLf
                                                    End If
                                                    If IsNothing(.ICO) = False Then
                                                        pStrx += "  IČO:".PadRight(40) + .ICO + vbCrLf
                                                    End If
                                                    If IsNothing(.NazevOrganizace) = False Then
                                                        pStrx += "  Název organizace:".PadRight(40) + .NazevOrganizace + vbCrLf
                                                    End If
                                                    If IsNothing(.VariabilniSymbol) = False Then
                                                        pStrx += "  Variabilní symbol:".PadRight(40) + .VariabilniSymbol + vbCrLf
                                                    End If
                                                End With
                                            End If
                                        End With
                                    End If
                                    If IsNothing(.KodSluzby) = False Then
                                        pStrx += "  Kód služby:".PadRight(40) + .KodSluzby + vbCrLf
                                    End If
                                    With .OdpovedInfo
                                        If IsNothing(.Cas) = False Then
                                            pStrx += "  Čas odpovědi:".PadRight(40) + CStr(.Cas) + vbCrLf
                                        End If
                                        If IsNothing(.OdpovedId) = False Then
                                            pStrx += "  ID odpovědi:".PadRight(40) + .OdpovedId + vbCrLf
                                        End If
                                        If IsNothing(.PozadavekId) = False Then
                                            pStrx += "  ID požadavku:".PadRight(40) + .PozadavekId + vbCrLf
                                        End If
                                    End With
                                End With
                            End With
                            ' The report is shown with the colour chosen above: White after full
                            ' success and MistyRose otherwise.
                            ShowFormRtbTest("získání adresy a zaměstnavatele pojištěnce ...", pStrx, mMh)
                        End If
                    Else
                        ' Reached when either answer lacks its header, application status,
                        ' OdpovedInfo or Status. The writer for Answer.tmp is never opened on this
                        ' path, and only this error is passed on.
                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratAdrZamPojistence_CSSZ")
                    End If
                Else
                    ' Reached when either call returned Nothing; it uses the same message as an
                    ' incomplete answer.
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratAdrZamPojistence_CSSZ")
                End If
            Else
                ' Reached when either Fill_ function returned Nothing. That function has already
                ' recorded its own exception message before this line adds another one.
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratInfoPojistence.", "DpnVratAdrZamPojistence_CSSZ")
            End If
        Catch ex As Exception
            ' The full exception goes to the log, and only its message goes to
            ' Zapis_Chyby_do_Answer_TMP.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratAdrZamPojistence_CSSZ")
        Finally
            ' Closing runs on every path, including after SetCertificate throws before any call is
            ' made.
            Zavri_Klienta(mClientAdr)
            Zavri_Klienta(mClientZam)
        End Try
        '##########################################################################################
    End Sub
    ''' <summary>
    ''' Closes a service client, or aborts it when it is faulted or Close fails.
    ''' </summary>
    Private Shared Sub Zavri_Klienta(ByVal client As System.ServiceModel.ICommunicationObject)
        ' Called from the Finally of DpnVratAdrZamPojistence_CSSZ for both clients, so it runs
        ' whether or not a call was made or succeeded.
        Try
            ' Close on a faulted communication object throws, so a faulted client goes straight to
            ' Abort.
            If client.State = System.ServiceModel.CommunicationState.Faulted Then
                client.Abort()
            Else
                client.Close()
            End If
        Catch ex As Exception
            client.Abort()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the record's fields to empty strings before the sample fill. Icz and Icp are not
    ''' touched, so they keep whatever the record held, which for a new record is Nothing.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnVratAdrZamPojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence)
        Try
            outDpnVratAdrZamPojistence.CertSn = ""
            outDpnVratAdrZamPojistence.CertSubj = ""
            outDpnVratAdrZamPojistence.SuklSn = ""
            outDpnVratAdrZamPojistence.SuklSubj = ""
            '---------------------------------------------
            outDpnVratAdrZamPojistence.VerzeSluzby = ""
            outDpnVratAdrZamPojistence.DuvodUcel = ""
            outDpnVratAdrZamPojistence.Popis = ""
            '-------------------------------------------------
            outDpnVratAdrZamPojistence.IcpE = ""
            outDpnVratAdrZamPojistence.PriJmeLek = ""
            outDpnVratAdrZamPojistence.NazOrd = ""
            outDpnVratAdrZamPojistence.Ico = ""
            outDpnVratAdrZamPojistence.VarSym = ""
            outDpnVratAdrZamPojistence.CisCer = ""
            outDpnVratAdrZamPojistence.IdDatSchr = ""

            outDpnVratAdrZamPojistence.Rc = ""
        Catch ex As Exception
            ' The message box appears only when GlobalParams.HlaAll is set. Otherwise the
            ' exception is dropped, and the caller goes on with a partly reset record.
            If GlobalParams.HlaAll Then
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fills the record in-process. It resets the fields, sets a fixed Popis and passes nine fields
    ''' to Hlavicka_Dpn, and only when that call returns True does it set a fixed Rc and return
    ''' True. A False from Hlavicka_Dpn leaves Rc empty and stops Generace_DpnVratAdrZamPojistence
    ''' before the check.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnVratAdrZamPojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As Boolean
        Try
            Vynulovani_DpnVratAdrZamPojistence(outDpnVratAdrZamPojistence)
            outDpnVratAdrZamPojistence.Popis = "Contoso;Medical;10.20/2025"
            ' Hlavicka_Dpn receives SuklSn, Ico, IcpE, NazOrd, PriJmeLek, VerzeSluzby, VarSym,
            ' IdDatSchr and Icz in that order. CertSn, CertSubj, SuklSubj, DuvodUcel, CisCer and
            ' Icp are not passed, and they stay as Vynulovani_DpnVratAdrZamPojistence left them.
            If Hlavicka_Dpn(outDpnVratAdrZamPojistence.SuklSn, outDpnVratAdrZamPojistence.Ico, outDpnVratAdrZamPojistence.IcpE, outDpnVratAdrZamPojistence.NazOrd, outDpnVratAdrZamPojistence.PriJmeLek, outDpnVratAdrZamPojistence.VerzeSluzby, outDpnVratAdrZamPojistence.VarSym, outDpnVratAdrZamPojistence.IdDatSchr, outDpnVratAdrZamPojistence.Icz) Then
                outDpnVratAdrZamPojistence.Rc = "6752121112"
                Vzorove_Naplneni_DpnVratAdrZamPojistence = True
            Else
                Vzorove_Naplneni_DpnVratAdrZamPojistence = False
            End If
        Catch ex As Exception
            ' As in Vynulovani_DpnVratAdrZamPojistence, the message box depends on HlaAll. False
            ' is returned either way, without a call to Zapis_Chyby_do_Answer_TMP.
            If GlobalParams.HlaAll Then
                MsgBox(ex.Message)
            End If
            Vzorove_Naplneni_DpnVratAdrZamPojistence = False
        End Try
    End Function
    ''' <summary>
    ''' Checks the required fields in a fixed order, SuklSn, IcpE, NazOrd, Ico and then Rc, and
    ''' stops at the first failure. Each failure only sets the message and exits. The Finally block,
    ''' which also runs on Exit Function, passes the message to Zapis_Chyby_do_Answer_TMP, so one
    ''' message is recorded per failed run. DuvodUcel, Popis, VerzeSluzby and the other optional
    ''' fields are not checked.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnVratAdrZamPojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As Boolean
        Dim mZaDpnMist As String = ""
        Try
            If Not Je_Text(outDpnVratAdrZamPojistence.SuklSn) Then
                mZaDpnMist = "Schází sériové číslo SÚKL certifikátu."
                Kontrola_Naplneni_DpnVratAdrZamPojistence = False
                Exit Function
            End If
            ' Vsechno_Cislice and the length test are joined with And, so both are evaluated. The
            ' value passes only when Vsechno_Cislice returns True and the length is exactly 8, so
            ' a 7- or 9-character value fails on length alone. Len of a Nothing string is 0, so an
            ' unset IcpE fails too.
            If Not (Vsechno_Cislice(outDpnVratAdrZamPojistence.IcpE) And Len(outDpnVratAdrZamPojistence.IcpE) = 8) Then
                mZaDpnMist = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                Kontrola_Naplneni_DpnVratAdrZamPojistence = False
                Exit Function
            End If
            If Not Je_Text(outDpnVratAdrZamPojistence.NazOrd) Then
                mZaDpnMist = "Schází název organizace."
                Kontrola_Naplneni_DpnVratAdrZamPojistence = False
                Exit Function
            End If
            ' Ico is held to the same rule: Vsechno_Cislice must accept it and its length must be
            ' exactly 8.
            If Not (Vsechno_Cislice(outDpnVratAdrZamPojistence.Ico) And Len(outDpnVratAdrZamPojistence.Ico) = 8) Then
                mZaDpnMist = "Schází nebo chybně zadané IČO (8 číslic)."
                Kontrola_Naplneni_DpnVratAdrZamPojistence = False
                Exit Function
            End If
            ' Only the presence of Rc is checked, through Je_Text; its form is not checked here.
            If Not Je_Text(outDpnVratAdrZamPojistence.Rc) Then
                mZaDpnMist = "Schází rodné číslo pacienta."
                Kontrola_Naplneni_DpnVratAdrZamPojistence = False
                Exit Function
            End If
            Kontrola_Naplneni_DpnVratAdrZamPojistence = True
        Catch ex As Exception
            ' An exception becomes the recorded message and a False result through the same
            ' Finally path.
            mZaDpnMist = ex.Message
            Kontrola_Naplneni_DpnVratAdrZamPojistence = False
        Finally
            ' The message is recorded only when Je_Text accepts it; the success path never assigns
            ' it.
            If Je_Text(mZaDpnMist) Then
                Zapis_Chyby_do_Answer_TMP(mZaDpnMist, "Kontrola_Naplneni_DpnVratAdrZamPojistence")
            End If
        End Try
    End Function
    ''' <summary>
    ''' Stores the record in DpnVratAdrZamPojistence.tmp, one field per line, overwriting any
    ''' earlier file. WriteLine of a Nothing string writes an empty line, so each field takes
    ''' exactly one line and the 17-line layout holds even for unset fields such as Icp.
    ''' </summary>
    Private Shared Function Zapis_DpnVratAdrZamPojistence_do_TMP(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As Boolean
        Try
            ' Encoding.Default matches the encoding Nacteni_DpnVratAdrZamPojistence uses, so text
            ' with non-ASCII characters reads back unchanged on the same machine.
            Using fs_out As New StreamWriter(GCestaTemp + "DpnVratAdrZamPojistence.tmp", False, Encoding.Default)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.CertSn)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.CertSubj)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.SuklSn)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.SuklSubj)

                fs_out.WriteLine(outDpnVratAdrZamPojistence.VerzeSluzby)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.DuvodUcel)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.Popis)

                fs_out.WriteLine(outDpnVratAdrZamPojistence.IcpE)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.PriJmeLek)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.NazOrd)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.Ico)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.Icz)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.Icp)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.VarSym)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.CisCer)
                fs_out.WriteLine(outDpnVratAdrZamPojistence.IdDatSchr)

                fs_out.WriteLine(outDpnVratAdrZamPojistence.Rc)
                fs_out.Close()
            End Using
            Zapis_DpnVratAdrZamPojistence_do_TMP = True
        Catch ex As Exception
            ' A False result makes Generace_DpnVratAdrZamPojistence return False, which ends the
            ' entry point without calling either service.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratAdrZamPojistence_do_TMP")
            Zapis_DpnVratAdrZamPojistence_do_TMP = False
        End Try
    End Function
    ''' <summary>
    ''' Reads the fields back by position. When Peek returns a negative value at end of file, the
    ''' remaining fields keep their current values, so a short file does not throw. An exception
    ''' records its message and returns False.
    ''' </summary>
    Private Shared Function Nacteni_DpnVratAdrZamPojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As Boolean
        Try
            ' Reads the file that Zapis_DpnVratAdrZamPojistence_do_TMP writes, in the same 17-line
            ' order. Reading is purely by position, so a line added or dropped on one side shifts
            ' every later field.
            Using fs_in As New StreamReader(GCestaTemp + "DpnVratAdrZamPojistence.tmp", Encoding.Default)
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.CertSn = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.CertSubj = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.SuklSn = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.SuklSubj = fs_in.ReadLine
                End If
                '----------------------------------------------------------
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.VerzeSluzby = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.DuvodUcel = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.Popis = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.IcpE = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.PriJmeLek = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.NazOrd = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.Ico = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.Icz = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.Icp = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.VarSym = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.CisCer = fs_in.ReadLine
                End If
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.IdDatSchr = fs_in.ReadLine
                End If
                '----------------------------------------------------------
                If fs_in.Peek >= 0 Then
                    outDpnVratAdrZamPojistence.Rc = fs_in.ReadLine()
                End If
                fs_in.Close()
            End Using
            Nacteni_DpnVratAdrZamPojistence = True
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratAdrZamPojistence")
            Nacteni_DpnVratAdrZamPojistence = False
        End Try
    End Function
    ''' <summary>
    ''' Prepares the input file. With GlobalParams.ZVb6 set, it returns True at once, without
    ''' filling, checking or writing, so DpnVratAdrZamPojistence.tmp must already exist for the
    ''' entry point to go on. Otherwise the ElseIf chain runs the sample fill, the check and the
    ''' write in that order and stops at the first False.
    ''' </summary>
    Private Shared Function Generace_DpnVratAdrZamPojistence(ByRef outDpnVratAdrZamPojistence As TypDpnVratAdrZamPojistence) As Boolean
        Try
            If GlobalParams.ZVb6 Then
                Generace_DpnVratAdrZamPojistence = True
            ElseIf Vzorove_Naplneni_DpnVratAdrZamPojistence(outDpnVratAdrZamPojistence) = False Then
                Generace_DpnVratAdrZamPojistence = False
            ElseIf Kontrola_Naplneni_DpnVratAdrZamPojistence(outDpnVratAdrZamPojistence) = False Then
                Generace_DpnVratAdrZamPojistence = False
            ElseIf Zapis_DpnVratAdrZamPojistence_do_TMP(outDpnVratAdrZamPojistence) = False Then
                Generace_DpnVratAdrZamPojistence = False
            Else
                Generace_DpnVratAdrZamPojistence = True
            End If
        Catch ex As Exception
            ' An exception is recorded under this method's name and gives False, so the entry
            ' point does not go on to read the file.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratAdrZamPojistence")
            Generace_DpnVratAdrZamPojistence = False
        End Try
    End Function
    ''' <summary>
    ''' The only Public member. It deletes Answer.tmp first so that no result from an earlier run
    ''' remains, then prepares the input file, confirms it exists, reads it back into the record and
    ''' calls the services. The values sent are the ones read back from the file, so the file
    ''' content, not what Generace_DpnVratAdrZamPojistence left in memory, decides the request.
    ''' </summary>
    Public Shared Sub DpnVratAdrZamPojistence()
        Try
            ' A new record starts with every field Nothing; with ZVb6 set, it is filled only from
            ' the file.
            Dim mDpnVratAdrZamPojistence As New TypDpnVratAdrZamPojistence
            ' When File_Kill returns False, nothing else runs and only the delete error is
            ' recorded.
            If File_Kill(GCestaTemp + "Answer.tmp") Then
                If Generace_DpnVratAdrZamPojistence(mDpnVratAdrZamPojistence) Then
                    ' This test matters mainly for the ZVb6 path, where no file was written in
                    ' this run; on the other path, Zapis_DpnVratAdrZamPojistence_do_TMP has just
                    ' created the file.
                    If File_Exists(GCestaTemp + "DpnVratAdrZamPojistence.tmp") Then
                        ' A False from Nacteni_DpnVratAdrZamPojistence ends the run; the error
                        ' line is recorded there.
                        If Nacteni_DpnVratAdrZamPojistence(mDpnVratAdrZamPojistence) Then
                            ' DpnVratAdrZamPojistence_CSSZ returns no value, so its outcome shows
                            ' only in what it writes or records.
                            DpnVratAdrZamPojistence_CSSZ(mDpnVratAdrZamPojistence)
                        End If
                    Else
                        Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratAdrZamPojistence.tmp' !", "DpnVratAdrZamPojistence")
                    End If
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "DpnVratAdrZamPojistence")
            End If
        Catch ex As Exception
            ' Any exception the steps do not handle themselves is recorded under the entry point's
            ' name.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratAdrZamPojistence")
        End Try
    End Sub
End Class
End Namespace
