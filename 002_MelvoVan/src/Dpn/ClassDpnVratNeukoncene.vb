' Queries a SOAP service for a care provider's open DPN records, either by decision number or by
' Rc, and reports the outcome through Answer.tmp in GCestaTemp. Dpn_VratNeukoncene is the only
' public method. It deletes Answer.tmp, optionally writes sample input to the ten-line
' DpnVratNeukoncene.tmp, reads that file back, validates it, and then dispatches on TypSluzby to
' one of two call routines. Each call routine builds its request with a Fill_ function, selects a
' client certificate by SuklSn, calls the service, and passes the response to
' Zapis_GcFileAnswerTmp, which writes the records or hands failures to Pis_Chyba_Answer. When
' GlobalParams.HlaAll is set, the request and response are also rendered as a padded text report
' for ShowFormRtbTest, coloured by the shared _rtfBackColor field.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.DpnVratNeukoncene

Namespace Dpn
Public Class ClassDpnVratNeukoncene
    ''' <summary>
    ''' Shared NLog logger. Of the methods here, only Dpn_VratNeukonceneDleRc writes to it; every
    ''' other failure path reports only through Zapis_Chyby_do_Answer_TMP.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Input for one query, held entirely as strings. After validation, TypSluzby is "1" or "2",
    ''' IcpE and Ico are eight digits, and only CisloRozhodnuti (type 1) or Rc (type 2) is required
    ''' as the query key. The field order here is the line order of DpnVratNeukoncene.tmp, both when
    ''' written and when read.
    ''' </summary>
    Structure TypDpnVratNeukoncene
        Dim TypSluzby As String
        Dim SuklSn As String
        Dim VerzeSluzby As String
        Dim DuvodUcel As String
        Dim Popis As String
        Dim IcpE As String
        Dim CisloRozhodnuti As String
        Dim Rc As String
        Dim NazOrd As String
        Dim Ico As String
    End Structure

    ''' <summary>
    ''' Emits the failure block for Answer.tmp. The caller's name comes first, then a code name and
    ''' its Popis for each non-null header detail when the header status is CHYBA, then the first
    ''' application-status detail. fw is the caller's open writer and is not closed here. Any
    ''' exception while walking the structures is caught and its message is emitted instead, so the
    ''' block always starts with typDpn.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String,
                                        ByRef odpovedHlavicka As IkreDpnOdpovedHlavickaType,
                                        ByRef aplikacniStatus As AplikacniStatusType,
                                        ByRef fw As StreamWriter)

        Pis_Answer(fw, typDpn)
        Try
            ' The caller arrives here when either status is not OK, so the header and application
            ' sections are checked independently. An OK header simply skips this part.
            With odpovedHlavicka.OdpovedInfo.Status
                If .VysledekKod = StatusKodType.CHYBA Then
                    If Not IsNothing(.VysledekDetail) Then
                        For i As Integer = 0 To .VysledekDetail.Length - 1
                            If Not IsNothing(.VysledekDetail(i)) Then
                                With .VysledekDetail(i)
                                    ' Enum values are emitted as their own names. Any value
                                    ' outside the nine listed falls to NEZNAMA_CHYBA, so the code
                                    ' line is always one of ten fixed names.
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
                                    ' The description follows each code, giving pairs. For
                                    ' example, two error details produce code, text, code, text,
                                    ' in that order.
                                    Pis_Answer(fw, .Popis)
                                End With
                            End If
                        Next
                    End If

                End If
            End With

            ' Only element 0 of the application-status detail array is reported and later elements
            ' are ignored. A non-null but empty array makes the (0) index throw, and the Catch
            ' then emits the exception message.
            With aplikacniStatus
                If .VysledekKod = AplikacniStatusKodType.CHYBA Then
                    If Not IsNothing(.VysledekDetail) Then
                        ' A missing Item or Popis is replaced by a fixed Czech placeholder, so a
                        ' CHYBA detail always contributes exactly two values.
                        If Not IsNothing(.VysledekDetail(0).Item) Then
                            Pis_Answer(fw, .VysledekDetail(0).Item)
                        Else
                            Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                        End If
                        If Not IsNothing(.VysledekDetail(0).Popis) Then
                            Pis_Answer(fw, .VysledekDetail(0).Popis)
                        Else
                            Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                        End If
                    End If
                ' For VAROVANI, two specific Item values are matched case-insensitively through
                ' UCase. They are translated to the short codes VS_NORDPN3 and VS_NODPN and end
                ' the block at once, without a Popis. Any other warning Item is emitted followed
                ' by its Popis, like an error.
                ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                    If Not IsNothing(.VysledekDetail) Then
                        If Not IsNothing(.VysledekDetail(0).Item) Then
                            If UCase(.VysledekDetail(0).Item) = "NEUKONCENA_DPN_NENALEZENA" Then   'podľa clsDek nie NEUKONCENE_DPN_NENALEZENA
                                Pis_Answer(fw, "VS_NORDPN3")
                                Exit Sub
                            ElseIf UCase(.VysledekDetail(0).Item) = "DPN_NENALEZENA" Then
                                Pis_Answer(fw, "VS_NODPN")
                                Exit Sub
                            Else
                                Pis_Answer(fw, .VysledekDetail(0).Item)
                            End If
                        Else
                            Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                        End If
                        If Not IsNothing(.VysledekDetail(0).Popis) Then
                            Pis_Answer(fw, .VysledekDetail(0).Popis)
                        Else
                            Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            ' Reaching here means part of the block was already emitted. The message is appended
            ' after whatever was written.
            Pis_Answer(fw, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shared report background colour. Each service call resets it to MistyRose, and
    ''' Zapis_GcFileAnswerTmp sets it to White only after writing at least one record. The colour
    ''' shown by ShowFormRtbTest therefore signals whether data came back.
    ''' </summary>
    Private Shared _rtfBackColor As Color = Color.MistyRose
    ''' <summary>
    ''' Appends the result section of the on-screen report to pStr. pStr is ByRef, so the caller's
    ''' string grows in place. Unlike Pis_Chyba_Answer, this lists details for OK statuses too, and
    ''' it lists every application-status detail, not only the first.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String,
                                           ByRef odpovedHlavicka As IkreDpnOdpovedHlavickaType,
                                           ByRef aplikacniStatus As AplikacniStatusType)
        Try
            pStr = pStr & "  ---------------------  VÝSLEDKY -----------------------------------" & vbCrLf
            With odpovedHlavicka.OdpovedInfo.Status
                If .VysledekKod = StatusKodType.OK Then
                    ' Labels are padded to 40 characters so values line up. "  Výsledek kód:" is
                    ' 15 characters and gets 25 spaces, so "OK" starts in column 41.
                    pStr &= "  Výsledek kód:".PadRight(40) & "OK" & vbCrLf
                    If Not IsNothing(.VysledekDetail) Then
                        For i As Integer = 0 To .VysledekDetail.Length - 1
                            With .VysledekDetail(i)
                                pStr &= "  Popis:".PadRight(40) & .Popis & vbCrLf
                            End With
                        Next i
                    End If
                ElseIf .VysledekKod = StatusKodType.CHYBA Then
                    pStr &= "  Výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                    If Not IsNothing(.VysledekDetail) Then
                        For i As Integer = 0 To .VysledekDetail.Length - 1
                            With .VysledekDetail(i)
                                ' This is the same ten-name mapping as in Pis_Chyba_Answer. A code
                                ' added to one Select Case needs adding to the other, or the file
                                ' and the report will disagree.
                                Select Case .ChybaSubKod
                                    Case ChybaSubKodType.PREKROCEN_CAS
                                        pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbCrLf

                                    Case ChybaSubKodType.PREKROCEN_SEZNAM
                                        pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbCrLf

                                    Case ChybaSubKodType.NENI_OPRAVNENI
                                        pStr &= "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbCrLf

                                    Case ChybaSubKodType.NEPLATNY_CAS
                                        pStr &= "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbCrLf

                                    Case ChybaSubKodType.NEPLATNA_VERZE
                                        pStr &= "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbCrLf

                                    Case ChybaSubKodType.NENI_K_DISPOZICI
                                        pStr &= "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbCrLf

                                    Case ChybaSubKodType.NEVALIDNI_DATA
                                        pStr &= "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbCrLf

                                    Case ChybaSubKodType.APLIKACNI_CHYBA
                                        pStr &= "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbCrLf

                                    Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                        pStr &= "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbCrLf

                                    Case Else
                                        pStr &= "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbCrLf

                                End Select
                                pStr &= "  Popis:".PadRight(40) & .Popis & vbCrLf
                            End With
                        Next i
                    End If
                End If
            End With

            ' Each of OK, CHYBA and VAROVANI gets its own section with every detail's Item and
            ' Popis. Any other status code adds nothing to pStr.
            With aplikacniStatus
                If .VysledekKod = AplikacniStatusKodType.OK Then
                    pStr &= "  AS výsledek kód:".PadRight(40) & "OK" & vbCrLf
                    If Not IsNothing(.VysledekDetail) Then
                        For i As Integer = 0 To .VysledekDetail.Length - 1
                            pStr &= "  AS Item:".PadRight(40) & .VysledekDetail(i).Item & vbCrLf
                            pStr &= "  AS popis:".PadRight(40) & .VysledekDetail(i).Popis & vbCrLf
                        Next i
                    End If
                ElseIf .VysledekKod = AplikacniStatusKodType.CHYBA Then
                    pStr &= "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                    If Not IsNothing(.VysledekDetail) Then
                        For i As Integer = 0 To .VysledekDetail.Length - 1
                            pStr &= "  AS chyba:".PadRight(40) & .VysledekDetail(i).Item & vbCrLf
                            pStr &= "  AS popis:".PadRight(40) & .VysledekDetail(i).Popis & vbCrLf
                        Next i
                    End If
                ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                    pStr &= "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbCrLf
                    If Not IsNothing(.VysledekDetail) Then
                        For i As Integer = 0 To .VysledekDetail.Length - 1
                            pStr &= "  AS varování:".PadRight(40) & .VysledekDetail(i).Item & vbCrLf
                            pStr &= "  AS varování popis:".PadRight(40) & .VysledekDetail(i).Popis & vbCrLf
                        Next i
                    End If
                End If
            End With
        Catch ex As Exception
            ' An exception, such as a Nothing element inside one of the loops, appends its message
            ' and ends the section there. Text already appended stays in pStr.
            pStr &= ex.Message & vbCrLf
        End Try
    End Sub

    ''' <summary>
    ''' Appends the header of the request that was sent. The version and certificate serial come
    ''' from parameters and are always passed to RtbStr. The client and organisation parts are
    ''' null-checked, so a partly built header still shows what it has.
    ''' </summary>
    Private Shared Sub Pis_PozadavekHlavicka_FrmRtb(ByRef pStr As String,
                                                    ByVal verzeSluzby As String,
                                                    ByVal suklSn As String,
                                                    ByRef pozadavekHlavicka As IkreDpnPozadavekHlavickaType)

        Try
            pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf


            pStr = RtbStr(pStr, "Verze služby", verzeSluzby)
            If Not IsNothing(pozadavekHlavicka) Then
                With pozadavekHlavicka
                    pStr = RtbStr(pStr, "Kód služby ADR", .KodSluzby)
                    ' PozadavekInfo itself is not null-checked. Headers built by the Fill_
                    ' functions always have it; a Nothing here would skip the remaining fields,
                    ' including the serial, and end in the Catch.
                    pStr = RtbStr(pStr, "Čas odeslání ADR", .PozadavekInfo.Cas)
                    pStr = RtbStr(pStr, "Důvod/účel", .PozadavekInfo.DuvodUcel)
                    pStr = RtbStr(pStr, "Popis", .PozadavekInfo.Popis)
                    pStr = RtbStr(pStr, "Vstup.kanál(6=B2B)", .PozadavekInfo.VstupniKanalId)
                    pStr = RtbStr(pStr, "Výstup.kanál(6=B2B)", .PozadavekInfo.PozadovanyVystupniKanalId)

                    If Not IsNothing(.KlientInfo) Then
                        With .KlientInfo
                            pStr = RtbStr(pStr, "Typ klienta(4=PZS)", .TypKlienta)
                            pStr = RtbStr(pStr, "Klienta ID", .KlientId)
                            If Not IsNothing(.OrganizaceInfo) Then
                                With .OrganizaceInfo
                                    pStr = RtbStr(pStr, "Název ordinace", .NazevOrganizace)
                                    pStr = RtbStr(pStr, "IČO", .ICO)
                                End With
                            End If
                        End With
                    End If
                End With
            End If

            ' The serial is added after the header block, so it appears even when
            ' pozadavekHlavicka is Nothing.
            pStr = RtbStr(pStr, "Číslo SÚKL cert", suklSn)

        Catch ex As Exception
            ' Same recovery as the results section: the message is appended and the rest of the
            ' header is skipped.
            pStr &= ex.Message & vbCrLf
        End Try
    End Sub

    ''' <summary>
    ''' Writes the machine-readable result to the open Answer.tmp writer. Success needs both the
    ''' header status and the application status to be OK. A non-empty Dpn array then yields
    ''' NOERRORS, the record count and eight values per record. A missing or empty result yields the
    ''' caller's name plus a Czech message. Any non-OK status is passed on to Pis_Chyba_Answer.
    ''' </summary>
    Private Shared Sub Zapis_GcFileAnswerTmp(ByVal fcDpnVratNeukoncene As String,
                                             ByRef response As IkreDpnVratNeukonceneDpnOdpovedType,
                                             ByRef fw As StreamWriter)
        Dim zaznam As Long = 0
        With response
            ' And evaluates both sides, which is harmless here because the caller has already
            ' checked OdpovedHlavicka, OdpovedInfo, Status and AplikacniStatus for Nothing.
            If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                If Not IsNothing(.OdpovedData) Then
                    With .OdpovedData
                        If Not IsNothing(.Dpn) Then
                            ' The length is widened to Long for MyStr. The loop below still uses
                            ' an Integer index, which any array length fits.
                            zaznam = Convert.ToInt64(.Dpn.Length)
                            If zaznam > 0 Then
                                Pis_Answer(fw, "NOERRORS")
                                Pis_Answer(fw, MyStr(zaznam, True))  'Počet záznamů v results
                                ' Worked example: two records give NOERRORS, 2, then eight values
                                ' for the first record (number, two flags, name, surname, title,
                                ' Item, phone) and eight for the second, 18 values in all. Each
                                ' record therefore always takes the same number of positions.
                                For i As Integer = 0 To zaznam - 1
                                    If Not IsNothing(.Dpn(i)) Then
                                        With .Dpn(i)
                                            Pis_Answer(fw, .CisloRozhodnuti)
                                            ' Flag encoding: A becomes 1, while N, any other value
                                            ' and Nothing all become 0. Each flag is therefore
                                            ' always one digit.
                                            If Not IsNothing(.SPripadem) Then
                                                If .SPripadem = PriznakType.A Then
                                                    Pis_Answer(fw, "1")
                                                ElseIf .SPripadem = PriznakType.N Then
                                                    Pis_Answer(fw, "0")
                                                Else
                                                    Pis_Answer(fw, "0")
                                                End If
                                            Else
                                                Pis_Answer(fw, "0")
                                            End If
                                            ' Same encoding as SPripadem. Both flags are written
                                            ' even when the person data below is missing, so the
                                            ' record's layout does not shift.
                                            If Not IsNothing(.AktivniIcpe) Then
                                                If .AktivniIcpe = PriznakType.A Then
                                                    Pis_Answer(fw, "1")
                                                ElseIf .AktivniIcpe = PriznakType.N Then
                                                    Pis_Answer(fw, "0")
                                                Else
                                                    Pis_Answer(fw, "0")
                                                End If
                                            Else
                                                Pis_Answer(fw, "0")
                                            End If
                                            If Not IsNothing(.PojistenecDpn) Then
                                                With .PojistenecDpn
                                                    ' The four person values are passed as they come.
                                                    ' Unlike the phone, they get no Nothing check.
                                                    Pis_Answer(fw, .Jmeno)
                                                    Pis_Answer(fw, .Prijmeni)
                                                    Pis_Answer(fw, .Titul)
                                                    Pis_Answer(fw, .Item)
                                                    ' A missing Kontakt or Telefon still produces an
                                                    ' empty value, keeping the five person values
                                                    ' intact.
                                                    If Not IsNothing(.Kontakt) Then
                                                        With .Kontakt
                                                            If Not IsNothing(.Telefon) Then
                                                                Pis_Answer(fw, .Telefon)
                                                            Else
                                                                Pis_Answer(fw, "")
                                                            End If
                                                        End With
                                                    Else
                                                        Pis_Answer(fw, "")
                                                    End If
                                                End With
                                            Else
                                                ' 5 is the number of values the populated branch
                                                ' passes for the person: Jmeno, Prijmeni, Titul,
                                                ' Item and phone.
                                                Pis_Answer_X(fw, 5)
                                            End If
                                        End With

                                    Else
                                        ' 8 matches the per-record count of decision number, two
                                        ' flags and five person values.
                                        Pis_Answer_X(fw, 8)
                                    End If
                                Next
                                ' The background turns White only after the records loop. Empty,
                                ' missing or failed results keep the MistyRose set at the start of
                                ' the call.
                                _rtfBackColor = Color.White
                            Else

                                ' An empty array and a missing Dpn give the same two values: the
                                ' caller's name, then the no-match message. A missing OdpovedData
                                ' gets a different message below.
                                Pis_Answer(fw, fcDpnVratNeukoncene)
                                Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")

                            End If
                        Else
                            Pis_Answer(fw, fcDpnVratNeukoncene)
                            Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")
                        End If
                    End With
                Else
                    Pis_Answer(fw, fcDpnVratNeukoncene)
                    Pis_Answer(fw, "ČSSZ nevrátila žádnou odpověď.")
                End If
            Else
                Pis_Chyba_Answer(fcDpnVratNeukoncene, .OdpovedHlavicka, .AplikacniStatus, fw)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Appends the returned records and the response header to the report string. It does not look
    ''' at the status codes, so records are listed for any response that carries them. It has no Try
    ''' of its own, so an exception goes to the calling routine's Catch and the report is not shown.
    ''' </summary>
    Private Shared Sub Zapis_FrmRtb(ByRef pstr As String,
                                    ByRef response As IkreDpnVratNeukonceneDpnOdpovedType)

        Dim zaznam As Long = 0

        pstr = pstr & "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf
        With response
            If Not IsNothing(.OdpovedData) Then
                With .OdpovedData
                    If Not IsNothing(.Dpn) Then
                        zaznam = Convert.ToInt64(.Dpn.Length)
                        ' An empty Dpn array adds neither a total nor a separator, because this
                        ' test has no Else. The total of 0 is shown only when Dpn or OdpovedData
                        ' is Nothing.
                        If zaznam > 0 Then
                            pstr = RtbStr(pstr, "Celkový počet záznamů", MyStr(.Dpn.Length, True))
                            pstr = pstr & "  -------------------------------------------------------------------" & vbCrLf
                            For i As Long = 0 To zaznam - 1
                                If Not IsNothing(.Dpn(i)) Then
                                    With .Dpn(i)
                                        ' The numbered heading is 1-based: index 0 is shown as "1.
                                        ' Dpn".
                                        pstr = RtbStr(pstr, MyStr(i + 1, True) & ". Dpn", "")

                                        pstr = RtbStr(pstr, "Číslo rozhodnutí", .CisloRozhodnuti)

                                        ' Unlike the file output, a flag that is neither A nor N
                                        ' adds no line here, so record blocks can differ in
                                        ' length.
                                        If .SPripadem = PriznakType.A Then
                                            pstr = RtbStr(pstr, "S případem", "ANO")
                                        ElseIf .SPripadem = PriznakType.N Then
                                            pstr = RtbStr(pstr, "S případem", "NE")
                                        End If

                                        If .AktivniIcpe = PriznakType.A Then
                                            pstr = RtbStr(pstr, "Aktivní IčpE", "ANO")
                                        ElseIf .AktivniIcpe = PriznakType.N Then
                                            pstr = RtbStr(pstr, "Aktivní IčpE", "NE")
                                        End If
                                        If Not IsNothing(.PojistenecDpn) Then
                                            With .PojistenecDpn
                                                pstr = RtbStr(pstr, "Jméno", .Jmeno)
                                                pstr = RtbStr(pstr, "Příjmení", .Prijmeni)
                                                pstr = RtbStr(pstr, "Titul", MyStr(.Titul, True))
                                                pstr = RtbStr(pstr, "Rč", .Item)

                                                If Not IsNothing(.Kontakt) Then
                                                    With .Kontakt
                                                        If Not IsNothing(.Telefon) Then
                                                            pstr = RtbStr(pstr, "Kontakt", .Telefon)
                                                        Else
                                                            pstr = RtbStr(pstr, "Kontakt", "")
                                                        End If
                                                    End With
                                                Else
                                                    pstr = RtbStr(pstr, "Kontakt", "")
                                                End If
                                            End With
                                        Else
                                            ' Without PojistenecDpn the five labels are still
                                            ' added with empty values, so each record block keeps
                                            ' the same person rows.
                                            pstr = RtbStr(pstr, "Jméno", "")
                                            pstr = RtbStr(pstr, "Příjmení", "")
                                            pstr = RtbStr(pstr, "Titul", "")
                                            pstr = RtbStr(pstr, "Rč", "")
                                            pstr = RtbStr(pstr, "Kontakt", "")
                                        End If

                                        pstr = pstr & "  -------------------------------------------------------------------" & vbCrLf
                                    End With
                                End If
                            Next
                        End If
                    Else
                        pstr = RtbStr(pstr, "Celkový počet záznamů", "0")
                        pstr = pstr & "  -------------------------------------------------------------------" & vbCrLf
                    End If
                End With
            Else
                pstr = RtbStr(pstr, "Celkový počet záznamů", "0")
                pstr = pstr & "  -------------------------------------------------------------------" & vbCrLf
            End If

            ' The header part is added whether or not data came back. verzeSluzby is taken from
            ' the response object, not from the request.
            pstr = RtbStr(pstr, "Verze služby", .verzeSluzby)
            If Not IsNothing(.OdpovedHlavicka) Then
                With .OdpovedHlavicka
                    pstr = RtbStr(pstr, "JEČ", .JednotneEvidencniCislo)
                    pstr = RtbStr(pstr, "Kód služby", .KodSluzby)
                    If Not IsNothing(.KlientInfo) Then
                        With .KlientInfo
                            pstr = RtbStr(pstr, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                            pstr = RtbStr(pstr, "Jméno uživatele", .JmenoUzivatele)
                            pstr = RtbStr(pstr, "Klient ID", .KlientId)
                            If Not IsNothing(.OrganizaceInfo) Then
                                With .OrganizaceInfo
                                    pstr = RtbStr(pstr, "Číslo certifikátu", .CisloCertifikatu)
                                    pstr = RtbStr(pstr, "IČO", .ICO)
                                    pstr = RtbStr(pstr, "Název organizace", .NazevOrganizace)
                                    pstr = RtbStr(pstr, "Variabilní symbol", .VariabilniSymbol)
                                End With
                            End If
                            ' TypKlienta is shown as its enum name, and any value outside the five
                            ' listed shows as ???.
                            If .TypKlienta = TypKlientaType.FO Then
                                pstr = RtbStr(pstr, "Typ klienta", "FO")
                            ElseIf .TypKlienta = TypKlientaType.OSVC Then
                                pstr = RtbStr(pstr, "Typ klienta", "OSVC")
                            ElseIf .TypKlienta = TypKlientaType.OVM Then
                                pstr = RtbStr(pstr, "Typ klienta", "OVM")
                            ElseIf .TypKlienta = TypKlientaType.PO Then
                                pstr = RtbStr(pstr, "Typ klienta", "PO")
                            ElseIf .TypKlienta = TypKlientaType.PZS Then
                                pstr = RtbStr(pstr, "Typ klienta", "PZS")
                            Else
                                pstr = RtbStr(pstr, "Typ klienta", "???")
                            End If

                        End With
                    End If
                    If Not IsNothing(.OdpovedInfo) Then
                        With .OdpovedInfo
                            ' Cas is a date value formatted as two-digit day, month and four-digit
                            ' year with 24-hour time.
                            pstr = RtbStr(pstr, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                            pstr = RtbStr(pstr, "Odpověd ID", .OdpovedId)
                            pstr = RtbStr(pstr, "Požadavek ID", .PozadavekId)
                        End With
                    End If
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the decision-number request from the input struct. The header is fixed to this
    ''' operation's service code, B2B input and output channels, and client type PZS. Optional texts
    ''' are copied only when Je_Text accepts them, so they stay Nothing otherwise. On any exception
    ''' the error is recorded and Nothing is returned, which the caller reports as a fill failure.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType

        Dim ikreDpnVratNeukonceneDpnDleCislaRozhodnuti As New IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType
        Try
            With ikreDpnVratNeukonceneDpnDleCislaRozhodnuti
                .verzeSluzby = dpnVratNeukoncene.VerzeSluzby
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratNeukonceneDpnDleCislaRozhodnuti"
                    .PozadavekInfo = New PozadavekInfoType
                    With .PozadavekInfo
                        ' The "o" format gives the round-trip ISO 8601 text of local time,
                        ' including its offset.
                        .Cas = Now.ToString("o") 'v c# DateTime.Now.ToString("o")
                        If Je_Text(dpnVratNeukoncene.DuvodUcel) Then .DuvodUcel = dpnVratNeukoncene.DuvodUcel
                        If Je_Text(dpnVratNeukoncene.Popis) Then .Popis = dpnVratNeukoncene.Popis
                        .VstupniKanalId = KanalIdType.B2B
                        .PozadovanyVystupniKanalId = KanalIdType.B2B
                    End With

                    .KlientInfo = New KlientInfoType
                    With .KlientInfo
                        .TypKlienta = TypKlientaType.PZS
                        ' IcpE fills KlientId here and is also sent as Icpe in the query data
                        ' below.
                        If Je_Text(dpnVratNeukoncene.IcpE) Then .KlientId = dpnVratNeukoncene.IcpE
                        ' OrganizaceInfo is always created, even when neither NazOrd nor Ico is
                        ' copied, so the request carries an organisation element either way.
                        .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo

                        With .OrganizaceInfo
                            If Je_Text(dpnVratNeukoncene.NazOrd) Then .NazevOrganizace = dpnVratNeukoncene.NazOrd
                            If Je_Text(dpnVratNeukoncene.Ico) Then .ICO = dpnVratNeukoncene.Ico
                        End With
                    End With
                End With

                .PozadavekData = New IkrDpnVratNeukonceneDpnDleCislaRozhodnutiVstupDataType
                With .PozadavekData
                    ' The query fields are assigned without Je_Text. Validation has already
                    ' required IcpE and CisloRozhodnuti before this runs.
                    .Icpe = dpnVratNeukoncene.IcpE
                    .CisloRozhodnuti = dpnVratNeukoncene.CisloRozhodnuti
                End With
            End With

            Return ikreDpnVratNeukonceneDpnDleCislaRozhodnuti

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratNeukonceneDpnDleCislaRozhodnuti")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the decision-number query end to end. It sets the protocol, selects the certificate,
    ''' fills the request, calls the service, writes Answer.tmp and optionally shows the report. A
    ''' fill failure, a Nothing response or missing status parts record an error instead of writing
    ''' the result file. The channel is closed or aborted in Finally on every path.
    ''' </summary>
    Private Shared Sub Dpn_VratNeukonceneDleCislaRozhodnuti(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene)
        Dim sSn As String = Nothing

        Dim ikreDpnVratNeukonceneDpnDleCislaRozhodnuti As IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType
        Dim svc As New IkreDpnVratNeukonceneDpnPortTypev1Client

        Dim response As IkreDpnVratNeukonceneDpnOdpovedType = Nothing

        ' This sets the process-wide protocol before the channel opens. It affects every
        ' ServicePointManager-based connection in the process, not only this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Try
            ' Resetting per call keeps a White left by an earlier successful call from carrying
            ' into this report.
            _rtfBackColor = Color.MistyRose
            sSn = dpnVratNeukoncene.SuklSn
            ' The certificate is looked up by serial number in the current user's personal store.
            ' SetCertificate throws when no certificate matches, and that lands in the Catch
            ' before any request is sent.
            svc.ClientCredentials.ClientCertificate.SetCertificate(
                StoreLocation.CurrentUser,
                StoreName.My,
                X509FindType.FindBySerialNumber,
                sSn)
            ikreDpnVratNeukonceneDpnDleCislaRozhodnuti = Fill_IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(dpnVratNeukoncene)
            If Not IsNothing(ikreDpnVratNeukonceneDpnDleCislaRozhodnuti) Then
                response = svc.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(ikreDpnVratNeukonceneDpnDleCislaRozhodnuti)

                If Not IsNothing(response) Then
                    With response
                        ' All four parts must exist because Zapis_GcFileAnswerTmp reads
                        ' OdpovedHlavicka.OdpovedInfo.Status and AplikacniStatus without checks.
                        ' AndAlso stops at the first Nothing, so the later checks never
                        ' dereference a missing parent.
                        If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                            ' Answer.tmp is created anew (append is False) in Encoding.Default,
                            ' the system's default code page. The Using disposes the writer even
                            ' if writing throws.
                            Using fw As StreamWriter = New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                Zapis_GcFileAnswerTmp("Dpn_VratNeukonceneDleCislaRozhodnuti", response, fw)
                                fw.Close()
                            End Using

                            ' The report is built only when HlaAll is set. The order of the calls
                            ' sets the section order: results, sent header, query data, then
                            ' returned data.
                            If GlobalParams.HlaAll Then
                                Dim pstr As String = ""
                                Pis_Vysledky_FrmRtb(pstr, response.OdpovedHlavicka, response.AplikacniStatus)
                                Pis_PozadavekHlavicka_FrmRtb(pstr, ikreDpnVratNeukonceneDpnDleCislaRozhodnuti.verzeSluzby, dpnVratNeukoncene.SuklSn, ikreDpnVratNeukonceneDpnDleCislaRozhodnuti.PozadavekHlavicka)
                                With ikreDpnVratNeukonceneDpnDleCislaRozhodnuti
                                    If Not IsNothing(.PozadavekData) Then
                                        With .PozadavekData
                                            pstr = RtbStr(pstr, "IČPE", .Icpe)
                                            pstr = RtbStr(pstr, "Číslo rozhodnutí", .CisloRozhodnuti)
                                        End With
                                    End If
                                End With
                                Zapis_FrmRtb(pstr, response)
                                ' _rtfBackColor is read here, after Zapis_GcFileAnswerTmp has run.
                                ' The file must be written before the report for the colour to
                                ' reflect the result.
                                ShowFormRtbTest("vrať neukončené DPN dle čísla rozhodnutí ...", pstr, _rtfBackColor)
                            End If
                        Else
                            ' The response exists but lacks header or status parts. It is reported
                            ' the same way as no response at all.
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Dpn_VratNeukonceneDleCislaRozhodnuti")
                        End If
                    End With
                Else
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Dpn_VratNeukonceneDleCislaRozhodnuti")
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratNeukonceneDpnDleCislaRozhodnuti.",
                                          "Dpn_VratNeukonceneDleCislaRozhodnuti")
            End If

        Catch ex As Exception
            ' Errors here are recorded only through Zapis_Chyby_do_Answer_TMP. The Rc variant also
            ' sends them to Logger.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_VratNeukonceneDleCislaRozhodnuti")
        Finally
            Try
                ' Close on a faulted WCF client throws, so a faulted client is aborted instead.
                ' Close can still fail, for example on a timeout, and the inner Catch then aborts,
                ' so an exception from cleanup does not escape Finally.
                If svc.State = CommunicationState.Faulted Then
                    svc.Abort()
                Else
                    svc.Close()
                End If
            Catch
                svc.Abort()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Same construction as Fill_IkreDpnVratNeukonceneDpnDleCislaRozhodnuti. It differs only in the
    ''' service code and in putting Rc into RodneCislo. A change to the shared header parts needs
    ''' making in both.
    ''' </summary>
    Private Shared Function Fill_IkreDpnVratNeukonceneDpnDleRc(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As IkreDpnVratNeukonceneDpnDleRcType

        Dim ikreDpnVratNeukonceneDpnDleRc As New IkreDpnVratNeukonceneDpnDleRcType
        Try
            With ikreDpnVratNeukonceneDpnDleRc
                .verzeSluzby = dpnVratNeukoncene.VerzeSluzby
                .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    .KodSluzby = "IkreDpnVratNeukonceneDpnDleRc"
                    .PozadavekInfo = New PozadavekInfoType
                    With .PozadavekInfo
                        .Cas = Now.ToString("o") 'v c# DateTime.Now.ToString("o")
                        If Je_Text(dpnVratNeukoncene.DuvodUcel) Then .DuvodUcel = dpnVratNeukoncene.DuvodUcel
                        If Je_Text(dpnVratNeukoncene.Popis) Then .Popis = dpnVratNeukoncene.Popis
                        .VstupniKanalId = KanalIdType.B2B
                        .PozadovanyVystupniKanalId = KanalIdType.B2B
                    End With

                    .KlientInfo = New KlientInfoType
                    With .KlientInfo
                        .TypKlienta = TypKlientaType.PZS
                        If Je_Text(dpnVratNeukoncene.IcpE) Then .KlientId = dpnVratNeukoncene.IcpE

                        .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(dpnVratNeukoncene.NazOrd) Then .NazevOrganizace = dpnVratNeukoncene.NazOrd
                            If Je_Text(dpnVratNeukoncene.Ico) Then .ICO = dpnVratNeukoncene.Ico
                        End With
                    End With
                End With

                .PozadavekData = New IkrDpnVratNeukonceneDpnDleRcVstupDataType
                With .PozadavekData
                    ' As in the decision-number fill, the query fields are set unconditionally;
                    ' validation has already required IcpE and Rc for type 2.
                    .Icpe = dpnVratNeukoncene.IcpE
                    .RodneCislo = dpnVratNeukoncene.Rc
                End With
            End With

            Return ikreDpnVratNeukonceneDpnDleRc

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratNeukonceneDpnDleRc")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rc counterpart of Dpn_VratNeukonceneDleCislaRozhodnuti, with the same order of steps, result
    ''' file and channel cleanup. It differs in calling the Rc operation, showing the Rc query data
    ''' in the report, and logging exceptions to Logger.
    ''' </summary>
    Private Shared Sub Dpn_VratNeukonceneDleRc(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene)

        Dim sSn As String = Nothing

        Dim ikreDpnVratNeukonceneDpnDleRc As IkreDpnVratNeukonceneDpnDleRcType
        Dim svc As New IkreDpnVratNeukonceneDpnPortTypev1Client

        Dim response As IkreDpnVratNeukonceneDpnOdpovedType = Nothing

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Try
            _rtfBackColor = Color.MistyRose
            sSn = dpnVratNeukoncene.SuklSn
            svc.ClientCredentials.ClientCertificate.SetCertificate(
                StoreLocation.CurrentUser,
                StoreName.My,
                X509FindType.FindBySerialNumber,
                sSn)
            ikreDpnVratNeukonceneDpnDleRc = Fill_IkreDpnVratNeukonceneDpnDleRc(dpnVratNeukoncene)
            If Not IsNothing(ikreDpnVratNeukonceneDpnDleRc) Then
                ' The service call can throw on transport or SOAP faults. That skips both
                ' Answer.tmp and the report, and the error is recorded by the Catch.
                response = svc.IkreDpnVratNeukonceneDpnDleRc(ikreDpnVratNeukonceneDpnDleRc)
                If Not IsNothing(response) Then
                    With response
                        If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                            Using fw As StreamWriter = New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                Zapis_GcFileAnswerTmp("Dpn_VratNeukonceneDleRc", response, fw)
                                fw.Close()
                            End Using
                            If GlobalParams.HlaAll Then

                                Dim pstr As String = ""
                                Pis_Vysledky_FrmRtb(pstr, response.OdpovedHlavicka, response.AplikacniStatus)
                                Pis_PozadavekHlavicka_FrmRtb(pstr, ikreDpnVratNeukonceneDpnDleRc.verzeSluzby, dpnVratNeukoncene.SuklSn, ikreDpnVratNeukonceneDpnDleRc.PozadavekHlavicka)
                                With ikreDpnVratNeukonceneDpnDleRc
                                    If Not IsNothing(.PozadavekData) Then
                                        With .PozadavekData
                                            pstr = RtbStr(pstr, "IČPE", .Icpe)
                                            pstr = RtbStr(pstr, "Rodné číslo", .RodneCislo)
                                        End With
                                    End If
                                End With
                                Zapis_FrmRtb(pstr, response)
                                ShowFormRtbTest("vrať neukončené DPN dle RČ ...", pstr, _rtfBackColor)
                            End If
                        Else
                            Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Dpn_VratNeukonceneDleRc")
                        End If
                    End With
                Else
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Dpn_VratNeukonceneDleRc")
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratNeukonceneDpnDleRc.", "Dpn_VratNeukonceneDleRc")
            End If

        Catch ex As Exception
            ' The full exception goes to the log, while only its message goes to the error record.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_VratNeukonceneDleRc")
        Finally
            Try
                If svc.State = CommunicationState.Faulted Then
                    svc.Abort()
                Else
                    svc.Close()
                End If
            Catch
                svc.Abort()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets every field to an empty string so no earlier value survives before sample data is
    ''' filled in. The ten assignments mirror the struct's ten fields.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnVratNeukoncene(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene)
        dpnVratNeukoncene.TypSluzby = ""
        dpnVratNeukoncene.SuklSn = ""
        dpnVratNeukoncene.VerzeSluzby = ""
        dpnVratNeukoncene.DuvodUcel = ""
        dpnVratNeukoncene.Popis = ""
        dpnVratNeukoncene.IcpE = ""
        dpnVratNeukoncene.CisloRozhodnuti = ""
        dpnVratNeukoncene.Rc = ""
        dpnVratNeukoncene.NazOrd = ""
        dpnVratNeukoncene.Ico = ""
    End Sub

    ''' <summary>
    ''' Fills the struct with sample data for inTypSluzby. It clears the struct, sets a fixed Popis,
    ''' passes SuklSn, Ico, IcpE, NazOrd and VerzeSluzby to Hlavicka_Dpn, and continues only if that
    ''' returns True. It then sets the type and the query key. It returns False on a Hlavicka_Dpn
    ''' failure or any exception, and shows a message box only when HlaAll is set.
    ''' </summary>
    Private Shared Function Vzorove_Naplneni_DpnVratNeukoncene(ByVal inTypSluzby As Integer,
                                                               ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As Boolean
        Try
            Vynulovani_DpnVratNeukoncene(dpnVratNeukoncene)

            dpnVratNeukoncene.Popis = "QuadeDex;" & "Medical" & ";10.20/2025"

            If Hlavicka_Dpn(dpnVratNeukoncene.SuklSn,     'N
                            dpnVratNeukoncene.Ico,        'N
                            dpnVratNeukoncene.IcpE,       'N
                            dpnVratNeukoncene.NazOrd,     'N
                            "",                           'A
                            dpnVratNeukoncene.VerzeSluzby,'N
                            "",
                            "",
                            "") Then
                ' The type is stored as text through MyStr. That is the form
                ' Kontrola_Naplneni_DpnVratNeukoncene later compares with "1" and "2".
                dpnVratNeukoncene.TypSluzby = MyStr(inTypSluzby, True)
                ' Within each case the assignments overwrite one another, so only the last value
                ' in each list takes effect. A type other than 1 or 2 leaves both keys empty, and
                ' validation later rejects it.
                Select Case inTypSluzby
                    Case 1
                        dpnVratNeukoncene.CisloRozhodnuti = "952093836001049717"
                        dpnVratNeukoncene.CisloRozhodnuti = "952093836001049716"
                        dpnVratNeukoncene.CisloRozhodnuti = "771075745432112345"
                        dpnVratNeukoncene.CisloRozhodnuti = "952093832011020008"
                        dpnVratNeukoncene.CisloRozhodnuti = "952093832011040010"
                    Case 2
                        dpnVratNeukoncene.Rc = "6009250412"
                        dpnVratNeukoncene.Rc = "6162131679"
                        dpnVratNeukoncene.Rc = "6206160543" '               postupka vratil
                        dpnVratNeukoncene.Rc = "6356210850" '               bez vysledku
                        dpnVratNeukoncene.Rc = "6503111978" '               v poriadku
                        dpnVratNeukoncene.Rc = "6658111042" '               2 zaznamy ..... vratil
                        dpnVratNeukoncene.Rc = "6752121112" '               bez vysledku
                End Select

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            If GlobalParams.HlaAll Then
                MsgBox(ex.Message)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates the struct in a fixed order and stops at the first failing check. The reason is
    ''' placed in strErr and recorded by Finally, which runs after the return value is set. Each
    ''' failed call therefore records exactly one message, and a successful call records none.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_DpnVratNeukoncene(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As Boolean
        Dim strErr As String = ""

        Try

            ' This is an exact string comparison, so values such as "01" or " 1" are rejected.
            If Not (dpnVratNeukoncene.TypSluzby = "1" Or dpnVratNeukoncene.TypSluzby = "2") Then


                strErr = "Špatné číslo typu služby (musí být 1 nebo 2)."
                Return False
            End If

            If Not Je_Text(dpnVratNeukoncene.SuklSn) Then
                strErr = "Schází sériové číslo SÚKL certifikátu."
                Return False
            End If

            If Not Je_Text(dpnVratNeukoncene.VerzeSluzby) Then
                strErr = "Schází číslo verze skužby. (1.11.0)"
                Return False
            End If

            ' Example: "1234567" has seven characters and fails, while "12345678" passes. And
            ' evaluates both operands, so Len runs even when Vsechno_Cislice already failed.
            If Not (Vsechno_Cislice(dpnVratNeukoncene.IcpE) And Len(dpnVratNeukoncene.IcpE) = 8) Then
                strErr = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."

                Return False
            End If

            If Not Je_Text(dpnVratNeukoncene.NazOrd) Then
                strErr = "Schází název organizace."
                Return False
            End If

            If Not (Vsechno_Cislice(dpnVratNeukoncene.Ico) And Len(dpnVratNeukoncene.Ico) = 8) Then
                strErr = "Schází nebo chybně zadané IČO (8 číslic)."
                Return False
            End If

            ' Only the key for the selected type is checked: type 1 needs CisloRozhodnuti and type
            ' 2 needs Rc. The other key is never examined and may be empty.
            Select Case MyCInt(dpnVratNeukoncene.TypSluzby)
                Case 1
                    If Not Je_Text(dpnVratNeukoncene.CisloRozhodnuti) Then
                        strErr = "Schází číslo rozhodnutí."
                        Return False
                    End If
                Case 2
                    If Not Je_Text(dpnVratNeukoncene.Rc) Then
                        strErr = "Schází rodné číslo."
                        Return False
                    End If
            End Select

            Return True

        Catch ex As Exception
            ' An unexpected exception is turned into an ordinary validation failure, and its
            ' message is recorded by Finally.
            strErr = ex.Message
            Return False
        Finally
            If Je_Text(strErr) Then
                Zapis_Chyby_do_Answer_TMP(strErr, "Kontrola_Naplneni_DpnVratNeukoncene")
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes the ten fields one per line, overwriting DpnVratNeukoncene.tmp, in the order
    ''' Nacteni_DpnVratNeukonceneDpn reads them. Reordering or adding a field needs changing in both
    ''' methods. A field containing a line break would shift every later line.
    ''' </summary>
    Private Shared Function Zapis_DpnVratNeukoncene_do_TMP(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As Boolean
        Try
            Using fw As StreamWriter = New StreamWriter(GCestaTemp & "DpnVratNeukoncene.tmp", False, System.Text.Encoding.Default)
                fw.WriteLine(dpnVratNeukoncene.TypSluzby)
                fw.WriteLine(dpnVratNeukoncene.SuklSn)
                fw.WriteLine(dpnVratNeukoncene.VerzeSluzby)
                fw.WriteLine(dpnVratNeukoncene.DuvodUcel)
                fw.WriteLine(dpnVratNeukoncene.Popis)
                fw.WriteLine(dpnVratNeukoncene.IcpE)
                fw.WriteLine(dpnVratNeukoncene.CisloRozhodnuti)
                fw.WriteLine(dpnVratNeukoncene.Rc)
                fw.WriteLine(dpnVratNeukoncene.NazOrd)
                fw.WriteLine(dpnVratNeukoncene.Ico)
                fw.Close()
            End Using
            Return True
        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratNeukoncene_do_TMP")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the fields back by line position, then returns the verdict of
    ''' Kontrola_Naplneni_DpnVratNeukoncene. Peek guards each read, so a short file leaves the
    ''' remaining fields as they were. They are empty after sample generation, or Nothing when the
    ''' struct came fresh from Dpn_VratNeukoncene with generation skipped.
    ''' </summary>
    Private Shared Function Nacteni_DpnVratNeukonceneDpn(ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As Boolean
        Try

            Using fr As StreamReader = New StreamReader(GCestaTemp & "DpnVratNeukoncene.tmp", System.Text.Encoding.Default)
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.TypSluzby = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.SuklSn = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.VerzeSluzby = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.DuvodUcel = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.Popis = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.IcpE = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.CisloRozhodnuti = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.Rc = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.NazOrd = fr.ReadLine()
                End If
                If (fr.Peek() >= 0) Then
                    dpnVratNeukoncene.Ico = fr.ReadLine()
                End If
                fr.Close()
            End Using

            ' Validation writes its own error record, so a False here needs no further message.
            If Kontrola_Naplneni_DpnVratNeukoncene(dpnVratNeukoncene) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratNeukonceneDpn")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prepares the input file. With GlobalParams.ZVb6 set it returns True without writing, so the
    ''' DpnVratNeukoncene.tmp already in GCestaTemp is used. Otherwise it fills sample data and
    ''' writes it, and succeeds only if both steps do.
    ''' </summary>
    Private Shared Function Generace_DpnVratNeukoncene(ByVal typSluzby As Integer,
                                                       ByRef dpnVratNeukoncene As TypDpnVratNeukoncene) As Boolean
        Try
            If GlobalParams.ZVb6 Then
                Return True
            End If

            If Vzorove_Naplneni_DpnVratNeukoncene(typSluzby, dpnVratNeukoncene) Then
                If Zapis_DpnVratNeukoncene_do_TMP(dpnVratNeukoncene) Then
                    Return True
                End If
            End If

            Return False

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratNeukoncene")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Entry point. typSluzby matters only for sample generation, because dispatch uses TypSluzby
    ''' as read back from the file. Example: when called with 2 while ZVb6 is set and the file's
    ''' first line is "1", the decision-number query runs.
    ''' </summary>
    Public Shared Sub Dpn_VratNeukoncene(ByVal typSluzby As Integer)
        Try
            Dim dpnVratNeukoncene As New TypDpnVratNeukoncene
            ' Answer.tmp is deleted first so a result from an earlier run is not left behind. If
            ' it cannot be deleted, nothing else runs.
            If File_Kill(GCestaTemp & "Answer.tmp") Then
                If Generace_DpnVratNeukoncene(typSluzby, dpnVratNeukoncene) Then
                    ' This check is needed because, with ZVb6 set, Generace_DpnVratNeukoncene
                    ' succeeds without creating the file.
                    If File_Exists(GCestaTemp & "DpnVratNeukoncene.tmp") Then
                        If Nacteni_DpnVratNeukonceneDpn(dpnVratNeukoncene) Then
                            ' Only 1 or 2 reaches this Select, because validation rejects every
                            ' other TypSluzby.
                            Select Case MyCInt(dpnVratNeukoncene.TypSluzby)
                                Case 1
                                    Dpn_VratNeukonceneDleCislaRozhodnuti(dpnVratNeukoncene)
                                Case 2
                                    Dpn_VratNeukonceneDleRc(dpnVratNeukoncene)
                            End Select
                        End If
                    Else
                        Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratNeukoncene.tmp' !", "Dpn_VratNeukoncene")
                    End If
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Dpn_VratNeukoncene")
            End If

        Catch ex As Exception
            ' This catches failures outside the helpers' own handlers, such as in File_Kill or
            ' File_Exists, and records them under this method's name.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_VratNeukoncene")
        End Try
    End Sub

End Class
End Namespace
