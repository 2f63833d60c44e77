Imports System.ServiceModel
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates

Imports System.Text

Namespace Dpn
    ''' <summary>
    ''' Fetches one sick-leave case by decision number from the ČSSZ service and writes it to
    ''' Answer.tmp as a fixed sequence of fields. Every optional block is padded to its full width,
    ''' so each field keeps a fixed position for the caller. Input arrives through
    ''' DpnVratDetailPripadu.tmp.
    ''' </summary>
    Public Class ClassDpnVratDetailPripadu

        ''' <summary>
        ''' NLog logger for the class. Only the final Catch of DpnVratDetailPripadu_CSSZ writes to
        ''' it. Every other method reports failures only through Zapis_Chyby_do_Answer_TMP, so only
        ''' exceptions from the service path reach the log as well as the answer file.
        ''' </summary>
        Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
        ''' <summary>
        ''' CMaxPocVych is the highest interval index, not the count. The leave-interval block
        ''' always holds indexes 0 to 4, so five intervals of two time fields each, or 10 fields.
        ''' Raising it lengthens every leave block and every filing that contains one, and the
        ''' caller's reader has to follow.
        ''' </summary>
        Private Const CMaxPocVych As Integer = 4

        'Interní proměnné
        Public Structure TypDpnVratDetailPripadu
            ''' <summary>
            ''' Input for one request, held in the line order of DpnVratDetailPripadu.tmp. SuklSn
            ''' selects the client certificate. CertSn is only shown in the debug summary.
            ''' </summary>
            Public CertSn As String
            ''' <summary>
            ''' Second line of the input file. It is the serial number that SetCertificate searches
            ''' for with FindBySerialNumber in the current user's personal store. Kontrola_Naplneni
            ''' fails first on this field when Je_Text rejects it, before any other rule is checked.
            ''' </summary>
            Public SuklSn As String
            ''' <summary>
            ''' Third line of the input file. Fill_IkreDpnVratDetailPripadu copies it into the
            ''' request's verzeSluzby with no Je_Text guard, unlike the optional fields. Whatever
            ''' the file holds is sent as it stands, so only Kontrola_Naplneni stands between an
            ''' empty value and the request.
            ''' </summary>
            Public VerzeSluzby As String
            ''' <summary>
            ''' Fourth line of the input file. It is optional: it reaches PozadavekInfo.DuvodUcel
            ''' only when Je_Text accepts it, Kontrola_Naplneni does not check it, and the sample
            ''' fill leaves it at the empty reset value.
            ''' </summary>
            Public DuvodUcel As String
            ''' <summary>
            ''' Fifth line of the input file. The sample fill sets it to a fixed text, and
            ''' Hlavicka_Dpn does not receive it. It is copied into PozadavekInfo.Popis only when
            ''' Je_Text accepts it.
            ''' </summary>
            Public Popis As String
            ''' <summary>
            ''' Sixth line of the input file. Kontrola_Naplneni requires exactly eight digits. The
            ''' same value goes into two places in the request, so a value rejected by Je_Text
            ''' leaves both KlientId and PozadavekData.Icpe unset together.
            ''' </summary>
            Public IcpE As String
            ''' <summary>
            ''' Seventh line of the input file. It is sent as KlientInfo.JmenoUzivatele, and
            ''' Kontrola_Naplneni requires it to pass Je_Text.
            ''' </summary>
            Public PriJmeLek As String
            ''' <summary>
            ''' Eighth line of the input file. It is sent as OrganizaceInfo.NazevOrganizace and is
            ''' required by Kontrola_Naplneni.
            ''' </summary>
            Public NazOrd As String
            ''' <summary>
            ''' Ninth line of the input file. Kontrola_Naplneni requires exactly eight digits, the
            ''' same rule as IcpE. It is sent as OrganizaceInfo.ICO.
            ''' </summary>
            Public Ico As String
            ''' <summary>
            ''' Tenth line of the input file. It is optional and unchecked, and is sent as
            ''' OrganizaceInfo.VariabilniSymbol only when Je_Text accepts it.
            ''' </summary>
            Public VarSym As String
            ''' <summary>
            ''' Eleventh line of the input file. It is sent only as the text
            ''' OrganizaceInfo.CisloCertifikatu. It plays no part in choosing the connection
            ''' certificate, which SuklSn alone selects.
            ''' </summary>
            Public CisCer As String
            ''' <summary>
            ''' Twelfth line of the input file. It goes to KlientInfo.IdentifikatorDatoveSchranky,
            ''' one level above OrganizaceInfo, and only when Je_Text accepts it.
            ''' </summary>
            Public IdDatSchr As String

            ''' <summary>
            ''' The decision number of the case being asked for. It is the only field placed in the
            ''' request data rather than the header.
            ''' </summary>
            Public CisloRozh As String

        End Structure

        ''' <summary>
        ''' Writes the error answer. The first field is typDpn where a success answer has NOERRORS.
        ''' It then writes each transport error as a subcode name and description pair. For the
        ''' application status it writes only the first detail element's item and description, both
        ''' for CHYBA and for VAROVANI.
        ''' </summary>
        Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String,
                                     ByRef outResponse As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduOdpovedType,
                                     ByRef fw As StreamWriter
                           )
            ' The leading field is written before the Try, so it is in the file even if walking
            ' the response throws. The only caller passes "DpnVratDetailPripadu_CSSZ", which is
            ' how this answer differs from a success answer at field one.
            Common.ClassFce.Pis_Answer(fw, typDpn)
            ' The whole response walk is inside this Try. A failure part way through leaves the
            ' fields already written and then adds ex.Message, so the file may end with an odd
            ' number of fields after the leading one.
            Try
                With outResponse
                    ' Only a transport CHYBA produces fields in this block. With a transport OK
                    ' and an application CHYBA, nothing is written here and the file goes straight
                    ' from the leading field to the application item and description pair.
                    With .OdpovedHlavicka.OdpovedInfo.Status
                        ' The check compares against CHYBA only. Any other transport code skips
                        ' the whole subcode listing, because this method reports only the failure
                        ' detail that the caller can act on.
                        If .VysledekKod = MelvoVan.DpnVratDetailPripadu.StatusKodType.CHYBA Then
                            ' When the service sends CHYBA with no detail array, nothing follows
                            ' the leading field from this block. The caller then sees at most the
                            ' application pair after it.
                            If Not IsNothing(.VysledekDetail) Then
                                ' No count precedes these pairs, so the field count is twice the
                                ' number of details. For example, two transport details give
                                ' typDpn, name1, text1, name2, text2, followed by any application
                                ' pair.
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    ' Each element produces exactly two fields, a subcode name
                                    ' then a description, in array order.
                                    With .VysledekDetail(i)
                                        ' Subcodes are written by name, not by numeric enum value.
                                        ' An unlisted subcode becomes NEZNAMA_CHYBA, so the caller
                                        ' always gets a name field followed by a description
                                        ' field.
                                        Select Case .ChybaSubKod
                                            ' Every listed subcode is written as the literal enum
                                            ' name. This keeps the caller's text matching
                                            ' independent of the numeric values behind the enum.
                                            Case DpnVratDetailPripadu.ChybaSubKodType.PREKROCEN_CAS
                                                Common.ClassFce.Pis_Answer(fw, "PREKROCEN_CAS")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.PREKROCEN_SEZNAM
                                                Common.ClassFce.Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NENI_OPRAVNENI
                                                Common.ClassFce.Pis_Answer(fw, "NENI_OPRAVNENI")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NEPLATNY_CAS
                                                Common.ClassFce.Pis_Answer(fw, "NEPLATNY_CAS")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NEPLATNA_VERZE
                                                Common.ClassFce.Pis_Answer(fw, "NEPLATNA_VERZE")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NENI_K_DISPOZICI
                                                Common.ClassFce.Pis_Answer(fw, "NENI_K_DISPOZICI")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NEVALIDNI_DATA
                                                Common.ClassFce.Pis_Answer(fw, "NEVALIDNI_DATA")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.APLIKACNI_CHYBA
                                                Common.ClassFce.Pis_Answer(fw, "APLIKACNI_CHYBA")
                                            Case DpnVratDetailPripadu.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                Common.ClassFce.Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                            ' The fallback keeps the pair structure intact when
                                            ' the service returns a subcode not listed above.
                                            Case Else
                                                Common.ClassFce.Pis_Answer(fw, "NEZNAMA_CHYBA")
                                        End Select
                                        ' The description is passed as received, without the fixed
                                        ' fallback text used for the application status below. A
                                        ' detail with no Popis still produces its second field,
                                        ' whatever Pis_Answer writes for Nothing.
                                        Common.ClassFce.Pis_Answer(fw, .Popis)
                                    End With
                                Next
                            End If
                        End If
                    End With

                    ' The application status is checked independently of the transport status.
                    ' When both are CHYBA, the file holds the leading field, all transport pairs,
                    ' and then one application pair.
                    With .AplikacniStatus
                        ' Only CHYBA and VAROVANI produce output here. An application OK writes
                        ' nothing, which happens when this method is reached because the transport
                        ' status alone failed.
                        If .VysledekKod = MelvoVan.DpnVratDetailPripadu.AplikacniStatusKodType.CHYBA Then
                            ' The fixed fallback texts below are written only when the detail
                            ' array exists. Without it, the application block adds no fields at
                            ' all.
                            If Not IsNothing(.VysledekDetail) Then
                                ' Only element 0 is reported. Further application details are not
                                ' written to the answer file, though the debug summary lists them
                                ' all.
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    ' Item is written as the first field of the application pair,
                                    ' ahead of its description.
                                    Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else
                                    ' A fixed text stands in for a missing item so the item and
                                    ' description fields always come as a pair.
                                    Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                                End If

                                ' The description check is separate from the item check, so an
                                ' item with no description still yields two fields: the item and
                                ' the fallback text.
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else
                                    ' The fallback text names the status and the missing member,
                                    ' so a reader of the file can tell which part the service left
                                    ' out.
                                    Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                                End If
                            End If
                        ' Warnings are written in exactly the same two-field form as errors. Apart
                        ' from the fallback texts, the answer does not say whether the pair came
                        ' from CHYBA or VAROVANI.
                        ElseIf .VysledekKod = MelvoVan.DpnVratDetailPripadu.AplikacniStatusKodType.VAROVANI Then
                            If Not IsNothing(.VysledekDetail) Then
                                ' The VAROVANI branch repeats the CHYBA layout: item first, then
                                ' description, each with its own fallback.
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else
                                    ' This fallback item text for a warning differs from the CHYBA
                                    ' version only in the status name.
                                    Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                                End If

                                ' The description fallback mirrors the item fallback above.
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    Common.ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else
                                    ' This is the last field this method can write apart from an
                                    ' exception message.
                                    Common.ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                                End If
                            End If
                        End If
                    End With
                End With

            Catch ex As Exception
                ' An exception while writing still leaves its message in the file, after whatever
                ' fields were already written.
                Common.ClassFce.Pis_Answer(fw, ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Builds the readable summary for the debug window by appending to pStr. Labels are padded
        ''' to 40 characters so the values line up in a column. An exception is appended as text
        ''' rather than thrown.
        ''' </summary>
        Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef outResponse As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduOdpovedType)

            ' Wrapping the whole build in Try keeps a malformed response from stopping the debug
            ' window. Lines already appended stay, and the exception text follows them.
            Try

                ' Unlike Pis_Chyba_Answer, the summary also lists OK statuses and every detail
                ' element. It is a fuller view of the response than the answer file's error
                ' fields.
                With outResponse
                    ' The section heading goes first, so even an early exception leaves a labelled
                    ' block in the window.
                    pStr &= "  ---------------------  VÝSLEDKY -----------------------------------" & vbNewLine
                    With .OdpovedHlavicka.OdpovedInfo.Status
                        ' Only OK and CHYBA are listed for the transport status. Any other code
                        ' adds nothing beyond the heading.
                        If .VysledekKod = MelvoVan.DpnVratDetailPripadu.StatusKodType.OK Then
                            pStr &= "  Výsledek kód:".PadRight(40) & "OK" & vbNewLine
                            If Not IsNothing(.VysledekDetail) Then
                                ' OK details carry only a description here. No subcode is shown,
                                ' because the Select over ChybaSubKod runs only in the CHYBA
                                ' branch.
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' PadRight(40) pads the label, so "  Popis:" becomes 40
                                        ' characters and the value starts at column 41.
                                        pStr &= "  Popis:".PadRight(40) & .Popis & vbNewLine
                                    End With
                                Next
                            End If
                        ' CHYBA lists each detail as a subcode line followed by a description
                        ' line, mirroring the two answer-file fields per detail.
                        ElseIf .VysledekKod = MelvoVan.DpnVratDetailPripadu.StatusKodType.CHYBA Then
                            pStr &= "  Výsledek kód:".PadRight(40) & "CHYBA" & vbNewLine
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' The same subcode-to-name mapping as Pis_Chyba_Answer,
                                        ' including the NEZNAMA_CHYBA fallback, so the window and
                                        ' the answer file show identical names.
                                        Select Case .ChybaSubKod
                                            Case DpnVratDetailPripadu.ChybaSubKodType.PREKROCEN_CAS
                                                pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.PREKROCEN_SEZNAM
                                                pStr &= "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NENI_OPRAVNENI
                                                pStr &= "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NEPLATNY_CAS
                                                pStr &= "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NEPLATNA_VERZE
                                                pStr &= "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NENI_K_DISPOZICI
                                                pStr &= "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.NEVALIDNI_DATA
                                                pStr &= "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.APLIKACNI_CHYBA
                                                pStr &= "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbNewLine
                                            Case DpnVratDetailPripadu.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                pStr &= "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbNewLine
                                            Case Else
                                                pStr &= "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbNewLine
                                        End Select
                                        ' Written for every detail regardless of which subcode
                                        ' branch ran.
                                        pStr &= "  Popis:".PadRight(40) & .Popis & vbNewLine
                                    End With
                                Next
                            End If
                        End If
                    End With

                    ' The application status is summarised after the transport status whatever the
                    ' transport outcome was, matching the order used in the answer file.
                    With .AplikacniStatus
                        ' An OK application status can still carry details, and each one is shown
                        ' as an item and description pair.
                        If .VysledekKod = DpnVratDetailPripadu.AplikacniStatusKodType.OK Then
                            pStr &= "  AS výsledek kód:".PadRight(40) & "OK" & vbNewLine
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' The item and description are appended as received. A
                                        ' Nothing value simply adds nothing after the padded
                                        ' label.
                                        pStr &= "  AS Item:".PadRight(40) & .Item & vbNewLine
                                        pStr &= "  AS popis:".PadRight(40) & .Popis & vbNewLine
                                    End With
                                Next
                            End If
                        ' Unlike the answer file, which reports only element 0, every CHYBA detail
                        ' is listed here.
                        ElseIf .VysledekKod = DpnVratDetailPripadu.AplikacniStatusKodType.CHYBA Then
                            pStr &= "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbNewLine
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' The item goes under the label "AS chyba" to separate it
                                        ' from an OK item.
                                        pStr &= "  AS chyba:".PadRight(40) & .Item & vbNewLine
                                        pStr &= "  AS popis:".PadRight(40) & .Popis & vbNewLine
                                    End With
                                Next
                            End If
                        ' VAROVANI also lists every detail element, while the answer file keeps
                        ' only the first.
                        ElseIf .VysledekKod = DpnVratDetailPripadu.AplikacniStatusKodType.VAROVANI Then
                            pStr &= "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbNewLine
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' Warning items and descriptions use their own labels, so
                                        ' they stand apart from error lines in the window.
                                        pStr &= "  AS varování:".PadRight(40) & .Item & vbNewLine
                                        pStr &= "  AS varování popis:".PadRight(40) & .Popis & vbNewLine
                                    End With
                                Next
                            End If
                        End If
                    End With
                End With

            Catch ex As Exception
                ' The message is appended on a new line. pStr is ByRef, so the caller still shows
                ' whatever was built before the failure.
                pStr &= ex.Message & vbNewLine
            End Try

        End Sub

        ''' <summary>
        ''' Writes a fixed-width leave block of 12 fields: the from date, the to date and the 10
        ''' interval fields. The count must stay 12, because a missing Vychazky is padded with
        ''' Pis_Answer_X(fw, 12) at the call sites.
        ''' </summary>
        Private Shared Sub Pis_Vychazky_Answer(ByRef fw As StreamWriter, ByRef vychazky As DpnVratDetailPripadu.VychazkyType)
            ' Every branch below writes a fixed number of fields. The block is 2 date fields plus
            ' 10 interval fields whatever the input, which is what lets the 12-field padding stand
            ' in for it.
            With vychazky
                ' The from date has no Specified member. When Platne_Datum rejects it, an empty
                ' field keeps the position.
                If Common.ClassFce.Platne_Datum(.DatumVychazkyOd, False, "") Then
                    ' The dd.MM.yyyy pattern gives a two-digit day and month and a four-digit year
                    ' separated by dots. Every date in the answer file uses this pattern.
                    Common.ClassFce.Pis_Answer(fw, .DatumVychazkyOd.ToString("dd.MM.yyyy"))
                Else
                    ' An empty field rather than a skipped one, so the to date stays at field two
                    ' of the block.
                    Common.ClassFce.Pis_Answer(fw, "")
                End If
                ' The to date is optional. An unspecified value and a value Platne_Datum rejects
                ' both give an empty second field.
                If .DatumVychazkyDoSpecified Then
                    ' Platne_Datum is called with False and an empty string here, the same
                    ' arguments used for every date check in this class.
                    If Common.ClassFce.Platne_Datum(.DatumVychazkyDo, False, "") Then
                        Common.ClassFce.Pis_Answer(fw, .DatumVychazkyDo.ToString("dd.MM.yyyy"))
                    Else
                        Common.ClassFce.Pis_Answer(fw, "")
                    End If
                Else
                    ' An unspecified to date still takes its position, keeping the interval fields
                    ' at positions 3 to 12.
                    Common.ClassFce.Pis_Answer(fw, "")
                End If
                ' The interval array may be Nothing, shorter than five, exactly five, or longer.
                ' Each case below yields exactly 10 fields.
                If Not IsNothing(.IntervalVychazek) Then
                    ' Arrays of up to five intervals are written in full and then padded. With 2
                    ' intervals, 2 × 2 = 4 fields are written and the j loop pads indexes 2 to 4
                    ' with 3 × 2 = 6 empties, giving 10 in total. Arrays longer than five fall to
                    ' the Else branch, which writes only the first five and drops the rest.
                    If .IntervalVychazek.Length < CMaxPocVych + 1 Then
                        ' Each element writes its from time then its to time, so interval i fills
                        ' block positions 3 + 2i and 4 + 2i.
                        For i As Integer = 0 To .IntervalVychazek.Length - 1
                            ' A Nothing element inside the array still takes its two positions, so
                            ' the intervals that follow stay aligned.
                            If Not IsNothing(.IntervalVychazek(i)) Then
                                ' Inside this With, .CasOd and .CasDo refer to the interval
                                ' element, not to the outer Vychazky object.
                                With .IntervalVychazek(i)
                                    If Not IsNothing(.CasOd) Then
                                        ' Times are written as the service sent them, with no
                                        ' format conversion, unlike the dates above.
                                        Common.ClassFce.Pis_Answer(fw, .CasOd)
                                    Else
                                        ' A missing from time becomes an empty field, so the
                                        ' matching to time keeps its place.
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                    If Not IsNothing(.CasDo) Then
                                        Common.ClassFce.Pis_Answer(fw, .CasDo)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                End With
                            Else
                                ' Pis_Answer_X(fw, 2) takes the place of the two writes above for
                                ' a Nothing element.
                                Common.ClassFce.Pis_Answer_X(fw, 2)
                            End If
                        Next
                        ' The loop starts at the array length and runs to CMaxPocVych inclusive.
                        ' This pads exactly the missing slots, and it does not run when Length is
                        ' 5.
                        For j As Integer = .IntervalVychazek.Length To CMaxPocVych
                            ' Each pass writes one empty interval of two fields. For a one-element
                            ' array, j runs 1 to 4, which is four passes and 8 empty fields.
                            Common.ClassFce.Pis_Answer_X(fw, 2)
                        Next
                    Else
                        ' With seven intervals, indexes 0 to 4 are written and indexes 5 and 6 are
                        ' not, so the block is still 10 interval fields long.
                        For i As Integer = 0 To CMaxPocVych
                            ' The Nothing check is repeated here, so a gap within the first five
                            ' still takes two positions.
                            If Not IsNothing(.IntervalVychazek(i)) Then
                                With .IntervalVychazek(i)
                                    If Not IsNothing(.CasOd) Then
                                        ' The same from/to pair as in the short-array branch, so
                                        ' both branches produce identical field order.
                                        Common.ClassFce.Pis_Answer(fw, .CasOd)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                    If Not IsNothing(.CasDo) Then
                                        Common.ClassFce.Pis_Answer(fw, .CasDo)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                End With
                            Else
                                ' An empty element among the first five is padded exactly as in
                                ' the short-array branch.
                                Common.ClassFce.Pis_Answer_X(fw, 2)
                            End If

                        Next
                    End If

                Else
                    ' No interval array still yields (4 + 1) × 2 = 10 empty fields, keeping the
                    ' block at 12.
                    Common.ClassFce.Pis_Answer_X(fw, (CMaxPocVych + 1) * 2)
                End If
            End With
        End Sub

        ''' <summary>
        ''' Same interval layout as Pis_Vychazky_Answer, plus three flags at the end. That makes 2
        ''' dates + 10 interval fields + 3 flags = 15 fields, matching the Pis_Answer_X(fw, 15)
        ''' padding used when ZmenaVychazek is missing.
        ''' </summary>
        Private Shared Sub Pis_ZmenaVychazek_Answer(ByRef fw As StreamWriter, ByRef zmenaVychazek As DpnVratDetailPripadu.ZmenaVychazekType)
            ' The block is written in the order from date, to date, 10 interval fields, then the
            ' three flags. The Hol record pads it with 15 when ZmenaVychazek is missing.
            With zmenaVychazek
                ' Unlike Pis_Vychazky_Answer, the from date here is optional too, so an
                ' unspecified date gives an empty field rather than going through Platne_Datum.
                If .DatumVychazkyOdSpecified Then
                    ' The from date goes through Platne_Datum only when the service marked it as
                    ' specified. A rejected date is also written empty.
                    If Common.ClassFce.Platne_Datum(.DatumVychazkyOd, False, "") Then
                        Common.ClassFce.Pis_Answer(fw, .DatumVychazkyOd.ToString("dd.MM.yyyy"))
                    Else
                        Common.ClassFce.Pis_Answer(fw, "")
                    End If
                Else
                    Common.ClassFce.Pis_Answer(fw, "")
                End If

                ' The to date follows the same two-step rule as the from date, and is the second
                ' field of the block.
                If .DatumVychazkyDoSpecified Then
                    If Common.ClassFce.Platne_Datum(.DatumVychazkyDo, False, "") Then
                        Common.ClassFce.Pis_Answer(fw, .DatumVychazkyDo.ToString("dd.MM.yyyy"))
                    Else
                        Common.ClassFce.Pis_Answer(fw, "")
                    End If
                Else
                    ' An unspecified to date still takes field two, so the intervals start at
                    ' field three.
                    Common.ClassFce.Pis_Answer(fw, "")
                End If
                ' The interval handling repeats Pis_Vychazky_Answer line for line, so the 10
                ' interval fields sit at positions 3 to 12 of this block too.
                If Not IsNothing(.IntervalVychazek) Then
                    ' Fewer than CMaxPocVych + 1, which is fewer than five elements, takes the
                    ' write-then-pad path.
                    If .IntervalVychazek.Length < CMaxPocVych + 1 Then
                        ' Each present element contributes its from time and its to time, written
                        ' as received.
                        For i As Integer = 0 To .IntervalVychazek.Length - 1
                            If Not IsNothing(.IntervalVychazek(i)) Then
                                With .IntervalVychazek(i)
                                    If Not IsNothing(.CasOd) Then
                                        Common.ClassFce.Pis_Answer(fw, .CasOd)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                    If Not IsNothing(.CasDo) Then
                                        Common.ClassFce.Pis_Answer(fw, .CasDo)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                End With
                            Else
                                ' A Nothing element keeps its two positions through Pis_Answer_X.
                                Common.ClassFce.Pis_Answer_X(fw, 2)
                            End If
                        Next
                        ' Pads the remaining slots. An empty array (Length 0) runs j from 0 to 4,
                        ' five passes and 10 empty fields.
                        For j As Integer = .IntervalVychazek.Length To CMaxPocVych
                            Common.ClassFce.Pis_Answer_X(fw, 2)
                        Next
                    Else
                        ' Arrays of five or more are cut to indexes 0 to 4. Anything past the
                        ' fifth interval is not written.
                        For i As Integer = 0 To CMaxPocVych
                            If Not IsNothing(.IntervalVychazek(i)) Then
                                With .IntervalVychazek(i)
                                    If Not IsNothing(.CasOd) Then
                                        Common.ClassFce.Pis_Answer(fw, .CasOd)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                    If Not IsNothing(.CasDo) Then
                                        Common.ClassFce.Pis_Answer(fw, .CasDo)
                                    Else
                                        Common.ClassFce.Pis_Answer(fw, "")
                                    End If
                                End With
                            Else
                                ' A Nothing element within the first five is padded with two
                                ' empties, as in the short path.
                                Common.ClassFce.Pis_Answer_X(fw, 2)
                            End If

                        Next
                    End If

                Else
                    ' With no interval array, (4 + 1) × 2 = 10 empty fields keep the flags at
                    ' positions 13 to 15.
                    Common.ClassFce.Pis_Answer_X(fw, (CMaxPocVych + 1) * 2)
                End If
                ' These three flags have no Specified member. A and N map to 1 and 0, and any
                ' other value is also written as 0, so the caller cannot tell "no" from an
                ' unexpected value.
                If .PovoleniVychazek = DpnVratDetailPripadu.PriznakType.A Then
                    ' PovoleniVychazek is field 13 of this block.
                    Common.ClassFce.Pis_Answer(fw, "1")
                ElseIf .PovoleniVychazek = DpnVratDetailPripadu.PriznakType.N Then
                    Common.ClassFce.Pis_Answer(fw, "0")
                Else
                    Common.ClassFce.Pis_Answer(fw, "0")
                End If
                ' ZruseniVychazek is field 14, written with the same A-gives-1 rule.
                If .ZruseniVychazek = DpnVratDetailPripadu.PriznakType.A Then
                    Common.ClassFce.Pis_Answer(fw, "1")
                ElseIf .ZruseniVychazek = DpnVratDetailPripadu.PriznakType.N Then
                    Common.ClassFce.Pis_Answer(fw, "0")
                Else
                    Common.ClassFce.Pis_Answer(fw, "0")
                End If
                ' IndividualniVychazky is the last field of the block, field 15.
                If .IndividualniVychazky = DpnVratDetailPripadu.PriznakType.A Then
                    Common.ClassFce.Pis_Answer(fw, "1")
                ElseIf .IndividualniVychazky = DpnVratDetailPripadu.PriznakType.N Then
                    Common.ClassFce.Pis_Answer(fw, "0")
                Else
                    Common.ClassFce.Pis_Answer(fw, "0")
                End If

            End With
        End Sub

        ''' <summary>
        ''' Maps the input structure onto the service request. Optional text fields are copied only
        ''' when Je_Text accepts them and otherwise stay Nothing rather than empty strings. On any
        ''' exception the function writes the error to the answer file and returns Nothing, which
        ''' the caller checks.
        ''' </summary>
        Private Shared Function Fill_IkreDpnVratDetailPripadu(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu) As DpnVratDetailPripadu.IkreDpnVratDetailPripaduType
            ' A fresh request object. Every nested header object is created below, so no member
            ' depends on defaults set elsewhere.
            Dim outIkreDpnVratDetailPripadu As New DpnVratDetailPripadu.IkreDpnVratDetailPripaduType
            'Naplnění hlavičky
            Try
                ' All assignments are inside one Try. A failure at any step discards the partly
                ' built object, and the function returns Nothing instead.
                With outIkreDpnVratDetailPripadu
                    ' Copied without a Je_Text guard, so an empty version string from the input
                    ' file is sent as it is.
                    .verzeSluzby = outDpnVratDetailPripadu.VerzeSluzby
                    ' The header object must exist before its members are set. Each nested With
                    ' below creates its object first for the same reason.
                    .PozadavekHlavicka = New DpnVratDetailPripadu.IkreDpnPozadavekHlavickaType
                    With .PozadavekHlavicka
                        ' The service code is a fixed literal. It does not come from the input,
                        ' and the response header echoes it back in the debug summary.
                        .KodSluzby = "IkreDpnVratDetailPripadu"
                        ' PozadavekInfo is created before its With block so the time, reason,
                        ' description and channel members have an object to live on.
                        .PozadavekInfo = New DpnVratDetailPripadu.PozadavekInfoType
                        With .PozadavekInfo
                            ' The request time is the local time in round-trip ISO 8601 form,
                            ' which includes the UTC offset.
                            .Cas = Now.ToString("o")
                            ' Optional reason text. When Je_Text rejects it the member stays
                            ' Nothing, and no empty string is sent.
                            If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.DuvodUcel) Then
                                .DuvodUcel = outDpnVratDetailPripadu.DuvodUcel
                            End If
                            ' The description follows the same optional rule as DuvodUcel.
                            If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.Popis) Then
                                .Popis = outDpnVratDetailPripadu.Popis
                            End If
                            ' Both input and requested output channel are fixed to B2B, and the
                            ' client type below is fixed to PZS. None of these come from the input
                            ' file.
                            .VstupniKanalId = DpnVratDetailPripadu.KanalIdType.B2B
                            ' The requested output channel is set to the same B2B value as the
                            ' input channel above.
                            .PozadovanyVystupniKanalId = DpnVratDetailPripadu.KanalIdType.B2B
                        End With
                        ' KlientInfo is created before the client type and identifiers are set on
                        ' it.
                        .KlientInfo = New DpnVratDetailPripadu.KlientInfoType
                        With .KlientInfo
                            ' The client type is fixed. The debug summary reads it back from the
                            ' response and maps it to a name.
                            .TypKlienta = DpnVratDetailPripadu.TypKlientaType.PZS
                            ' IcpE is sent twice: as KlientId in the header here, and as Icpe in
                            ' the request data below.
                            If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.IcpE) Then
                                ' The header copy of IcpE. The data copy below applies the same
                                ' Je_Text test to the same value, so the two are set or left unset
                                ' together.
                                .KlientId = outDpnVratDetailPripadu.IcpE
                            End If
                            ' The doctor's name goes into JmenoUzivatele only when Je_Text accepts
                            ' it.
                            If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.PriJmeLek) Then
                                .JmenoUzivatele = outDpnVratDetailPripadu.PriJmeLek
                            End If
                            ' OrganizaceInfo is always created. If all four of its fields fail
                            ' Je_Text, the object exists with every member left Nothing.
                            .OrganizaceInfo = New DpnVratDetailPripadu.KlientInfoTypeOrganizaceInfo
                            With .OrganizaceInfo
                                ' The practice name is copied only when it passes Je_Text.
                                If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.NazOrd) Then
                                    .NazevOrganizace = outDpnVratDetailPripadu.NazOrd
                                End If
                                ' Kontrola_Naplneni has already required eight digits for Ico, at
                                ' least on the sample path. This guard still applies on the VB6
                                ' path, where no check runs.
                                If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.Ico) Then
                                    .ICO = outDpnVratDetailPripadu.Ico
                                End If
                                ' The variable symbol is optional and is not checked anywhere
                                ' before this point.
                                If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.VarSym) Then
                                    .VariabilniSymbol = outDpnVratDetailPripadu.VarSym
                                End If
                                ' The certificate number is sent as text only. It has no link to
                                ' the certificate chosen for the connection.
                                If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.CisCer) Then
                                    .CisloCertifikatu = outDpnVratDetailPripadu.CisCer
                                End If
                            End With
                            ' The data-box identifier belongs to KlientInfo itself, not to
                            ' OrganizaceInfo, which is why it is set after that block closes.
                            If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.IdDatSchr) Then
                                .IdentifikatorDatoveSchranky = outDpnVratDetailPripadu.IdDatSchr
                            End If
                        End With
                    End With
                    ' The request data object is created after the header, so a failure in the
                    ' header leaves it unset.
                    .PozadavekData = New DpnVratDetailPripadu.IkrDpnVratDetailPripaduVstupDataType

                    With .PozadavekData
                        ' The same Je_Text test as for KlientId above, so the request carries IcpE
                        ' in both places or in neither.
                        If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.IcpE) Then
                            .Icpe = outDpnVratDetailPripadu.IcpE
                        End If
                        ' The decision number is the only case-specific value sent. Everything
                        ' else identifies the practice and the doctor.
                        If Common.ClassFce.Je_Text(outDpnVratDetailPripadu.CisloRozh) Then
                            ' If the decision number fails Je_Text, the request goes out with no
                            ' CisloRozhodnuti. Only Kontrola_Naplneni, on the sample path, rejects
                            ' that earlier.
                            .CisloRozhodnuti = outDpnVratDetailPripadu.CisloRozh
                        End If
                    End With

                End With
                ' Reached only when every step above succeeded, so a non-Nothing result is a fully
                ' built request.
                Fill_IkreDpnVratDetailPripadu = outIkreDpnVratDetailPripadu

            Catch ex As Exception
                ' The routine name is passed as the second argument so the answer file shows which
                ' step failed.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnVratDetailPripadu")
                ' Nothing is the failure signal that DpnVratDetailPripadu_CSSZ tests before
                ' calling the service.
                Fill_IkreDpnVratDetailPripadu = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Performs the call and writes Answer.tmp. It runs only after Kontrola_Naplneni has passed
        ''' in the sample path, or after the caller supplied the input file in VB6 mode.
        ''' </summary>
        Private Shared Sub DpnVratDetailPripadu_CSSZ(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu)
            ' The colour stays MistyRose unless the success branch changes it. It is used only
            ' when the debug window is shown, to mark the outcome.
            Dim ColorRtb As Color = Color.MistyRose
            ' Holds the certificate serial number taken from SuklSn before SetCertificate uses it.
            Dim strSn As String = Nothing
            ' Stays Nothing until Fill_IkreDpnVratDetailPripadu returns, and the Nothing check
            ' below depends on that.
            Dim inIkreDpnVratDetailPripadu As DpnVratDetailPripadu.IkreDpnVratDetailPripaduType = Nothing

            ' The parameterless client takes its endpoint and binding from the application
            ' configuration.
            Dim objIkreDpnVratDetailPripadu As New DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1Client
            ' Stays Nothing unless the service call returns. The answer file is opened only after
            ' this and the header parts are checked.
            Dim vyslednaOdpoved As DpnVratDetailPripadu.IkreDpnVratDetailPripaduOdpovedType = Nothing

            ' Sets TLS 1.2 for the whole process, not just this client. Every later HTTPS
            ' connection in the process is affected too.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' The Try covers certificate lookup, request building, the call and writing the
            ' answer. Every failure path ends with a message written through
            ' Zapis_Chyby_do_Answer_TMP.
            Try
                ' The serial number is taken as the input file gave it. Kontrola_Naplneni's
                ' Je_Text test applies only on the sample path.
                strSn = outDpnVratDetailPripadu.SuklSn
                ' The client certificate is looked up by serial number in the current user's
                ' personal store. A missing certificate makes SetCertificate throw, and the Catch
                ' below writes the message to the answer file.
                objIkreDpnVratDetailPripadu.ClientCredentials.ClientCertificate.SetCertificate(
                    StoreLocation.CurrentUser,
                    StoreName.My,
                    X509FindType.FindBySerialNumber,
                    strSn)

                ' Fill_IkreDpnVratDetailPripadu returns Nothing after writing its own error. The
                ' message below is then a second entry for the same failure.
                inIkreDpnVratDetailPripadu = Fill_IkreDpnVratDetailPripadu(outDpnVratDetailPripadu)

                ' The service is called only when the request was built. Otherwise the Else writes
                ' a fill-failure message.
                If Not IsNothing(inIkreDpnVratDetailPripadu) Then
                    ' A synchronous call. Faults and timeouts are not handled separately; they
                    ' reach the Catch at the end as ordinary exceptions.
                    vyslednaOdpoved = objIkreDpnVratDetailPripadu.IkreDpnVratDetailPripadu(inIkreDpnVratDetailPripadu)
                    ' A Nothing response is reported with the same no-answer text as a response
                    ' missing header parts.
                    If Not IsNothing(vyslednaOdpoved) Then
                        ' Inside this With, .OdpovedHlavicka, .AplikacniStatus and .OdpovedData
                        ' refer to the response.
                        With vyslednaOdpoved
                            ' All four header parts must be present before Answer.tmp is opened.
                            ' Otherwise only the "no answer" message is written through
                            ' Zapis_Chyby_do_Answer_TMP.
                            If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso
                            Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                                ' Answer.tmp is overwritten, not appended. It is written in the
                                ' system ANSI code page (Encoding.Default), so the caller must
                                ' read it with the same code page.
                                Using fw As StreamWriter = New StreamWriter(Common.ClassDekl.GCestaTemp & "Answer.tmp", False, Encoding.Default)
                                    ' Case data is written only when both the transport status and
                                    ' the application status are OK. A VAROVANI application status
                                    ' therefore goes to Pis_Chyba_Answer, and the caller gets the
                                    ' warning text instead of case data.
                                    If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratDetailPripadu.StatusKodType.OK And
                                   .AplikacniStatus.VysledekKod = DpnVratDetailPripadu.AplikacniStatusKodType.OK Then
                                        ' NOERRORS is the first field on the success path. On the
                                        ' error path Pis_Chyba_Answer writes the routine name
                                        ' there instead, so the caller can branch on this first
                                        ' field.
                                        Common.ClassFce.Pis_Answer(fw, "NOERRORS")
                                        ' OdpovedData is the only source of case data. Everything
                                        ' up to the AktivniIcpe flag is written from it.
                                        If Not IsNothing(.OdpovedData) Then
                                            ' Field order from here is detail block, four filing
                                            ' lists, four zero counts, then the active-IČPE flag.
                                            ' With no filings this is 1 + 74 + 4 + 4 + 1 = 84
                                            ' fields counting NOERRORS.
                                            With .OdpovedData
                                                ' The -1 marker in the Else stands for the whole
                                                ' detail block, so the caller must test field two
                                                ' before reading the detail positions.
                                                If Not IsNothing(.DetailPripaduDpn) Then
                                                    ' The case detail block is 74 fields: decision
                                                    ' number 1, Ossz 2, insured person 6, residence
                                                    ' address 11, phone 1, employment 11 and incapacity
                                                    ' 42. Each missing sub-object is padded with the
                                                    ' same number of empty fields so later positions do
                                                    ' not shift.
                                                    With .DetailPripaduDpn
                                                        ' Field two of the answer is the decision number as
                                                        ' returned by the service, written without a Je_Text
                                                        ' check.
                                                        Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)
                                                        ' Ossz takes two fields, its code then its name, or
                                                        ' two empty fields when absent.
                                                        If Not IsNothing(.Ossz) Then
                                                            With .Ossz
                                                                Common.ClassFce.Pis_Answer(fw, .Kod)
                                                                Common.ClassFce.Pis_Answer(fw, .Nazev)
                                                            End With
                                                        Else
                                                            Common.ClassFce.Pis_Answer_X(fw, 2)
                                                        End If
                                                        ' The insured person block is six fields in the
                                                        ' order Item, first name, surname, title before,
                                                        ' title after, birth date.
                                                        If Not IsNothing(.Pojistenec) Then
                                                            With .Pojistenec
                                                                ' Item comes first here but fourth in the filing
                                                                ' person blocks, so the two layouts cannot share a
                                                                ' reader.
                                                                Common.ClassFce.Pis_Answer(fw, .Item)
                                                                Common.ClassFce.Pis_Answer(fw, .Jmeno)
                                                                Common.ClassFce.Pis_Answer(fw, .Prijmeni)
                                                                Common.ClassFce.Pis_Answer(fw, .TitulPred)
                                                                Common.ClassFce.Pis_Answer(fw, .TitulZa)
                                                                ' The birth date has no Specified member.
                                                                ' Platne_Datum alone decides whether it is written
                                                                ' or left empty.
                                                                If Common.ClassFce.Platne_Datum(.DatumNarozeni, False, "") Then
                                                                    Common.ClassFce.Pis_Answer(fw, .DatumNarozeni.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If
                                                            End With
                                                        Else
                                                            ' The six positions are Item, first name, surname,
                                                            ' the two titles and birth date.
                                                            Common.ClassFce.Pis_Answer_X(fw, 6)
                                                        End If

                                                        ' The residence address keeps eleven fields in a
                                                        ' fixed order, from street down to the address type
                                                        ' name.
                                                        If Not IsNothing(.AdresaPobytu) Then
                                                            With .AdresaPobytu
                                                                Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                Common.ClassFce.Pis_Answer(fw, .CisloDomu)
                                                                Common.ClassFce.Pis_Answer(fw, .NazevCastiObce)
                                                                Common.ClassFce.Pis_Answer(fw, .NazevMestskeCasti)
                                                                Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                Common.ClassFce.Pis_Answer(fw, .NazevStatu)
                                                                Common.ClassFce.Pis_Answer(fw, .NazevTypuAdresy)
                                                            End With
                                                        Else
                                                            ' The eleven padded positions match the eleven
                                                            ' AdresaPobytu fields written above.
                                                            Common.ClassFce.Pis_Answer_X(fw, 11)
                                                        End If

                                                        ' The contact block is a single phone field, and a
                                                        ' missing Kontakt yields one empty field in its
                                                        ' place.
                                                        If Not IsNothing(.Kontakt) Then
                                                            With .Kontakt
                                                                Common.ClassFce.Pis_Answer(fw, .Telefon)
                                                            End With
                                                        Else
                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                        End If
                                                        ' The employment block is the four employer fields
                                                        ' followed by the seven-field employer address.
                                                        If Not IsNothing(.Zamestnani) Then
                                                            With .Zamestnani
                                                                Common.ClassFce.Pis_Answer(fw, .IdZamestnani)
                                                                Common.ClassFce.Pis_Answer(fw, .Nazev)
                                                                Common.ClassFce.Pis_Answer(fw, .VariabilniSymbol)
                                                                Common.ClassFce.Pis_Answer(fw, .Profese)
                                                                ' The employer address has seven fields, four fewer
                                                                ' than the residence address above. It has Dodatek
                                                                ' but no house number, district or state name
                                                                ' fields.
                                                                If Not IsNothing(.Adresa) Then
                                                                    With .Adresa
                                                                        Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                        Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                        Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                        Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                        Common.ClassFce.Pis_Answer(fw, .Dodatek)
                                                                        Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                        Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                    End With
                                                                Else
                                                                    ' Only the address is padded here. The four employer
                                                                    ' fields above have already been written.
                                                                    Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                End If
                                                            End With
                                                        Else
                                                            ' The eleven positions are the four employment
                                                            ' fields plus the seven employer-address fields. The
                                                            ' address alone pads with 7 when the employer exists
                                                            ' but has no address.
                                                            Common.ClassFce.Pis_Answer_X(fw, 11)
                                                        End If

                                                        ' The incapacity block is 42 fields: five dates,
                                                        ' four doctors of 5 fields each (issued, confirmed,
                                                        ' decided, current), the diagnosis 1, the four
                                                        ' detail flags and the 12-field leave block. 5 + 20
                                                        ' + 1 + 4 + 12 = 42, matching the padding below.
                                                        If Not IsNothing(.PracovniNeschopnost) Then
                                                            ' Inside this With, the dates, doctors, diagnosis,
                                                            ' detail flags and leave block all come from the
                                                            ' incapacity object.
                                                            With .PracovniNeschopnost
                                                                ' The issue date has no Specified member and is the
                                                                ' first field of the 42-field incapacity block.
                                                                If Common.ClassFce.Platne_Datum(.DatumVystaveni, False, "") Then
                                                                    Common.ClassFce.Pis_Answer(fw, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If

                                                                ' The end, confirmation and to dates are optional.
                                                                ' Unspecified and invalid dates both give an empty
                                                                ' field, so position is kept either way.
                                                                If .DatumVystaveniUkonceniSpecified Then
                                                                    ' Both the Specified flag and Platne_Datum must
                                                                    ' accept the end date before it is formatted.
                                                                    If Common.ClassFce.Platne_Datum(.DatumVystaveniUkonceni, False, "") Then
                                                                        Common.ClassFce.Pis_Answer(fw, .DatumVystaveniUkonceni.ToString("dd.MM.yyyy"))
                                                                    Else
                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                    End If
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If
                                                                ' The confirmation date is field three of the
                                                                ' incapacity block.
                                                                If .DatumPotvrzeniTrvaniSpecified Then
                                                                    If Common.ClassFce.Platne_Datum(.DatumPotvrzeniTrvani, False, "") Then
                                                                        Common.ClassFce.Pis_Answer(fw, .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                                    Else
                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                    End If
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If
                                                                ' The start of incapacity has no Specified member,
                                                                ' like the issue date, and is field four.
                                                                If Common.ClassFce.Platne_Datum(.DatumNeschopenOd, False, "") Then
                                                                    Common.ClassFce.Pis_Answer(fw, .DatumNeschopenOd.ToString("dd.MM.yyyy"))
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If

                                                                ' The end of incapacity is field five, the last date
                                                                ' before the four doctors.
                                                                If .DatumNeschopenDoSpecified Then
                                                                    If Common.ClassFce.Platne_Datum(.DatumNeschopenDo, False, "") Then
                                                                        Common.ClassFce.Pis_Answer(fw, .DatumNeschopenDo.ToString("dd.MM.yyyy"))
                                                                    Else
                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                    End If
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If

                                                                ' Each doctor block is five fields in the order
                                                                ' NazevPzs, IcoPzs, IczPzs, Icpe, JmenoLekare. The
                                                                ' same order is used for every doctor in this class.
                                                                If Not IsNothing(.LekarVystavil) Then
                                                                    With .LekarVystavil
                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                    End With
                                                                Else
                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                End If
                                                                ' The confirming doctor follows the issuing doctor
                                                                ' and takes fields 11 to 15 of the incapacity block.
                                                                If Not IsNothing(.LekarPotvrdil) Then
                                                                    With .LekarPotvrdil
                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                    End With
                                                                Else
                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                End If
                                                                ' The deciding doctor takes fields 16 to 20.
                                                                If Not IsNothing(.LekarRozhodl) Then
                                                                    With .LekarRozhodl
                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                    End With
                                                                Else
                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                End If


                                                                ' The current doctor takes fields 21 to 25, the last
                                                                ' doctor before the diagnosis.
                                                                If Not IsNothing(.LekarAktualni) Then
                                                                    With .LekarAktualni
                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                    End With
                                                                Else
                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                End If
                                                                ' The diagnosis is field 26. Unlike in the filing
                                                                ' records, it is written only when Je_Text accepts
                                                                ' it.
                                                                If Common.ClassFce.Je_Text(.KodDiagnozy) Then
                                                                    Common.ClassFce.Pis_Answer(fw, .KodDiagnozy)
                                                                Else
                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                End If
                                                                ' The detail object supplies four fields: the
                                                                ' illness kind and three accident flags.
                                                                If Not IsNothing(.UpresneniNeschopnosti) Then
                                                                    With .UpresneniNeschopnosti
                                                                        ' The illness kind is written as the literal URZ or
                                                                        ' NEM. Any other value gives an empty field.
                                                                        If Not IsNothing(.KodDruhuNemoci) Then
                                                                            If .KodDruhuNemoci = DpnVratDetailPripadu.KodDruhuNemociType.URZ Then
                                                                                Common.ClassFce.Pis_Answer(fw, "URZ")
                                                                            ElseIf .KodDruhuNemoci = DpnVratDetailPripadu.KodDruhuNemociType.NEM Then
                                                                                Common.ClassFce.Pis_Answer(fw, "NEM")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' For flags that carry a Specified member, an
                                                                        ' unspecified value is written as an empty field,
                                                                        ' not as 0. The caller can therefore tell "not
                                                                        ' stated" from "no" here, unlike with the unguarded
                                                                        ' flags.
                                                                        If .PracovniUrazSpecified Then
                                                                            ' The work-injury flag is written as 1 or 0 only
                                                                            ' when specified.
                                                                            If .PracovniUraz = DpnVratDetailPripadu.PriznakType.A Then
                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                            ElseIf .PracovniUraz = DpnVratDetailPripadu.PriznakType.N Then
                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The injury-by-another-person flag follows the same
                                                                        ' Specified rule.
                                                                        If .UrazJinaOsobaSpecified Then
                                                                            If .UrazJinaOsoba = DpnVratDetailPripadu.PriznakType.A Then
                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                            ElseIf .UrazJinaOsoba = DpnVratDetailPripadu.PriznakType.N Then
                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The alcohol or drugs flag is the last of the four
                                                                        ' detail fields.
                                                                        If .AlkoholOmamneLatkySpecified Then
                                                                            If .AlkoholOmamneLatky = DpnVratDetailPripadu.PriznakType.A Then
                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                            ElseIf .AlkoholOmamneLatky = DpnVratDetailPripadu.PriznakType.N Then
                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                    End With
                                                                Else
                                                                    ' The four positions are the illness kind and the
                                                                    ' three accident-related flags.
                                                                    Common.ClassFce.Pis_Answer_X(fw, 4)
                                                                End If

                                                                ' The leave block finishes the incapacity block at
                                                                ' fields 31 to 42, 12 fields either way.
                                                                If Not IsNothing(.Vychazky) Then
                                                                    Pis_Vychazky_Answer(fw, .Vychazky)
                                                                Else
                                                                    Common.ClassFce.Pis_Answer_X(fw, 12)
                                                                End If

                                                            End With
                                                        Else
                                                            ' Without an incapacity object, 42 empty fields keep
                                                            ' the detail block at 74.
                                                            Common.ClassFce.Pis_Answer_X(fw, 42)
                                                        End If
                                                    End With
                                                Else
                                                    ' Here -1 stands alone in place of the whole
                                                    ' 74-field detail block. It is a single field, not
                                                    ' padding, so the caller must test for it before
                                                    ' reading detail positions.
                                                    Common.ClassFce.Pis_Answer(fw, "-1")
                                                End If

                                                ' After the detail come four filing lists: Rdpn1,
                                                ' Rdpn3, Ptdpn and Hol, in that order. Each list is
                                                ' a count field followed by that many fixed-size
                                                ' records. A missing or empty list writes only the
                                                ' count 0.
                                                If Not IsNothing(.NezpracovanaPodani) Then
                                                    ' Inside this With, the four Podani arrays are read
                                                    ' in a fixed order, and each is written as its own
                                                    ' count-prefixed list.
                                                    With .NezpracovanaPodani
                                                        ' A Nothing array and an empty array both end up as
                                                        ' the single field 0 through the two Else branches
                                                        ' below.
                                                        If Not IsNothing(.PodaniRdpn1) Then
                                                            ' MyCInt is applied to the array length before the
                                                            ' comparison, so only a positive length starts the
                                                            ' records.
                                                            If Common.ClassFce.MyCInt(.PodaniRdpn1.Length) > 0 Then
                                                                ' The count is written before the records because
                                                                ' the records have no terminator. The caller reads
                                                                ' exactly this many fixed-size records.
                                                                Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.PodaniRdpn1.Length, True))
                                                                ' Records are written back to back with no
                                                                ' separator. A reader locates record n by skipping n
                                                                ' × 51 fields.
                                                                For i As Integer = 0 To .PodaniRdpn1.Length - 1
                                                                    ' Each Rdpn1 record is 51 fields: office code,
                                                                    ' insurance administrator, decision number and
                                                                    ' correction flag (4), person 5, address 7,
                                                                    ' employment 11 and incapacity 24.
                                                                    With .PodaniRdpn1(i)
                                                                        ' The office code is the first field of every filing
                                                                        ' record, and is empty when Je_Text rejects it.
                                                                        If Common.ClassFce.Je_Text(.KodSSZ) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .KodSSZ)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The administrator is written as a three-digit code
                                                                        ' when it is one of the six listed values.
                                                                        If Not IsNothing(.SpravcePojisteni) Then
                                                                            ' Only the listed administrator codes are written as
                                                                            ' their numbers. Any other value gives an empty
                                                                            ' field.
                                                                            If .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item101 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "101")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item102 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "102")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item103 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "103")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item104 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "104")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item105 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "105")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item199 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "199")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The decision number in a filing is checked with
                                                                        ' Je_Text, unlike the detail block's decision
                                                                        ' number.
                                                                        If Common.ClassFce.Je_Text(.CisloRozhodnuti) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The correction flag is unguarded: A gives 1, and
                                                                        ' anything else gives 0.
                                                                        If .OpravnePodani = DpnVratDetailPripadu.PriznakType.A Then
                                                                            Common.ClassFce.Pis_Answer(fw, "1")
                                                                        ElseIf .OpravnePodani = DpnVratDetailPripadu.PriznakType.N Then
                                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                                        End If
                                                                        ' In filings the person block is 5 fields: first
                                                                        ' name, surname, one title, Item and phone. This
                                                                        ' differs from the 6-field person in the case
                                                                        ' detail.
                                                                        If Not IsNothing(.Pojistenec) Then
                                                                            ' Field order here is first name, surname, title,
                                                                            ' Item, phone.
                                                                            With .Pojistenec
                                                                                Common.ClassFce.Pis_Answer(fw, .Jmeno)
                                                                                Common.ClassFce.Pis_Answer(fw, .Prijmeni)
                                                                                Common.ClassFce.Pis_Answer(fw, .Titul)
                                                                                Common.ClassFce.Pis_Answer(fw, .Item)
                                                                                ' The phone lives in a nested Kontakt object. A
                                                                                ' missing Kontakt still takes the fifth position.
                                                                                If Not IsNothing(.Kontakt) Then
                                                                                    With .Kontakt
                                                                                        Common.ClassFce.Pis_Answer(fw, .Telefon)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                        End If
                                                                        ' The filing residence address is seven fields, the
                                                                        ' same layout as the employer address, not the
                                                                        ' eleven-field address of the detail block.
                                                                        If Not IsNothing(.AdresaMistaPobytu) Then
                                                                            With .AdresaMistaPobytu
                                                                                Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                                Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                                Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                                Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                                Common.ClassFce.Pis_Answer(fw, .Dodatek)
                                                                                Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                                Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                        End If
                                                                        ' The employment block matches the detail block's
                                                                        ' eleven-field layout.
                                                                        If Not IsNothing(.Zamestnani) Then
                                                                            With .Zamestnani
                                                                                Common.ClassFce.Pis_Answer(fw, .IdZamestnani)
                                                                                Common.ClassFce.Pis_Answer(fw, .Nazev)
                                                                                Common.ClassFce.Pis_Answer(fw, .VariabilniSymbol)
                                                                                Common.ClassFce.Pis_Answer(fw, .Profese)
                                                                                If Not IsNothing(.Adresa) Then
                                                                                    With .Adresa
                                                                                        Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                                        Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                                        Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Dodatek)
                                                                                        Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                                        Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            ' Eleven empties cover the four employer fields and
                                                                            ' the seven address fields.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 11)
                                                                        End If

                                                                        ' The Rdpn1 incapacity block is 24 fields: two
                                                                        ' dates, the diagnosis, the issuing doctor 5, the
                                                                        ' four flags and the 12-field leave block.
                                                                        If Not IsNothing(.PracovniNeschopnost) Then
                                                                            ' Inside this With the incapacity object belongs to
                                                                            ' the Rdpn1 filing, not to the case detail.
                                                                            With .PracovniNeschopnost
                                                                                ' The value must pass both Je_Text and Platne_Datum,
                                                                                ' and each failure gives an empty first field.
                                                                                If Common.ClassFce.Je_Text(.DatumVystaveni) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumVystaveni, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The start date follows the same double test and is
                                                                                ' field two of the 24-field block.
                                                                                If Common.ClassFce.Je_Text(.DatumNeschopenOd) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumNeschopenOd, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumNeschopenOd.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The diagnosis is written as received, without the
                                                                                ' Je_Text check used in the case detail.
                                                                                Common.ClassFce.Pis_Answer(fw, .KodDiagnozy)
                                                                                ' The issuing doctor is fields 4 to 8 of the Rdpn1
                                                                                ' incapacity block.
                                                                                If Not IsNothing(.LekarVystavil) Then
                                                                                    With .LekarVystavil
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                                End If

                                                                                ' The four detail fields are fields 9 to 12, using
                                                                                ' the same Specified rules as the detail block.
                                                                                If Not IsNothing(.UpresneniNeschopnosti) Then
                                                                                    With .UpresneniNeschopnosti
                                                                                        If Not IsNothing(.KodDruhuNemoci) Then
                                                                                            ' The illness kind mapping is identical to the one
                                                                                            ' in the case detail.
                                                                                            If .KodDruhuNemoci = DpnVratDetailPripadu.KodDruhuNemociType.URZ Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "URZ")
                                                                                            ElseIf .KodDruhuNemoci = DpnVratDetailPripadu.KodDruhuNemociType.NEM Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "NEM")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                        ' Unspecified flags give empty fields here as well,
                                                                                        ' so "not stated" stays distinct from 0.
                                                                                        If .PracovniUrazSpecified Then
                                                                                            If .PracovniUraz = DpnVratDetailPripadu.PriznakType.A Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                                            ElseIf .PracovniUraz = DpnVratDetailPripadu.PriznakType.N Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                        If .UrazJinaOsobaSpecified Then
                                                                                            If .UrazJinaOsoba = DpnVratDetailPripadu.PriznakType.A Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                                            ElseIf .UrazJinaOsoba = DpnVratDetailPripadu.PriznakType.N Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                        If .AlkoholOmamneLatkySpecified Then
                                                                                            If .AlkoholOmamneLatky = DpnVratDetailPripadu.PriznakType.A Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                                            ElseIf .AlkoholOmamneLatky = DpnVratDetailPripadu.PriznakType.N Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 4)
                                                                                End If
                                                                                ' The leave block is fields 13 to 24, written by the
                                                                                ' same helper the case detail uses.
                                                                                If Not IsNothing(.Vychazky) Then
                                                                                    Pis_Vychazky_Answer(fw, .Vychazky)
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 12)
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            ' Twenty-four empties stand in for a missing Rdpn1
                                                                            ' incapacity object.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 24)
                                                                        End If
                                                                    End With
                                                                Next
                                                            Else
                                                                ' A present but empty Rdpn1 array writes just its
                                                                ' zero count.
                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                            End If
                                                        Else
                                                            ' A missing Rdpn1 array also writes 0, so the Rdpn3
                                                            ' count is always the next field after this list.
                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                        End If
                                                        ' Rdpn3 follows Rdpn1 directly. Its count field
                                                        ' comes right after the last Rdpn1 record, or after
                                                        ' the Rdpn1 zero.
                                                        If Not IsNothing(.PodaniRdpn3) Then
                                                            ' The same positive-length test as Rdpn1. An empty
                                                            ' array falls to the Else and writes 0.
                                                            If Common.ClassFce.MyCInt(.PodaniRdpn3.Length) > 0 Then
                                                                ' The count tells the reader how many 47-field
                                                                ' records to take.
                                                                Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.PodaniRdpn3.Length, True))
                                                                For i As Integer = 0 To .PodaniRdpn3.Length - 1
                                                                    ' Each Rdpn3 record is 47 fields. It shares the
                                                                    ' first 27 fields with Rdpn1 and ends with a
                                                                    ' 20-field incapacity block.
                                                                    With .PodaniRdpn3(i)
                                                                        ' The first four fields repeat the Rdpn1 layout:
                                                                        ' office code, administrator, decision number,
                                                                        ' correction flag.
                                                                        If Common.ClassFce.Je_Text(.KodSSZ) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .KodSSZ)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The administrator mapping is the same six codes,
                                                                        ' with an empty field for anything else.
                                                                        If Not IsNothing(.SpravcePojisteni) Then
                                                                            If .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item101 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "101")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item102 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "102")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item103 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "103")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item104 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "104")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item105 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "105")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item199 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "199")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The decision number is written only when Je_Text
                                                                        ' accepts it.
                                                                        If Common.ClassFce.Je_Text(.CisloRozhodnuti) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The correction flag uses the unguarded A-gives-1
                                                                        ' rule.
                                                                        If .OpravnePodani = DpnVratDetailPripadu.PriznakType.A Then
                                                                            Common.ClassFce.Pis_Answer(fw, "1")
                                                                        ElseIf .OpravnePodani = DpnVratDetailPripadu.PriznakType.N Then
                                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                                        End If
                                                                        ' The five-field person block matches the Rdpn1
                                                                        ' person block.
                                                                        If Not IsNothing(.Pojistenec) Then
                                                                            With .Pojistenec
                                                                                Common.ClassFce.Pis_Answer(fw, .Jmeno)
                                                                                Common.ClassFce.Pis_Answer(fw, .Prijmeni)
                                                                                Common.ClassFce.Pis_Answer(fw, .Titul)
                                                                                Common.ClassFce.Pis_Answer(fw, .Item)
                                                                                If Not IsNothing(.Kontakt) Then
                                                                                    With .Kontakt
                                                                                        Common.ClassFce.Pis_Answer(fw, .Telefon)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                        End If
                                                                        ' The seven-field residence address, as in Rdpn1.
                                                                        If Not IsNothing(.AdresaMistaPobytu) Then
                                                                            With .AdresaMistaPobytu
                                                                                Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                                Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                                Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                                Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                                Common.ClassFce.Pis_Answer(fw, .Dodatek)
                                                                                Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                                Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                        End If

                                                                        ' The eleven-field employment block, as in Rdpn1.
                                                                        If Not IsNothing(.Zamestnani) Then
                                                                            With .Zamestnani
                                                                                Common.ClassFce.Pis_Answer(fw, .IdZamestnani)
                                                                                Common.ClassFce.Pis_Answer(fw, .Nazev)
                                                                                Common.ClassFce.Pis_Answer(fw, .VariabilniSymbol)
                                                                                Common.ClassFce.Pis_Answer(fw, .Profese)
                                                                                If Not IsNothing(.Adresa) Then
                                                                                    With .Adresa
                                                                                        Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                                        Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                                        Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Dodatek)
                                                                                        Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                                        Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 11)
                                                                        End If
                                                                        If Not IsNothing(.PracovniNeschopnost) Then
                                                                            ' The Rdpn3 incapacity block is 20 fields: two
                                                                            ' dates, diagnosis, issuing doctor 5, four flags,
                                                                            ' end date, to date, final diagnosis and the
                                                                            ' deciding doctor 5. It has no leave block, unlike
                                                                            ' Rdpn1.
                                                                            With .PracovniNeschopnost
                                                                                ' The issue date is field one of the 20-field
                                                                                ' incapacity block, tested with Je_Text then
                                                                                ' Platne_Datum.
                                                                                If Common.ClassFce.Je_Text(.DatumVystaveni) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumVystaveni, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The start of incapacity is field two.
                                                                                If Common.ClassFce.Je_Text(.DatumNeschopenOd) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumNeschopenOd, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumNeschopenOd.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The diagnosis is written as received, without a
                                                                                ' Je_Text guard, and is field three.
                                                                                Common.ClassFce.Pis_Answer(fw, .KodDiagnozy)
                                                                                ' The issuing doctor takes fields 4 to 8.
                                                                                If Not IsNothing(.LekarVystavil) Then
                                                                                    With .LekarVystavil
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                                End If

                                                                                ' The detail flags are fields 9 to 12. A missing
                                                                                ' detail object is padded with four empties.
                                                                                If Not IsNothing(.UpresneniNeschopnosti) Then
                                                                                    With .UpresneniNeschopnosti
                                                                                        If Not IsNothing(.KodDruhuNemoci) Then
                                                                                            If .KodDruhuNemoci = DpnVratDetailPripadu.KodDruhuNemociType.URZ Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "URZ")
                                                                                            ElseIf .KodDruhuNemoci = DpnVratDetailPripadu.KodDruhuNemociType.NEM Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "NEM")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                        If .PracovniUrazSpecified Then
                                                                                            If .PracovniUraz = DpnVratDetailPripadu.PriznakType.A Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                                            ElseIf .PracovniUraz = DpnVratDetailPripadu.PriznakType.N Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                        If .UrazJinaOsobaSpecified Then
                                                                                            If .UrazJinaOsoba = DpnVratDetailPripadu.PriznakType.A Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                                            ElseIf .UrazJinaOsoba = DpnVratDetailPripadu.PriznakType.N Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                        If .AlkoholOmamneLatkySpecified Then
                                                                                            If .AlkoholOmamneLatky = DpnVratDetailPripadu.PriznakType.A Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "1")
                                                                                            ElseIf .AlkoholOmamneLatky = DpnVratDetailPripadu.PriznakType.N Then
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            Else
                                                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                                                            End If
                                                                                        Else
                                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                                        End If
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 4)
                                                                                End If
                                                                                ' The end date is field 13. Fields 13 to 20 are what
                                                                                ' Rdpn3 has in place of Rdpn1's leave block.
                                                                                If Common.ClassFce.Je_Text(.DatumVystaveniUkonceni) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumVystaveniUkonceni, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumVystaveniUkonceni.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The to date is field 14.
                                                                                If Common.ClassFce.Je_Text(.DatumNeschopenDo) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumNeschopenDo, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumNeschopenDo.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The final diagnosis is field 15, written as
                                                                                ' received.
                                                                                Common.ClassFce.Pis_Answer(fw, .KodKonecneDiagnozy)
                                                                                ' The deciding doctor takes the last five fields, 16
                                                                                ' to 20.
                                                                                If Not IsNothing(.LekarRozhodl) Then
                                                                                    With .LekarRozhodl
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            ' Twenty empty fields keep a record with no
                                                                            ' incapacity object at 47 fields.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 20)
                                                                        End If
                                                                    End With
                                                                Next
                                                            Else
                                                                ' An empty Rdpn3 array writes only the count 0.
                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                            End If
                                                        Else
                                                            ' A missing Rdpn3 array also writes 0, keeping the
                                                            ' Ptdpn count in place.
                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                        End If
                                                        ' Ptdpn is the third list. Its count follows the
                                                        ' Rdpn3 list.
                                                        If Not IsNothing(.PodaniPtdpn) Then
                                                            If Common.ClassFce.MyCInt(.PodaniPtdpn.Length) > 0 Then
                                                                ' The count precedes the 15-field records.
                                                                Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.PodaniPtdpn.Length, True))
                                                                For i As Integer = 0 To .PodaniPtdpn.Length - 1
                                                                    ' Each Ptdpn record is 15 fields: office code,
                                                                    ' administrator and decision number 3, person 5 and
                                                                    ' a 7-field incapacity block. It has no correction
                                                                    ' flag, address or employment.
                                                                    With .PodaniPtdpn(i)
                                                                        ' The office code opens each Ptdpn record.
                                                                        If Common.ClassFce.Je_Text(.KodSSZ) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .KodSSZ)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The same six administrator codes, with an empty
                                                                        ' field otherwise.
                                                                        If Not IsNothing(.SpravcePojisteni) Then
                                                                            If .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item101 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "101")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item102 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "102")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item103 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "103")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item104 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "104")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item105 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "105")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item199 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "199")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The decision number is the third and last header
                                                                        ' field, since Ptdpn has no correction flag.
                                                                        If Common.ClassFce.Je_Text(.CisloRozhodnuti) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If

                                                                        ' The same five-field person block as the other
                                                                        ' filings.
                                                                        If Not IsNothing(.Pojistenec) Then
                                                                            With .Pojistenec
                                                                                Common.ClassFce.Pis_Answer(fw, .Jmeno)
                                                                                Common.ClassFce.Pis_Answer(fw, .Prijmeni)
                                                                                Common.ClassFce.Pis_Answer(fw, .Titul)
                                                                                Common.ClassFce.Pis_Answer(fw, .Item)
                                                                                If Not IsNothing(.Kontakt) Then
                                                                                    With .Kontakt
                                                                                        Common.ClassFce.Pis_Answer(fw, .Telefon)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                        End If
                                                                        ' The seven positions are the issued date, the "to
                                                                        ' day" date and the confirming doctor 5.
                                                                        If Not IsNothing(.PracovniNeschopnost) Then
                                                                            ' The Ptdpn incapacity object supplies only two
                                                                            ' dates and a doctor.
                                                                            With .PracovniNeschopnost
                                                                                ' The issue date takes position one of the
                                                                                ' seven-field block.
                                                                                If Common.ClassFce.Je_Text(.DatumVystaveni) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumVystaveni, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumVystaveni.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The second date comes from DatumVystaveniKeDni, a
                                                                                ' member that appears only in this record type.
                                                                                If Common.ClassFce.Je_Text(.DatumVystaveniKeDni) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumVystaveniKeDni, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumVystaveniKeDni.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The confirming doctor closes the record, the five
                                                                                ' fields after the two dates.
                                                                                If Not IsNothing(.LekarPotvrdil) Then
                                                                                    With .LekarPotvrdil
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            ' Seven empties keep a record with no incapacity
                                                                            ' object at 15 fields.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                        End If
                                                                    End With
                                                                Next
                                                            Else
                                                                ' An empty Ptdpn array writes just 0.
                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                            End If
                                                        Else
                                                            ' A missing Ptdpn array writes 0, keeping the Hol
                                                            ' count next.
                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                        End If
                                                        ' Hol is the fourth and last real list before the
                                                        ' four fixed zero counts.
                                                        If Not IsNothing(.PodaniHol) Then
                                                            If Common.ClassFce.MyCInt(.PodaniHol.Length) > 0 Then
                                                                ' The count precedes the 52-field records.
                                                                Common.ClassFce.Pis_Answer(fw, Common.ClassFce.MyStr(.PodaniHol.Length, True))
                                                                For i As Integer = 0 To .PodaniHol.Length - 1
                                                                    ' Each Hol record is 52 fields: 3 header fields,
                                                                    ' person 5, issuing doctor 5, residence change 9,
                                                                    ' diagnosis change 2, regime breach 2, hand-over 2,
                                                                    ' take-over 7, leave change 15 and hospitalisation
                                                                    ' 2. It has no correction flag.
                                                                    With .PodaniHol(i)
                                                                        ' The office code opens each Hol record.
                                                                        If Common.ClassFce.Je_Text(.KodSSZ) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .KodSSZ)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The same administrator mapping as the other
                                                                        ' filings.
                                                                        If Not IsNothing(.SpravcePojisteni) Then
                                                                            If .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item101 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "101")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item102 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "102")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item103 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "103")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item104 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "104")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item105 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "105")
                                                                            ElseIf .SpravcePojisteni = DpnVratDetailPripadu.SpravcePojisteniType.Item199 Then
                                                                                Common.ClassFce.Pis_Answer(fw, "199")
                                                                            Else
                                                                                Common.ClassFce.Pis_Answer(fw, "")
                                                                            End If
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The decision number is the third header field.
                                                                        If Common.ClassFce.Je_Text(.CisloRozhodnuti) Then
                                                                            Common.ClassFce.Pis_Answer(fw, .CisloRozhodnuti)
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer(fw, "")
                                                                        End If
                                                                        ' The person block is five fields, as in the other
                                                                        ' filings.
                                                                        If Not IsNothing(.Pojistenec) Then
                                                                            With .Pojistenec
                                                                                Common.ClassFce.Pis_Answer(fw, .Jmeno)
                                                                                Common.ClassFce.Pis_Answer(fw, .Prijmeni)
                                                                                Common.ClassFce.Pis_Answer(fw, .Titul)
                                                                                Common.ClassFce.Pis_Answer(fw, .Item)
                                                                                If Not IsNothing(.Kontakt) Then
                                                                                    With .Kontakt
                                                                                        Common.ClassFce.Pis_Answer(fw, .Telefon)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                        End If
                                                                        ' Unlike the other filings, the issuing doctor here
                                                                        ' sits directly on the record, not inside an
                                                                        ' incapacity object.
                                                                        If Not IsNothing(.LekarVystavil) Then
                                                                            With .LekarVystavil
                                                                                Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                                Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                                Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                                Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                                Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                        End If
                                                                        ' The residence change writes the seven address
                                                                        ' fields first, then its two validity dates.
                                                                        If Not IsNothing(.ZmenaMistaPobytu) Then
                                                                            With .ZmenaMistaPobytu
                                                                                Common.ClassFce.Pis_Answer(fw, .Ulice)
                                                                                Common.ClassFce.Pis_Answer(fw, .CisloPopisne)
                                                                                Common.ClassFce.Pis_Answer(fw, .CisloOrientacni)
                                                                                Common.ClassFce.Pis_Answer(fw, .NazevObce)
                                                                                Common.ClassFce.Pis_Answer(fw, .Dodatek)
                                                                                Common.ClassFce.Pis_Answer(fw, .PostovniSmerovaciCislo)
                                                                                Common.ClassFce.Pis_Answer(fw, .KodStatu)
                                                                                ' The residence change carries 7 address fields plus
                                                                                ' two validity dates, giving the 9 padded positions
                                                                                ' below.
                                                                                If .PlatnostOdSpecified Then
                                                                                    If Common.ClassFce.Platne_Datum(.PlatnostOd, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .PlatnostOd.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The validity end date is the ninth and last field
                                                                                ' of the residence change.
                                                                                If .PlatnostDoSpecified Then
                                                                                    If Common.ClassFce.Platne_Datum(.PlatnostDo, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .PlatnostDo.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 9)
                                                                        End If
                                                                        ' The diagnosis change is two fields: the change
                                                                        ' date and the new diagnosis code.
                                                                        If Not IsNothing(.ZmenaDiagnozy) Then
                                                                            With .ZmenaDiagnozy
                                                                                ' The change date needs both Je_Text and
                                                                                ' Platne_Datum to be written.
                                                                                If Common.ClassFce.Je_Text(.DatumZmeny) Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumZmeny, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumZmeny.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The code is written as received, with no Je_Text
                                                                                ' check.
                                                                                Common.ClassFce.Pis_Answer(fw, .KodDiagnozy)
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 2)
                                                                        End If
                                                                        ' The regime-breach block is a flag followed by the
                                                                        ' note text.
                                                                        If Not IsNothing(.PoruseniLecebnehoRezimu) Then
                                                                            With .PoruseniLecebnehoRezimu
                                                                                ' Same mapping as the other unguarded flags: A gives
                                                                                ' 1, and N or anything else gives 0.
                                                                                If .PoruseniLecebnehoRezimu = DpnVratDetailPripadu.PriznakType.A Then
                                                                                    Common.ClassFce.Pis_Answer(fw, "1")
                                                                                ElseIf .PoruseniLecebnehoRezimu = DpnVratDetailPripadu.PriznakType.N Then
                                                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                                                End If
                                                                                ' The note is written as received, as the second
                                                                                ' field of the breach block.
                                                                                Common.ClassFce.Pis_Answer(fw, .PoznamkaPoruseniRezimu)
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 2)
                                                                        End If
                                                                        ' The hand-over block is two fields: flag and change
                                                                        ' date.
                                                                        If Not IsNothing(.PredaniDoPece) Then
                                                                            With .PredaniDoPece
                                                                                ' The flag uses the unguarded mapping: A gives 1,
                                                                                ' otherwise 0.
                                                                                If .PredaniDoPece = DpnVratDetailPripadu.PriznakType.A Then
                                                                                    Common.ClassFce.Pis_Answer(fw, "1")
                                                                                ElseIf .PredaniDoPece = DpnVratDetailPripadu.PriznakType.N Then
                                                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                                                End If
                                                                                ' The hand-over and take-over blocks each carry
                                                                                ' their own optional change date. Unspecified dates
                                                                                ' are written empty.
                                                                                If .DatumZmenySpecified Then
                                                                                    ' An unspecified or rejected change date gives the
                                                                                    ' empty second field.
                                                                                    If Common.ClassFce.Platne_Datum(.DatumZmeny, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumZmeny.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            Common.ClassFce.Pis_Answer_X(fw, 2)
                                                                        End If
                                                                        ' The take-over block is the flag, the change date
                                                                        ' and the handing-over doctor 5, giving 7 positions.
                                                                        If Not IsNothing(.PrevzetiDoPece) Then
                                                                            ' Inside this With, the take-over flag, its date and
                                                                            ' LekarPredal come from the take-over object.
                                                                            With .PrevzetiDoPece
                                                                                ' The take-over flag is the first of its seven
                                                                                ' fields.
                                                                                If .PrevzetiDoPece = DpnVratDetailPripadu.PriznakType.A Then
                                                                                    Common.ClassFce.Pis_Answer(fw, "1")
                                                                                ElseIf .PrevzetiDoPece = DpnVratDetailPripadu.PriznakType.N Then
                                                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "0")
                                                                                End If
                                                                                If .DatumZmenySpecified Then
                                                                                    If Common.ClassFce.Platne_Datum(.DatumZmeny, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .DatumZmeny.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The handing-over doctor is the last five fields of
                                                                                ' the take-over block.
                                                                                If Not IsNothing(.LekarPredal) Then
                                                                                    With .LekarPredal
                                                                                        Common.ClassFce.Pis_Answer(fw, .NazevPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IcoPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .IczPzs)
                                                                                        Common.ClassFce.Pis_Answer(fw, .Icpe)
                                                                                        Common.ClassFce.Pis_Answer(fw, .JmenoLekare)
                                                                                    End With
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer_X(fw, 5)
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            ' Seven empties stand in for a missing take-over
                                                                            ' block.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 7)
                                                                        End If
                                                                        If Not IsNothing(.ZmenaVychazek) Then
                                                                            ' The leave-change block is always 15 fields whether
                                                                            ' present or padded.
                                                                            Pis_ZmenaVychazek_Answer(fw, .ZmenaVychazek)
                                                                        Else
                                                                            ' Fifteen empties match the two dates, 10 interval
                                                                            ' fields and three flags that the helper writes.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 15)
                                                                        End If
                                                                        ' The hospitalisation change closes the Hol record
                                                                        ' with two date fields.
                                                                        If Not IsNothing(.ZmenaHospitalizace) Then
                                                                            With .ZmenaHospitalizace
                                                                                ' The from date is tested with Je_Text and
                                                                                ' Platne_Datum. There is no Specified member for it.
                                                                                If Common.ClassFce.Je_Text(.HospitalizaceOd) Then
                                                                                    If Common.ClassFce.Platne_Datum(.HospitalizaceOd, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .HospitalizaceOd.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                                ' The to date uses its Specified member instead of
                                                                                ' Je_Text.
                                                                                If .HospitalizaceDoSpecified Then
                                                                                    If Common.ClassFce.Platne_Datum(.HospitalizaceDo, False, "") Then
                                                                                        Common.ClassFce.Pis_Answer(fw, .HospitalizaceDo.ToString("dd.MM.yyyy"))
                                                                                    Else
                                                                                        Common.ClassFce.Pis_Answer(fw, "")
                                                                                    End If
                                                                                Else
                                                                                    Common.ClassFce.Pis_Answer(fw, "")
                                                                                End If
                                                                            End With
                                                                        Else
                                                                            ' Two empties keep a record with no hospitalisation
                                                                            ' change at 52 fields.
                                                                            Common.ClassFce.Pis_Answer_X(fw, 2)
                                                                        End If
                                                                    End With
                                                                Next
                                                            Else
                                                                ' An empty Hol array writes only its count 0.
                                                                Common.ClassFce.Pis_Answer(fw, "0")
                                                            End If
                                                        Else
                                                            ' A missing Hol array writes 0, so the four trailing
                                                            ' zero counts follow at a fixed distance.
                                                            Common.ClassFce.Pis_Answer(fw, "0")
                                                        End If
                                                        ' Four more list counts always follow and are
                                                        ' written as 0. The debug summary shows the same
                                                        ' four counts as "0". The caller's layout expects
                                                        ' these four fields after the Hol list.
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                        ' The second of the four zero counts, labelled
                                                        ' "Pocet Zolusou" in the debug summary.
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                        ' The third zero count, labelled "Pocet Zuspvy" in
                                                        ' the debug summary.
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                        ' The fourth zero count, labelled "Pocet Zpnpus". It
                                                        ' is the last field written inside
                                                        ' NezpracovanaPodani.
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                    End With
                                                Else
                                                    ' Without NezpracovanaPodani, a single -1 replaces
                                                    ' all four filing lists and the four trailing zero
                                                    ' counts.
                                                    Common.ClassFce.Pis_Answer(fw, "-1")
                                                End If

                                                ' The last field is the active-IČPE flag: 1 for A, 0
                                                ' otherwise, and -1 when the service did not state
                                                ' it. The -1 is distinct from 0.
                                                If .AktivniIcpeSpecified Then
                                                    ' A gives 1. Both N and any other specified value
                                                    ' give 0.
                                                    If .AktivniIcpe = DpnVratDetailPripadu.PriznakType.A Then
                                                        Common.ClassFce.Pis_Answer(fw, "1")
                                                    ElseIf .AktivniIcpe = DpnVratDetailPripadu.PriznakType.N Then
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                    Else
                                                        ' A specified but unrecognised value is written as
                                                        ' 0, the same as N.
                                                        Common.ClassFce.Pis_Answer(fw, "0")
                                                    End If
                                                Else
                                                    ' The -1 is written only when the service did not
                                                    ' specify the flag at all.
                                                    Common.ClassFce.Pis_Answer(fw, "-1")
                                                End If
                                            End With
                                        Else
                                            ' OdpovedData missing on a success status still leaves
                                            ' NOERRORS as the first field, followed only by this
                                            ' marker.
                                            Common.ClassFce.Pis_Answer(fw, "NENIDETAILPRIPADU")
                                        End If

                                        ' The debug window turns white only after a fully written
                                        ' success answer. Error answers and exceptions leave it
                                        ' MistyRose.
                                        ColorRtb = Color.White
                                    Else
                                        'pojede to chybou:
                                        Pis_Chyba_Answer("DpnVratDetailPripadu_CSSZ", vyslednaOdpoved, fw)
                                    End If
                                    ' Closing here flushes the finished answer before the debug
                                    ' window is built. The end of the Using then disposes the
                                    ' already closed writer.
                                    fw.Close()
                                End Using

                                ' The answer file is complete and closed by this point, so showing
                                ' the debug window does not hold back what the caller reads.
                                If Common.GlobalParams.HlaAll Then
                                    ' The summary is built only when HlaAll is set, so normal runs
                                    ' skip all of this text work.
                                    Dim pStr As String = ""
                                    ' The status section comes first. pStr is passed ByRef so the
                                    ' helper appends to it.
                                    Pis_Vysledky_FrmRtb(pStr, vyslednaOdpoved)
                                    ' A second heading separates the echoed request values from
                                    ' the status lines.
                                    pStr &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbNewLine
                                    ' The remaining lines are built through RtbStr, which returns
                                    ' the extended string, so every call is reassigned to pStr.
                                    pStr = Common.ClassFce.RtbStr(pStr, "Kód služby ADR", vyslednaOdpoved.OdpovedHlavicka.KodSluzby)
                                    If Not IsNothing(vyslednaOdpoved.OdpovedHlavicka.PozadavekInfo) Then
                                        ' The request time shown is the value the service echoes
                                        ' back in the response header, not the local Now used when
                                        ' sending.
                                        pStr = Common.ClassFce.RtbStr(pStr, "Čas odeslání ADR", vyslednaOdpoved.OdpovedHlavicka.PozadavekInfo.Cas)
                                        ' The channel values are passed as enum values. The labels
                                        ' carry their own hint for reading them.
                                        pStr = Common.ClassFce.RtbStr(pStr, "Vstup.kanál(6=B2B)", vyslednaOdpoved.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        pStr = Common.ClassFce.RtbStr(pStr, "Výstup.kanál(6=B2B)", vyslednaOdpoved.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    ' The client type line is added only when the response echoes
                                    ' KlientInfo.
                                    If Not IsNothing(vyslednaOdpoved.OdpovedHlavicka.KlientInfo) Then pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta(4=PZS)", vyslednaOdpoved.OdpovedHlavicka.KlientInfo.TypKlienta)
                                    ' CertSn is only displayed here. The certificate used for the
                                    ' connection is the one found by SuklSn.
                                    pStr = Common.ClassFce.RtbStr(pStr, "Číslo Q cert", outDpnVratDetailPripadu.CertSn)
                                    ' SuklSn is the serial number used in SetCertificate, shown
                                    ' next to CertSn for comparison.
                                    pStr = Common.ClassFce.RtbStr(pStr, "Číslo SÚKL cert", outDpnVratDetailPripadu.SuklSn)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Verze služby", outDpnVratDetailPripadu.VerzeSluzby)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Důvod/účel", outDpnVratDetailPripadu.DuvodUcel)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Popis", outDpnVratDetailPripadu.Popis)
                                    pStr = Common.ClassFce.RtbStr(pStr, "IČPE", outDpnVratDetailPripadu.IcpE)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Příjmení lékaře", outDpnVratDetailPripadu.PriJmeLek)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Název ordinace", outDpnVratDetailPripadu.NazOrd)
                                    pStr = Common.ClassFce.RtbStr(pStr, "IČO", outDpnVratDetailPripadu.Ico)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Var. symbol", outDpnVratDetailPripadu.VarSym)
                                    pStr = Common.ClassFce.RtbStr(pStr, "Číslo certifikátu", outDpnVratDetailPripadu.CisCer)
                                    pStr = Common.ClassFce.RtbStr(pStr, "ID datové schránky", outDpnVratDetailPripadu.IdDatSchr)

                                    ' The decision number shown is the input value, not the one
                                    ' returned in the detail block.
                                    pStr = Common.ClassFce.RtbStr(pStr, "Číslo rozhodnutí", outDpnVratDetailPripadu.CisloRozh)

                                    ' Heading for the values read back from OdpovedData.
                                    pStr &= "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbNewLine

                                    With vyslednaOdpoved
                                        ' Without OdpovedData, one "Nothing" line replaces the
                                        ' whole returned-values section.
                                        If Not IsNothing(.OdpovedData) Then
                                            With .OdpovedData
                                                If Not IsNothing(.DetailPripaduDpn) Then
                                                    ' The detail block is reported only as present or
                                                    ' absent. Its fields go to the answer file, not to
                                                    ' this window.
                                                    pStr = Common.ClassFce.RtbStr(pStr, "DetailPripaduDpn:", "JE DETAIL")
                                                Else
                                                    pStr = Common.ClassFce.RtbStr(pStr, "DetailPripaduDpn:", "Nothing")
                                                End If
                                                If Not IsNothing(.NezpracovanaPodani) Then
                                                    With .NezpracovanaPodani
                                                        If Not IsNothing(.PodaniRdpn1) Then
                                                            ' Each list count shows the array length, and "0"
                                                            ' when the array is Nothing, matching the count
                                                            ' fields in the answer file.
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Rdpn1:", .PodaniRdpn1.Length.ToString)
                                                        Else
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Rdpn1:", "0")
                                                        End If
                                                        If Not IsNothing(.PodaniRdpn3) Then
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Rdpn3:", .PodaniRdpn3.Length.ToString)
                                                        Else
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Rdpn3:", "0")
                                                        End If
                                                        If Not IsNothing(.PodaniPtdpn) Then
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Ptdpn:", .PodaniPtdpn.Length.ToString)
                                                        Else
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Ptdpn:", "0")
                                                        End If
                                                        If Not IsNothing(.PodaniHol) Then
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Hol:", .PodaniHol.Length.ToString)
                                                        Else
                                                            pStr = Common.ClassFce.RtbStr(pStr, "Pocet Hol:", "0")
                                                        End If
                                                        ' These four labels show the same fixed zeros that
                                                        ' the answer file writes after the Hol list.
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Pocet Zolusu:", "0")
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Pocet Zolusou:", "0")
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Pocet Zuspvy:", "0")
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Pocet Zpnpus:", "0")
                                                    End With
                                                Else
                                                    pStr = Common.ClassFce.RtbStr(pStr, "NezpracovanaPodani:", "Nothing")
                                                End If

                                                ' The flag is shown as ANO or NE, not as the 1, 0 or
                                                ' -1 written to the file.
                                                If .AktivniIcpeSpecified Then
                                                    ' Matches the answer file except that an unstated
                                                    ' flag shows as NE here, while the file writes -1.
                                                    If .AktivniIcpe = DpnVratDetailPripadu.PriznakType.A Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "AktivniIcpe:", "ANO")
                                                    ElseIf .AktivniIcpe = DpnVratDetailPripadu.PriznakType.N Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "AktivniIcpe:", "NE")
                                                    Else
                                                        pStr = Common.ClassFce.RtbStr(pStr, "AktivniIcpe:", "NE")
                                                    End If
                                                Else
                                                    ' An unspecified flag shows as NE here, while the
                                                    ' answer file writes -1 for it.
                                                    pStr = Common.ClassFce.RtbStr(pStr, "AktivniIcpe:", "NE")
                                                End If
                                            End With
                                        Else
                                            ' This line is written in place of the entire
                                            ' OdpovedData section.
                                            pStr = Common.ClassFce.RtbStr(pStr, "OdpovedData:", "Nothing")
                                        End If
                                        pStr &= "  -------------------------------------------------" & vbNewLine
                                        ' The service version shown is the one in the response,
                                        ' which may be compared against the input value shown
                                        ' above.
                                        pStr = Common.ClassFce.RtbStr(pStr, "Verze služby", .verzeSluzby)
                                        With .OdpovedHlavicka
                                            ' JednotneEvidencniCislo comes from the response
                                            ' header.
                                            pStr = Common.ClassFce.RtbStr(pStr, "JEČ", .JednotneEvidencniCislo)
                                            pStr = Common.ClassFce.RtbStr(pStr, "Kód služby", .KodSluzby)
                                            ' Client details are listed only when the response
                                            ' echoes KlientInfo.
                                            If Not IsNothing(.KlientInfo) Then
                                                With .KlientInfo
                                                    pStr = Common.ClassFce.RtbStr(pStr, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                                    pStr = Common.ClassFce.RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele)
                                                    pStr = Common.ClassFce.RtbStr(pStr, "Klient ID", .KlientId)
                                                    With .OrganizaceInfo
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Číslo certifikátu", .CisloCertifikatu)
                                                        pStr = Common.ClassFce.RtbStr(pStr, "IČO", .ICO)
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Název organizace", .NazevOrganizace)
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Variabilní symbol", .VariabilniSymbol)
                                                    End With
                                                    ' Each known client type is shown by its enum name,
                                                    ' and "???" marks any other value.
                                                    If .TypKlienta = DpnVratDetailPripadu.TypKlientaType.FO Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta", "FO")
                                                    ElseIf .TypKlienta = DpnVratDetailPripadu.TypKlientaType.OSVC Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta", "OSVC")
                                                    ElseIf .TypKlienta = DpnVratDetailPripadu.TypKlientaType.OVM Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta", "OVM")
                                                    ElseIf .TypKlienta = DpnVratDetailPripadu.TypKlientaType.PO Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta", "PO")
                                                    ElseIf .TypKlienta = DpnVratDetailPripadu.TypKlientaType.PZS Then
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta", "PZS")
                                                    Else
                                                        pStr = Common.ClassFce.RtbStr(pStr, "Typ klienta", "???")
                                                    End If
                                                End With
                                            End If
                                            ' The response identifiers and time come from
                                            ' OdpovedInfo, which was checked for Nothing before
                                            ' the answer file was opened.
                                            With .OdpovedInfo
                                                ' The response time is shown in local day-first form
                                                ' with seconds.
                                                pStr = Common.ClassFce.RtbStr(pStr, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                                ' The response and request IDs can be used to match
                                                ' this call with the service's records.
                                                pStr = Common.ClassFce.RtbStr(pStr, "Odpověd ID", .OdpovedId)
                                                pStr = Common.ClassFce.RtbStr(pStr, "Požadavek ID", .PozadavekId)
                                            End With
                                        End With
                                    End With
                                    ' The window is shown after the answer file is closed,
                                    ' coloured MistyRose or White depending on the branch taken
                                    ' above.
                                    Common.ClassFce.ShowFormRtbTest("vrať detail případu ...", pStr, ColorRtb)

                                End If

                            Else
                                ' A response missing any header part is reported with the same
                                ' text as no response at all.
                                Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratDetailPripadu_CSSZ")
                            End If
                        End With
                    Else
                        ' Reached when the service call returned Nothing.
                        Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratDetailPripadu_CSSZ")
                    End If
                Else
                    ' Fill_IkreDpnVratDetailPripadu has already written its own exception text
                    ' before this message is added.
                    Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratDetailPripadu.", "DpnVratDetailPripadu_CSSZ")
                End If

            Catch ex As Exception
                ' Exceptions are both logged through NLog and written to the answer file, so the
                ' caller sees a message even when the service call throws.
                Logger.Error(ex)
                ' The routine name identifies this method as the source of the message in the
                ' answer file.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratDetailPripadu_CSSZ")
            Finally
                ' Cleanup runs on every path, including early failures before the call, so the
                ' client is always closed or aborted.
                Try
                    ' Close on a faulted WCF channel throws, so a faulted client is aborted
                    ' instead.
                    If objIkreDpnVratDetailPripadu.State = CommunicationState.Faulted Then
                        objIkreDpnVratDetailPripadu.Abort()
                    Else
                        ' A normal Close lets the channel shut down gracefully.
                        objIkreDpnVratDetailPripadu.Close()
                    End If
                Catch
                    ' If Close itself throws, Abort still releases the channel, and the exception
                    ' is not passed on.
                    objIkreDpnVratDetailPripadu.Abort()
                End Try
            End Try
        End Sub

        ''' <summary>
        ''' Resets every input field to an empty string so the sample fill starts from a known
        ''' state.
        ''' </summary>
        Private Shared Sub Vynulovani_DpnVratDetailPripadu(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu)
            ' Resetting to empty strings rather than Nothing gives Je_Text and Len a defined value
            ' for fields that Hlavicka_Dpn does not fill.
            outDpnVratDetailPripadu.CertSn = ""
            outDpnVratDetailPripadu.SuklSn = ""
            outDpnVratDetailPripadu.VerzeSluzby = ""
            outDpnVratDetailPripadu.DuvodUcel = ""
            outDpnVratDetailPripadu.Popis = ""
            outDpnVratDetailPripadu.IcpE = ""
            outDpnVratDetailPripadu.PriJmeLek = ""
            outDpnVratDetailPripadu.NazOrd = ""
            outDpnVratDetailPripadu.Ico = ""
            outDpnVratDetailPripadu.VarSym = ""
            outDpnVratDetailPripadu.CisCer = ""
            outDpnVratDetailPripadu.IdDatSchr = ""
            ' The decision number is reset too, and the sample fill then sets it again.
            outDpnVratDetailPripadu.CisloRozh = ""
        End Sub

        ''' <summary>
        ''' Builds sample input when the program is not driven from VB6. Hlavicka_Dpn supplies the
        ''' practice header values, and a False result aborts the run.
        ''' </summary>
        Private Shared Function Vzorove_Naplneni_DpnVratDetailPripadu(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu) As Boolean
            ' Any exception turns into a False result, so Generace_DpnVratDetailPripadu stops
            ' before checking or writing the file.
            Try
                ' The reset runs first, so fields not set below, such as CertSn, DuvodUcel and
                ' CisCer, end up as empty strings.
                Vynulovani_DpnVratDetailPripadu(outDpnVratDetailPripadu)
                ' Popis is set before Hlavicka_Dpn runs and is not among its arguments, so it
                ' keeps this text.
                outDpnVratDetailPripadu.Popis = "QuadeDex;Medical;10.20/2025"

                With outDpnVratDetailPripadu
                    ' Hlavicka_Dpn receives eight struct fields and an empty string. A False
                    ' result leaves the decision number empty and ends the sample path.
                    If Common.ClassFce.Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, .PriJmeLek, .VerzeSluzby, .VarSym, .IdDatSchr, "") Then
                        ' Only the last of these assignments takes effect. The earlier decision
                        ' numbers are overwritten immediately.
                        .CisloRozh = "951969032004020002"
                        .CisloRozh = "199773392005262004"
                        .CisloRozh = "952093836001049717"
                        .CisloRozh = "102609902001025063"
                        .CisloRozh = "107067292009300052"
                        ' True lets Generace_DpnVratDetailPripadu go on to check and write the
                        ' sample input.
                        Return True
                    Else
                        ' Only False is returned here. This method writes nothing to the answer
                        ' file on this path.
                        Return False
                    End If

                End With
            Catch ex As Exception
                ' The exception text is shown in a message box only in debug mode. Otherwise it is
                ' lost, and only the False result remains.
                If Common.GlobalParams.HlaAll Then
                    MsgBox(ex.Message)
                End If
                ' False stops the run, and no input file is written.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Checks the input before the call. The first failed rule returns False, and the Finally
        ''' writes its single message to the answer file. VarSym, CisCer, IdDatSchr, DuvodUcel,
        ''' Popis and CertSn are not checked.
        ''' </summary>
        Private Shared Function Kontrola_Naplneni_DpnVratDetailPripadu(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu) As Boolean
            ' mStr holds the single message the Finally writes, and only the last assignment
            ' before Return counts.
            Dim mStr As String = ""

            ' Each rule returns at its first failure, so the answer file never lists more than one
            ' problem per run.
            Try
                With outDpnVratDetailPripadu

                    ' The certificate serial number is checked first, since the connection cannot
                    ' be set up without it.
                    If Not Common.ClassFce.Je_Text(.SuklSn) Then
                        mStr = "Schází sériové číslo SÚKL certifikátu."
                        Return False
                    End If
                    ' The version must be present. Its content is not checked beyond Je_Text.
                    If Not Common.ClassFce.Je_Text(.VerzeSluzby) Then
                        mStr = "Schází číslo verze skužby. (1.0.0)"
                        Return False
                    End If
                    ' IČPE and IČO must be exactly 8 digits. Vsechno_Cislice and the length test
                    ' are both evaluated, and Len of Nothing is 0, so an unset value fails here
                    ' without throwing.
                    If Not (Common.ClassFce.Vsechno_Cislice(.IcpE) And Len(.IcpE) = 8) Then
                        ' For example, IcpE "1234567" has seven characters, so Len is 7, the test
                        ' fails, and this message is written.
                        mStr = "Chybně zadaný kód IČPE (8 číslic)."
                        Return False
                    End If
                    ' The doctor's name is required because it is sent as JmenoUzivatele.
                    If Not Common.ClassFce.Je_Text(.PriJmeLek) Then
                        mStr = "Schází příjmení a jméno lékaře."
                        Return False
                    End If
                    ' The practice name is required, although Fill_IkreDpnVratDetailPripadu treats
                    ' it as optional.
                    If Not Common.ClassFce.Je_Text(.NazOrd) Then
                        mStr = "Schází název organizace."
                        Return False
                    End If
                    ' The same eight-digit rule as IcpE, with both parts of the And evaluated.
                    If Not (Common.ClassFce.Vsechno_Cislice(.Ico) And Len(.Ico) = 8) Then
                        mStr = "Schází nebo chybně zadané IČO (8 číslic)."
                        Return False
                    End If
                    ' The decision number is normalised by MyStr before Test_CislaRozhodnuti. The
                    ' allowed forms are stated in the message below.
                    If Not Common.ClassFce.Test_CislaRozhodnuti(Common.ClassFce.MyStr(.CisloRozh, True)) Then
                        ' This is the last rule, so only a decision number that passes
                        ' Test_CislaRozhodnuti lets the function return True.
                        mStr = "Chybně zadané číslo rozhodnutí (18 číslic nebo 1 písmeno E-Z vyjma K + 7 číslic)."
                        Return False
                    End If
                End With

                ' True leaves mStr empty, so the Finally writes nothing.
                Return True

            Catch ex As Exception
                ' An exception's text replaces any message, and the Finally writes it.
                mStr = ex.Message
                Return False

            Finally
                ' The Finally also runs on the early Return False paths, so every failed rule is
                ' written. On success mStr stays empty and nothing is written.
                If Common.ClassFce.Je_Text(mStr) Then
                    ' The method name is passed as the source, so the caller can tell a validation
                    ' failure from a service failure.
                    Common.ClassFce.Zapis_Chyby_do_Answer_TMP(mStr, "Kontrola_Naplneni_DpnVratDetailPripadu")
                End If
            End Try
        End Function

        ''' <summary>
        ''' Writes the thirteen input fields one per line. Nacteni_DpnVratDetailPripadu reads them
        ''' back in exactly this order, so any change must be made in both places and in the caller
        ''' that writes this file in VB6 mode.
        ''' </summary>
        Private Shared Function Zapis_DpnVratDetailPripadu_do_TMP(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu) As Boolean
            ' A write failure returns False, so Generace_DpnVratDetailPripadu stops and the
            ' service is not called.
            Try
                ' False for append means the file is replaced each run. Encoding.Default matches
                ' the encoding Nacteni_DpnVratDetailPripadu reads with.
                Using fw As StreamWriter = New StreamWriter(Common.ClassDekl.GCestaTemp & "DpnVratDetailPripadu.tmp", False, Encoding.Default)
                    With outDpnVratDetailPripadu
                        ' CertSn is line one. Its position must match both the reader and the VB6
                        ' writer.
                        fw.WriteLine(.CertSn)
                        fw.WriteLine(.SuklSn)
                        fw.WriteLine(.VerzeSluzby)
                        fw.WriteLine(.DuvodUcel)
                        fw.WriteLine(.Popis)
                        fw.WriteLine(.IcpE)
                        fw.WriteLine(.PriJmeLek)
                        fw.WriteLine(.NazOrd)
                        fw.WriteLine(.Ico)
                        fw.WriteLine(.VarSym)
                        fw.WriteLine(.CisCer)
                        fw.WriteLine(.IdDatSchr)
                        ' The decision number is line thirteen, the last line read back.
                        fw.WriteLine(.CisloRozh)
                    End With
                    ' The writer is closed before Return, so the reader opening the file next
                    ' finds it complete.
                    fw.Close()
                End Using
                Return True

            Catch ex As Exception
                ' The exception text is written to the answer file and the run stops at Generace.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnVratDetailPripadu_do_TMP")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads the thirteen lines in the order Zapis_DpnVratDetailPripadu_do_TMP writes them. A
        ''' shorter file leaves the remaining fields at their current values instead of failing. On
        ''' an exception it writes the message to the answer file and returns False.
        ''' </summary>
        Private Shared Function Nacteni_DpnVratDetailPripadu(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu) As Boolean
            ' A missing or unreadable file is reported through the answer file, and the service is
            ' not called.
            Try
                ' The same Encoding.Default is used as in Zapis_DpnVratDetailPripadu_do_TMP, so
                ' text round-trips unchanged.
                Using fr As StreamReader = New StreamReader(Common.ClassDekl.GCestaTemp & "DpnVratDetailPripadu.tmp", System.Text.Encoding.Default)
                    With outDpnVratDetailPripadu
                        ' Peek returns -1 at end of file. A file with only five lines fills CertSn
                        ' to Popis and leaves the rest unchanged.
                        If fr.Peek >= 0 Then .CertSn = fr.ReadLine()
                        If fr.Peek >= 0 Then .SuklSn = fr.ReadLine()
                        If fr.Peek >= 0 Then .VerzeSluzby = fr.ReadLine()
                        If fr.Peek >= 0 Then .DuvodUcel = fr.ReadLine()
                        If fr.Peek >= 0 Then .Popis = fr.ReadLine()
                        If fr.Peek >= 0 Then .IcpE = fr.ReadLine()
                        If fr.Peek >= 0 Then .PriJmeLek = fr.ReadLine()
                        If fr.Peek >= 0 Then .NazOrd = fr.ReadLine()
                        If fr.Peek >= 0 Then .Ico = fr.ReadLine()
                        If fr.Peek >= 0 Then .VarSym = fr.ReadLine()
                        If fr.Peek >= 0 Then .CisCer = fr.ReadLine()
                        If fr.Peek >= 0 Then .IdDatSchr = fr.ReadLine()
                        ' In VB6 mode the struct starts fresh, so a file ending before this line
                        ' leaves CisloRozh as Nothing.
                        If fr.Peek >= 0 Then .CisloRozh = fr.ReadLine()

                    End With
                    ' Closing before Return releases the file, so the next run can overwrite it.
                    fr.Close()
                End Using
                ' True even for a short file. Missing lines are not treated as an error here.
                Return True

            Catch ex As Exception
                ' The read failure is reported through the answer file, and the service is not
                ' called.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnVratDetailPripadu")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' In VB6 mode the calling program has already written DpnVratDetailPripadu.tmp, so nothing
        ''' is generated. Otherwise sample data is built, checked and written to that same file.
        ''' Both modes then read the input back from the file.
        ''' </summary>
        Private Shared Function Generace_DpnVratDetailPripadu(ByRef outDpnVratDetailPripadu As TypDpnVratDetailPripadu) As Boolean
            ' Any exception from the steps below is written to the answer file and ends the run.
            Try
                'Pouze v režimu v b6
                If Common.GlobalParams.ZVb6 Then Return True

                'V režimu v b6c
                If Vzorove_Naplneni_DpnVratDetailPripadu(outDpnVratDetailPripadu) Then
                    ' Validation runs only on the sample path. In VB6 mode the early Return skips
                    ' Kontrola_Naplneni entirely.
                    If Kontrola_Naplneni_DpnVratDetailPripadu(outDpnVratDetailPripadu) Then
                        ' The checked sample is written to the same file the VB6 caller would
                        ' provide, so both modes read input the same way.
                        If Zapis_DpnVratDetailPripadu_do_TMP(outDpnVratDetailPripadu) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                ' The routine name identifies a generation failure in the answer file.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnVratDetailPripadu")
                Return False
            End Try
        End Function

        '--------------------------------------------------------------------------------------------------------------------------------------
        Public Shared Sub Dpn_VratDetailPripadu()

            ' An outer Try ensures that any exception reaches the answer file, since Answer.tmp is
            ' the only channel back to the caller.
            Try
                ' A new structure starts with every field Nothing. In VB6 mode nothing resets
                ' them, so unread fields remain Nothing.
                Dim outDpnVratDetailPripadu As New TypDpnVratDetailPripadu
                ' Answer.tmp is deleted first so a stale answer from an earlier run can never be
                ' read as this run's result. If it cannot be deleted, the request is not sent.
                If Common.ClassFce.File_Kill(Common.ClassDekl.GCestaTemp & "Answer.tmp") Then
                    ' A False result stops here with no further message. Any message comes from
                    ' the step that failed.
                    If Generace_DpnVratDetailPripadu(outDpnVratDetailPripadu) Then
                        ' The input file is checked here, after generation, because in VB6 mode
                        ' only the caller creates it.
                        If Common.ClassFce.File_Exists(Common.ClassDekl.GCestaTemp & "DpnVratDetailPripadu.tmp") Then
                            ' In VB6 mode the values reach the service unchecked, since
                            ' Kontrola_Naplneni never runs on that path.
                            If Nacteni_DpnVratDetailPripadu(outDpnVratDetailPripadu) Then
                                ' The service call is the last step, and it writes Answer.tmp on
                                ' every path it takes.
                                DpnVratDetailPripadu_CSSZ(outDpnVratDetailPripadu)
                            End If
                        Else
                            ' In VB6 mode this means the caller did not write the input file
                            ' before starting the run.
                            Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratDetailPripadu.tmp' !", "DpnVratDetailPripadu")
                        End If
                    End If
                Else
                    ' The request is skipped because a stale answer could not be removed.
                    Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "DpnVratDetailPripadu")
                End If

            Catch ex As Exception
                ' Any other exception is written to the answer file under this method's name.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratDetailPripadu")
            End Try
        End Sub


    End Class
End Namespace
