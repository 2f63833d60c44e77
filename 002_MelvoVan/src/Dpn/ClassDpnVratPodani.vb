' Turns the response of a service for returned submissions into two outputs. One is a
' line-per-value answer written through Common.ClassFce.Pis_Answer to a StreamWriter. The other is
' a human-readable report that is built by appending padded label/value rows to a string passed
' ByRef. Zapis_GcFileAnswerTmp writes the submission records, or hands failed statuses to
' Pis_Chyba_Answer. Pis_PozadavekHlavicka_FrmRtb, Pis_Vysledky_FrmRtb and Zapis_FrmRtb each append
' one report section: sent header values, status results and returned records. The shared
' _rtfBackColor carries a colour set while writing the answer, and the shared Logger receives
' exceptions from both record writers.
Namespace Dpn

    Partial Public Class ClassDpnVratPodani
        Private Const CPocTypPodani = 8
        Private Const CPocSpravcePojisteni = 6
        ''' <summary>
        ''' Shared by every call on this class. It starts as MistyRose, and Zapis_GcFileAnswerTmp
        ''' switches it to White once it has written at least one submission record.
        ''' </summary>
        Private Shared _rtfBackColor As System.Drawing.Color = Drawing.Color.MistyRose
        ''' <summary>
        ''' NLog logger for this class. The two record writers use it in their Catch blocks to
        ''' record the loop index together with the full exception text.
        ''' </summary>
        Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

        ''' <summary>
        ''' Writes the failure form of the answer: the service type first, then the error values
        ''' from the transport status, then those from the application status. Zapis_GcFileAnswerTmp
        ''' calls it when either status is not OK. Because any exception only appends its message,
        ''' the answer always starts with typDpn even when the later steps fail.
        ''' </summary>
        Private Shared Sub Pis_Chyba_Answer(typDpn As String,
                                            ByRef odpovedHlavicka As DpnVratPodani.IkreDpnOdpovedHlavickaType,
                                            ByRef aplikacniStatus As DpnVratPodani.AplikacniStatusType,
                                            ByRef fw As IO.StreamWriter)

            ' Written before the Try, so the service type is the first value in the answer on
            ' every path, including the exception path.
            Common.ClassFce.Pis_Answer(fw, typDpn)
            Try
                ' Error details from the transport header are written only when its result code is
                ' CHYBA. Any other code skips straight to the application status.
                With odpovedHlavicka.OdpovedInfo.Status
                    If (.VysledekKod = DpnVratPodani.StatusKodType.CHYBA) Then
                        If (Not IsNothing(.VysledekDetail)) Then
                            ' Each non-Nothing detail adds exactly two values: a sub-code name and
                            ' its Popis. For example, three details with one Nothing entry produce
                            ' four values after typDpn.
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                If (Not IsNothing(.VysledekDetail(i))) Then
                                    With .VysledekDetail(i)
                                        ' The enum is turned into a fixed name here rather than
                                        ' through ToString, so the text in the answer does not
                                        ' depend on how the enum members are named.
                                        Select Case (.ChybaSubKod)

                                            Case DpnVratPodani.ChybaSubKodType.PREKROCEN_CAS
                                                Common.ClassFce.Pis_Answer(fw, "PREKROCEN_CAS")
                                            Case DpnVratPodani.ChybaSubKodType.PREKROCEN_SEZNAM
                                                Common.ClassFce.Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                            Case DpnVratPodani.ChybaSubKodType.NENI_OPRAVNENI
                                                Common.ClassFce.Pis_Answer(fw, "NENI_OPRAVNENI")
                                            Case DpnVratPodani.ChybaSubKodType.NEPLATNY_CAS
                                                Common.ClassFce.Pis_Answer(fw, "NEPLATNY_CAS")
                                            Case DpnVratPodani.ChybaSubKodType.NEPLATNA_VERZE
                                                Common.ClassFce.Pis_Answer(fw, "NEPLATNA_VERZE")
                                            Case DpnVratPodani.ChybaSubKodType.NENI_K_DISPOZICI
                                                Common.ClassFce.Pis_Answer(fw, "NENI_K_DISPOZICI")
                                            Case DpnVratPodani.ChybaSubKodType.NEVALIDNI_DATA
                                                Common.ClassFce.Pis_Answer(fw, "NEVALIDNI_DATA")
                                            Case DpnVratPodani.ChybaSubKodType.APLIKACNI_CHYBA
                                                Common.ClassFce.Pis_Answer(fw, "APLIKACNI_CHYBA")
                                            Case DpnVratPodani.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                Common.ClassFce.Pis_Answer(fw, "SPECIFIKACE_V_POPISU")

                                            ' A sub-code outside the listed cases still writes a
                                            ' name. This keeps the two-values-per-detail shape
                                            ' that the reader of the answer relies on.
                                            Case Else
                                                Common.ClassFce.Pis_Answer(fw, "NEZNAMA_CHYBA")
                                        End Select

                                        ' Popis is written as it stands, with no Nothing check,
                                        ' unlike the Item and Popis of the application status
                                        ' below.
                                        Common.ClassFce.Pis_Answer(fw, .Popis)

                                    End With
                                End If
                            Next

                        End If

                    End If
                End With

                ' For CHYBA and VAROVANI, only the first detail is used. A Nothing Item or Popis
                ' is replaced by a fixed message, so this block always adds two values when
                ' VysledekDetail exists. An OK application status adds nothing here.
                With aplikacniStatus
                    If (.VysledekKod = DpnVratPodani.AplikacniStatusKodType.CHYBA) Then
                        If (Not IsNothing(.VysledekDetail)) Then
                            If (Not IsNothing(.VysledekDetail(0).Item)) Then
                                Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)

                            Else
                                Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                            End If

                            If (Not IsNothing(.VysledekDetail(0).Popis)) Then
                                Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)

                            Else
                                Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                            End If

                        End If

                    ElseIf (.VysledekKod = DpnVratPodani.AplikacniStatusKodType.VAROVANI) Then
                        ' Same shape as the CHYBA branch above. Only the placeholder text differs,
                        ' so the reader can tell a warning from an error.
                        If (Not IsNothing(.VysledekDetail)) Then
                            If (Not IsNothing(.VysledekDetail(0).Item)) Then
                                Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)

                            Else
                                Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                            End If

                            If (Not IsNothing(.VysledekDetail(0).Popis)) Then
                                Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)

                            Else
                                Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                            End If

                        End If
                    End If
                End With

            Catch ex As Exception
                ' Values written before the exception stay in the answer. The message becomes one
                ' more value after them.
                Common.ClassFce.Pis_Answer(fw, ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Appends the VÝSLEDKY section of the report. Because pStr is ByRef, the caller's string
        ''' grows directly. Unlike Pis_Chyba_Answer, it reports every detail of the application
        ''' status, not just the first, and it also reports OK statuses.
        ''' </summary>
        Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String,
                                 ByRef odpovedHlavicka As DpnVratPodani.IkreDpnOdpovedHlavickaType,
                                 ByRef aplikacniStatus As DpnVratPodani.AplikacniStatusType)

            Try
                ' Each section starts with its own dashed header line, so sections appended one
                ' after another by the different report builders stay distinguishable.
                pStr &=
                    "  ---------------------  VÝSLEDKY -----------------------------------" & vbCrLf

                ' Transport status codes other than OK and CHYBA add no rows beyond the section
                ' header.
                With odpovedHlavicka.OdpovedInfo.Status
                    If (.VysledekKod = DpnVratPodani.StatusKodType.OK) Then
                        ' PadRight(40) puts every value in the same column. For example, "
                        ' Popis:" is 8 characters, so 32 spaces are appended before the value.
                        pStr &=
                            "  Výsledek kód:".PadRight(40) &
                            "OK" & vbCrLf

                        If (Not IsNothing(.VysledekDetail)) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &=
                                        "  Popis:".PadRight(40) &
                                        .Popis & vbCrLf
                                End With
                            Next
                        End If

                    ElseIf (.VysledekKod = DpnVratPodani.StatusKodType.CHYBA) Then
                        pStr &=
                        "  Výsledek kód:".PadRight(40) &
                        "CHYBA" & vbCrLf

                        ' For each detail this adds a "Chyba:" row with the sub-code name, mapped
                        ' exactly as in Pis_Chyba_Answer with the same NEZNAMA_CHYBA fallback,
                        ' followed by a Popis row.
                        If (Not IsNothing(.VysledekDetail)) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    Select Case .ChybaSubKod

                                        Case DpnVratPodani.ChybaSubKodType.PREKROCEN_CAS
                                            pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.PREKROCEN_SEZNAM
                                            pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.NENI_OPRAVNENI
                                            pStr &= "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.NEPLATNY_CAS
                                            pStr &= "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.NEPLATNA_VERZE
                                            pStr &= "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.NENI_K_DISPOZICI
                                            pStr &= "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.NEVALIDNI_DATA
                                            pStr &= "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.APLIKACNI_CHYBA
                                            pStr &= "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbCrLf
                                        Case DpnVratPodani.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                            pStr &= "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbCrLf

                                        Case Else
                                            pStr &= "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbCrLf
                                    End Select

                                    pStr &=
                                            "  Popis:".PadRight(40) &
                                            .Popis & vbCrLf

                                End With
                            Next

                        End If

                    End If
                End With

                ' Every application status code listed adds one result-code row plus an Item row
                ' and a Popis row for each detail. Only the row labels differ between OK, CHYBA
                ' and VAROVANI.
                With aplikacniStatus
                    If (.VysledekKod = DpnVratPodani.AplikacniStatusKodType.OK) Then
                        pStr &=
                            "  AS výsledek kód:".PadRight(40) &
                            "OK" & vbCrLf

                        If (Not IsNothing(.VysledekDetail)) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &=
                                        "  AS Item:".PadRight(40) &
                                        .Item & vbCrLf

                                    pStr &=
                                        "  AS popis:".PadRight(40) &
                                        .Popis & vbCrLf

                                End With
                            Next
                        End If

                    ElseIf (.VysledekKod = DpnVratPodani.AplikacniStatusKodType.CHYBA) Then
                        pStr &=
                            "  AS výsledek kód:".PadRight(40) &
                            "CHYBA" & vbCrLf

                        If (Not IsNothing(.VysledekDetail)) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &=
                                        "  AS chyba:".PadRight(40) &
                                        .Item & vbCrLf

                                    pStr &=
                                        "  AS popis:".PadRight(40) &
                                        .Popis & vbCrLf

                                End With
                            Next
                        End If

                    ElseIf (.VysledekKod = DpnVratPodani.AplikacniStatusKodType.VAROVANI) Then
                        pStr &=
                            "  AP výsledek kód:".PadRight(40) &
                            "VAROVANI" & vbCrLf

                        If (Not IsNothing(.VysledekDetail)) Then
                            For i As Integer = 0 To .VysledekDetail.Length - 1
                                With .VysledekDetail(i)
                                    pStr &=
                                    "  AS varování:".PadRight(40) &
                                    .Item & vbCrLf

                                    pStr &=
                                    "  AS varování popis:".PadRight(40) &
                                    .Popis & vbCrLf

                                End With
                            Next
                        End If

                    End If
                End With

            Catch ex As Exception
                ' A failure partway through leaves the rows already appended, followed by the
                ' exception message on its own line.
                pStr &= ex.Message & vbCrLf
            End Try
        End Sub

        ''' <summary>
        ''' Appends the ODESLANÉ HODNOTY section describing the request that was sent. The client
        ''' and organisation rows are added only when those nested objects exist. The service
        ''' version row and the certificate row are always present.
        ''' </summary>
        Private Shared Sub Pis_PozadavekHlavicka_FrmRtb(ByRef pStr As String,
                                                        verzeSluzby As String,
                                                        suklSn As String,
                                                        ByRef pozadavekHlavicka As DpnVratPodani.IkreDpnPozadavekHlavickaType)
            Try
                pStr &=
                    "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf

                ' RtbStr takes the current report plus a label and a value, and its result
                ' replaces pStr. Each row is built this way in the rest of the section.
                pStr = Common.ClassFce.RtbStr(pStr, "Verze služby", verzeSluzby)

                'Pokud nebyla shoda přihlašovacích jmen pro KM_MMKV, vznikne výjimka
                'při výpisu na obrazovku. V tomto případě je vytvořen položka s 
                'nothing hodnotami.
                If (Not IsNothing(pozadavekHlavicka)) Then
                    With pozadavekHlavicka

                        pStr = Common.ClassFce.RtbStr(pStr, "Kód služby ADR", .KodSluzby)
                        pStr = Common.ClassFce.RtbStr(pStr, "Čas odeslání ADR", .PozadavekInfo.Cas)
                        pStr = Common.ClassFce.RtbStr(pStr, "Důvod/účel", .PozadavekInfo.DuvodUcel)
                        pStr = Common.ClassFce.RtbStr(pStr, "Popis", .PozadavekInfo.Popis)
                        pStr = Common.ClassFce.RtbStr(pStr, "Vstup.kanál(6=B2B)", .PozadavekInfo.VstupniKanalId)
                        pStr = Common.ClassFce.RtbStr(pStr, "Výstup.kanál(6=B2B)", .PozadavekInfo.PozadovanyVystupniKanalId)

                        If (Not IsNothing(.KlientInfo)) Then
                            With .KlientInfo
                                pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta(4=PZS)", .TypKlienta)
                                pStr = Common.ClassFce.RtbStr(pStr, "Klienta ID", .KlientId)
                                pStr = Common.ClassFce.RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele)

                                If (Not IsNothing(.OrganizaceInfo)) Then
                                    With .OrganizaceInfo
                                        pStr = Common.ClassFce.RtbStr(pStr, "Název ordinace", .NazevOrganizace)
                                        pStr = Common.ClassFce.RtbStr(pStr, "IČO", .ICO)

                                    End With
                                End If

                            End With
                        End If

                    End With
                End If

                ' Added outside the header check, so the certificate number appears even when
                ' pozadavekHlavicka is Nothing.
                pStr = Common.ClassFce.RtbStr(pStr, "Číslo SÚKL cert", suklSn)

            Catch ex As Exception
                pStr &= ex.Message & vbCrLf
            End Try
        End Sub

        ''' <summary>
        ''' Writes the success form of the answer: "NOERRORS", the record count, then ten values per
        ''' record. In every other case it writes the service type followed by one message, or it
        ''' delegates to Pis_Chyba_Answer when a status is not OK.
        ''' </summary>
        Private Shared Sub Zapis_GcFileAnswerTmp(fcDpnVratPodani As String,
                                                      ByRef response As DpnVratPodani.IkreDpnVratPodaniOdpovedType,
                                                      ByRef fw As IO.StreamWriter)
            ' The count comes from CelkovyPocetZaznamu, capped at the length of PodaniDpn. The loop
            ' indexes the array up to that count.
            Dim pocet As Int64 = 0
            ' Declared outside the Try so the Catch block can log it. It is still 0 if the failure
            ' happens before the loop starts.
            Dim i As Int64   'Pro cykly
            Try
                With response

                    ' VB's And evaluates both operands, so both status objects must exist. If
                    ' either is Nothing, the resulting exception is handled by the Catch block
                    ' rather than by the error branch.
                    If (.OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratPodani.StatusKodType.OK _
                        And .AplikacniStatus.VysledekKod = DpnVratPodani.AplikacniStatusKodType.OK) Then

                        If (Not IsNothing(.OdpovedData)) Then

                            With .OdpovedData
                                'Pokud služba bude odpovídat vstupním kritériím, počet návratových položek.
                                pocet = Convert.ToInt64(.CelkovyPocetZaznamu)
                                ' Worked example: if CelkovyPocetZaznamu converts to 5 and
                                ' PodaniDpn holds 3 entries, then pocet is 3. The loop then runs
                                ' for i = 0 to 2 and the count value written is 3. A missing array
                                ' forces pocet to 0, which takes the no-match branch.
                                If (IsNothing(.PodaniDpn)) Then pocet = 0 Else pocet = Math.Min(pocet, CLng(.PodaniDpn.Length))

                                ' Only this branch sets _rtfBackColor to White. An empty result, a
                                ' missing OdpovedData or a failed status leaves the colour as it
                                ' was.
                                If (pocet > 0) Then
                                    ' The first value tells the reader that records follow. The
                                    ' next value is the count, so the reader knows how many
                                    ' ten-value groups come after it.
                                    Common.ClassFce.Pis_Answer(fw, "NOERRORS")

                                    'Ukládá do GC počet podání.
                                    Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(pocet, True))

                                    'Ukládá do GC info o podání. Začátek cyklu. 
                                    For i = 0 To pocet - 1
                                        ' A Nothing entry writes no values, but the count written
                                        ' earlier still includes it.
                                        If (Not IsNothing(.PodaniDpn(i))) Then
                                            With .PodaniDpn(i)
                                                Common.ClassFce.Pis_Answer(fw, .IdPodani)
                                                Common.ClassFce.Pis_Answer(fw, .TypPodani.ToString)
                                                Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti) 'Toto by mělo být default.
                                                Common.ClassFce.Pis_Answer(fw, .RodneCislo)
                                                Common.ClassFce.Pis_Answer(fw, .Jmeno)
                                                Common.ClassFce.Pis_Answer(fw, .Prijmeni)
                                                Common.ClassFce.Pis_Answer(fw, .StavPodani)
                                                ' DatumVystaveni is always written. DatumPrijeti is
                                                ' written as an empty value when it is not
                                                ' specified, so every record keeps its ten values in
                                                ' the same positions.
                                                Common.ClassFce.Pis_Answer(fw, .DatumVystaveni.ToString("dd.MM.yyyy"))

                                                If (.DatumPrijetiSpecified) Then
                                                    Common.ClassFce.Pis_Answer(fw, .DatumPrijeti.ToString("dd.MM.yyyy"))
                                                Else
                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                End If

                                                ' Every path except an explicit A writes "0", so the
                                                ' last value of each record is always "1" or "0".
                                                ' Zapis_FrmRtb maps the same cases to ANO and NE.
                                                If (.OpravnePodaniSpecified) Then
                                                    If (Not IsNothing(.OpravnePodani)) Then
                                                        Select Case (.OpravnePodani)
                                                            'XML: "A". DB jak všude jinde: "1".
                                                            Case DpnVratPodani.PriznakType.A
                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                            Case DpnVratPodani.PriznakType.N
                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                            Case Else
                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                        End Select

                                                    Else
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                    End If

                                                Else
                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                End If

                                            End With
                                        End If
                                    Next
                                    'Konec ukládání do GC všech podání.

                                    'Zbarvení textu na bílo, pokud dorazí data.
                                    _rtfBackColor = Drawing.Color.White

                                Else
                                    'Vstupním kritériím neodpovídá žádné podání.
                                    Common.ClassFce.Pis_Answer(fw, fcDpnVratPodani)
                                    ' The no-match case, the missing-data case and the Catch block
                                    ' all write the same two-value shape: the service type, then a
                                    ' message.
                                    Common.ClassFce.Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")
                                End If
                            End With

                        Else
                            'Služba nevrátila žádnou odpověď.
                            Common.ClassFce.Pis_Answer(fw, fcDpnVratPodani)
                            ' OdpovedData being Nothing while both statuses are OK is reported as
                            ' the service returning no answer, not as an error.
                            Common.ClassFce.Pis_Answer(fw, "ČSSZ nevrátila žádnou odpověď.")
                        End If
                    Else
                        ' Both status objects are passed on so that Pis_Chyba_Answer can report
                        ' transport and application errors in one answer.
                        Pis_Chyba_Answer(fcDpnVratPodani, .OdpovedHlavicka, .AplikacniStatus, fw)
                    End If
                End With

            Catch ex As System.Exception
                ' The index and the exception are logged. The lines already written to fw stay,
                ' and the service type and the exception message are appended after them.
                Logger.Error(i.ToString & ": " & ex.ToString)
                ' The exception path uses the same two-value shape as the no-data branches: the
                ' service type, then the exception message.
                Common.ClassFce.Pis_Answer(fw, fcDpnVratPodani)
                Common.ClassFce.Pis_Answer(fw, ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Appends the VRÁCENÉ HODNOTY section. It lists the record counts, a numbered block for
        ''' each returned submission, then the response header values: version, identifiers, client,
        ''' organisation, client type and response time.
        ''' </summary>
        Private Shared Sub Zapis_FrmRtb(ByRef pstr As String,
                                        ByRef response As DpnVratPodani.IkreDpnVratPodaniOdpovedType)
            ' pocet and i live outside the Try, so the Catch block can log the index reached.
            Dim pocet As Int64 = 0
            Dim i As Int64   'Pro cykly
            Try
                pstr &=
                        "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf

                With response

                    If (Not IsNothing(.OdpovedData)) Then
                        With .OdpovedData
                            ' Here the count is taken from CelkovyPocetZaznamu alone, without the
                            ' cap by PodaniDpn.Length that Zapis_GcFileAnswerTmp applies.
                            pocet = Convert.ToInt64(.CelkovyPocetZaznamu)

                            ' Both rows come from CelkovyPocetZaznamu. The second shows it after
                            ' conversion to Int64 and formatting through MyStr.
                            pstr = Common.ClassFce.RtbStr(pstr, "Celkový počet záznamů", .CelkovyPocetZaznamu)
                            pstr = Common.ClassFce.RtbStr(pstr, "Načtený počet záznamů", Common.ClassFce.MyStr(pocet, True))
                            pstr &= "  -------------------------------------------------------------------" & vbCrLf

                            ' With a zero or negative count no record blocks are added, and the
                            ' report goes straight on to the service version.
                            If (pocet > 0) Then

                                For i = 0 To pocet - 1
                                    ' A Nothing entry gets no block at all, so the numbering in
                                    ' the block headings skips that position.
                                    If (Not IsNothing(.PodaniDpn(i))) Then
                                        With .PodaniDpn(i)
                                            ' The heading is 1-based. For example, the entry at
                                            ' index 0 is headed "1. podání" and the one at index 2
                                            ' is headed "3. podání".
                                            pstr = Common.ClassFce.RtbStr(pstr, Common.ClassFce.MyStr(i + 1, True) & ". podání", "")
                                            pstr &=
                                                "  ID podání: ".PadRight(40) &
                                                .IdPodani & vbCrLf

                                            ' TypPodani and RodneCislo get a fixed placeholder
                                            ' when they are Nothing. The remaining string fields
                                            ' are appended as they are.
                                            If (Not IsNothing(.TypPodani)) Then
                                                pstr &=
                                                    "  Typ podání:".PadRight(40) &
                                                    .TypPodani.ToString & vbCrLf
                                            Else
                                                pstr &=
                                                    "  Typ podání:".PadRight(40) &
                                                    "není specifikováno" & vbCrLf
                                            End If

                                            pstr &=
                                                "  Číslo rozhodnutí:".PadRight(40) &
                                                .CisloRozhodnuti & vbCrLf

                                            If (Not IsNothing(.RodneCislo)) Then
                                                pstr &=
                                                    "  Rodné číslo:".PadRight(40) &
                                                    .RodneCislo & vbCrLf
                                            Else
                                                pstr &=
                                                    "  Rodné číslo:".PadRight(40) &
                                                    "není specifikováno" & vbCrLf
                                            End If

                                            pstr &=
                                                "  Jméno pac:".PadRight(40) &
                                                .Jmeno & vbCrLf

                                            pstr &=
                                                "  Příjmení pac:".PadRight(40) &
                                                .Prijmeni & vbCrLf

                                            pstr &=
                                                "  Stav podání:".PadRight(40) &
                                                .StavPodani & vbCrLf

                                            pstr &=
                                                "  Datum vystavení:".PadRight(40) &
                                                .DatumVystaveni.ToString("dd.MM.yyyy") & vbCrLf

                                            ' An unspecified DatumPrijeti still gets its label row
                                            ' with an empty value, so every record block has the
                                            ' same rows.
                                            If (.DatumPrijetiSpecified) Then
                                                pstr &=
                                                    "  Datum přijetí:".PadRight(40) &
                                                    .DatumPrijeti.ToString("dd.MM.yyyy") & vbCrLf
                                            Else
                                                pstr &=
                                                    "  Datum přijetí:".PadRight(40) & vbCrLf
                                            End If

                                            ' Only an explicit A shows ANO. An unspecified flag, a
                                            ' Nothing value or any other enum value shows NE,
                                            ' which matches the "1"/"0" mapping in the answer.
                                            If (.OpravnePodaniSpecified) Then
                                                If (Not IsNothing(.OpravnePodani)) Then
                                                    Select Case (.OpravnePodani)
                                                        'XML: "A". DB jak všude jinde: "1".
                                                        Case DpnVratPodani.PriznakType.A
                                                            pstr &=
                                                                "  Opravné podání:".PadRight(40) &
                                                                "ANO" & vbCrLf
                                                        Case DpnVratPodani.PriznakType.N
                                                            pstr &=
                                                                "  Opravné podání:".PadRight(40) &
                                                                "NE" & vbCrLf
                                                        Case Else
                                                            pstr &=
                                                                "  Opravné podání:".PadRight(40) &
                                                                "NE" & vbCrLf
                                                    End Select
                                                Else
                                                    pstr &=
                                                        "  Opravné podání:".PadRight(40) &
                                                        "NE" & vbCrLf
                                                End If
                                            Else
                                                pstr &=
                                                    "  Opravné podání:".PadRight(40) &
                                                    "NE" & vbCrLf
                                            End If

                                            pstr &=
                                                "  -------------------------------------------------------------------" & vbCrLf

                                        End With
                                    End If
                                Next

                            End If
                        End With

                    Else
                        ' When OdpovedData is missing, the report still shows a total of 0
                        ' followed by the separator, and then continues with the header values.
                        pstr = Common.ClassFce.RtbStr(pstr, "Celkový počet záznamů", "0")
                        pstr &= "  -------------------------------------------------------------------" & vbCrLf
                    End If

                    ' The version comes from the response itself, while
                    ' Pis_PozadavekHlavicka_FrmRtb reports the version that was sent.
                    pstr = Common.ClassFce.RtbStr(pstr, "Verze služby", .verzeSluzby)

                    If (Not IsNothing(.OdpovedHlavicka)) Then
                        With .OdpovedHlavicka

                            pstr = Common.ClassFce.RtbStr(pstr, "JEČ", .JednotneEvidencniCislo)
                            pstr = Common.ClassFce.RtbStr(pstr, "Kód služby", .KodSluzby)

                            If (Not IsNothing(.KlientInfo)) Then
                                With .KlientInfo
                                    pstr = Common.ClassFce.RtbStr(pstr, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                    pstr = Common.ClassFce.RtbStr(pstr, "Jméno uživatele", .JmenoUzivatele)
                                    pstr = Common.ClassFce.RtbStr(pstr, "Klient ID", .KlientId)

                                    If (Not IsNothing(.OrganizaceInfo)) Then
                                        With .OrganizaceInfo
                                            pstr = Common.ClassFce.RtbStr(pstr, "Číslo certifikátu", .CisloCertifikatu)
                                            pstr = Common.ClassFce.RtbStr(pstr, "IČO", .ICO)
                                            pstr = Common.ClassFce.RtbStr(pstr, "Název organizace", .NazevOrganizace)
                                            pstr = Common.ClassFce.RtbStr(pstr, "Variabilní symbol", .VariabilniSymbol)
                                        End With
                                    End If

                                    ' Each known client type is written as a fixed name. Any other
                                    ' value is shown as "???" rather than as a number.
                                    If (.TypKlienta = DpnVratPodani.TypKlientaType.FO) Then
                                        pstr = Common.ClassFce.RtbStr(pstr, "Typ klienta", "FO")
                                    ElseIf (.TypKlienta = DpnVratPodani.TypKlientaType.OSVC) Then
                                        pstr = Common.ClassFce.RtbStr(pstr, "Typ klienta", "OSVC")
                                    ElseIf (.TypKlienta = DpnVratPodani.TypKlientaType.OVM) Then
                                        pstr = Common.ClassFce.RtbStr(pstr, "Typ klienta", "OVM")
                                    ElseIf (.TypKlienta = DpnVratPodani.TypKlientaType.PO) Then
                                        pstr = Common.ClassFce.RtbStr(pstr, "Typ klienta", "PO")
                                    ElseIf (.TypKlienta = DpnVratPodani.TypKlientaType.PZS) Then
                                        pstr = Common.ClassFce.RtbStr(pstr, "Typ klienta", "PZS")
                                    Else
                                        pstr = Common.ClassFce.RtbStr(pstr, "Typ klienta", "???")
                                    End If
                                End With
                            End If

                            If (Not IsNothing(.OdpovedInfo)) Then
                                With .OdpovedInfo
                                    ' The response time is shown with day, month, year and a
                                    ' 24-hour time down to seconds.
                                    pstr = Common.ClassFce.RtbStr(pstr, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                    pstr = Common.ClassFce.RtbStr(pstr, "Odpověd ID", .OdpovedId)
                                    pstr = Common.ClassFce.RtbStr(pstr, "Požadavek ID", .PozadavekId)
                                End With
                            End If
                        End With
                    End If
                End With

            Catch ex As System.Exception
                ' Like the other report builders, this one adds the exception text to the report
                ' after the rows built so far. The loop index and the exception reach the log.
                pstr &= ex.Message & vbCrLf
                Logger.Error(i.ToString & ": " & ex.ToString)
            End Try
        End Sub

    End Class
End Namespace
