' Queries a web service for a list of records, either by decision number or by Rc, and writes the
' result to Answer.tmp as one value per line for another program to read. Np_VratNeukoncene is the
' only public entry. It checks connectivity, deletes the old answer and, unless ZVb6 is set, fills
' a sample request and saves it to NpVratNeukoncene.tmp. It then reads that file back and
' validates it before Send_Np_VratNeukoncene builds and sends the request with a client
' certificate. Errors at every step go to the answer file through Zapis_Chyby_do_Answer_TMP. When
' HlaAll is set, a diagnostic window is also built, and its background is the shared
' _rtfBackColor, which only the answer writer sets.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.Text

Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports NLog

Imports MelvoVan.Extensions
Imports MelvoVan.NpVratNeukonceneNp
Imports MelvoVan.Np.ClassNpVratNeukoncene.TypHlavickaNp
Imports MelvoVan.Np.ClassNpVratNeukoncene.TypNpVratNeukoncene


Namespace Np
    ''' <summary>
    ''' Every member is Shared and holds no per-call state except _rtfBackColor. Callers use
    ''' Np_VratNeukoncene and the two nested structures.
    ''' </summary>
    Public Class ClassNpVratNeukoncene

        ''' <summary>
        ''' Used only by the catch in Send_Np_VratNeukoncene. Every other failure is reported
        ''' through the answer file or a message box instead.
        ''' </summary>
        Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()
        ''' <summary>
        ''' Background of the diagnostic window. It starts MistyRose and turns White once at least
        ''' one case has been written. Each answer write sets it back to MistyRose first.
        ''' </summary>
        Private Shared _rtfBackColor As Color = Color.MistyRose

#Region "Pomocné funkce"

        ''' <summary>
        ''' Maps the service type string, parsed with MyCInt, to the service code sent in the
        ''' request header. The same code titles the diagnostic window. "1" gives the
        ''' decision-number service, "2" the Rc service, and any other value gives an empty code.
        ''' </summary>
        Private Shared Function Dej_KodSluzbyNp(ByVal typSluzby As String) As String

            Select Case MyCInt(typSluzby)
                Case 1 : Return "IkreNpVratNeukonceneNpDleCislaRozhodnuti"
                Case 2 : Return "IkreNpVratNeukonceneNpDleRc"
                Case Else
                    Return ""
            End Select

        End Function

        ''' <summary>
        ''' Writes the error form of the answer. The first line is the caller name passed in typNp,
        ''' followed by one line per status error detail and then the first application status
        ''' detail. The ByRef parameters are only read here. Any exception appends its message as
        ''' the last line, after whatever was already written.
        ''' </summary>
        Private Shared Sub Pis_Chyba_Answer(ByVal typNp As String, ByRef odpovedHlavicka As IkreDpnOdpovedHlavickaType, ByRef aplikacniStatus As AplikacniStatusType, ByRef fw As StreamWriter)

            ' This leading caller-name line, rather than "NOERRORS", tells the reader of
            ' Answer.tmp that the rest of the file describes a failure.
            Pis_Answer(fw, typNp)

            Try

                ' Status
                If Not IsNothing(odpovedHlavicka.OdpovedInfo.Status) Then
                    With odpovedHlavicka.OdpovedInfo.Status
                        ' Detail lines come only from a CHYBA status. If the status is OK but the
                        ' application status is not, only the application part below is written.
                        If .VysledekKod = StatusKodType.CHYBA Then
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    If Not IsNothing(.VysledekDetail(i)) Then
                                        With .VysledekDetail(i)

                                            ' The enum member name is written as plain text, and
                                            ' any value outside these nine becomes NEZNAMA_CHYBA.
                                            Select Case .ChybaSubKod
                                                Case ChybaSubKodType.PREKROCEN_CAS : Pis_Answer(fw, "PREKROCEN_CAS")
                                                Case ChybaSubKodType.PREKROCEN_SEZNAM : Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                                Case ChybaSubKodType.NENI_OPRAVNENI : Pis_Answer(fw, "NENI_OPRAVNENI")
                                                Case ChybaSubKodType.NEPLATNY_CAS : Pis_Answer(fw, "NEPLATNY_CAS")
                                                Case ChybaSubKodType.NEPLATNA_VERZE : Pis_Answer(fw, "NEPLATNA_VERZE")
                                                Case ChybaSubKodType.NENI_K_DISPOZICI : Pis_Answer(fw, "NENI_K_DISPOZICI")
                                                Case ChybaSubKodType.NEVALIDNI_DATA : Pis_Answer(fw, "NEVALIDNI_DATA")
                                                Case ChybaSubKodType.APLIKACNI_CHYBA : Pis_Answer(fw, "APLIKACNI_CHYBA")
                                                Case ChybaSubKodType.SPECIFIKACE_V_POPISU : Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                                Case Else
                                                    Pis_Answer(fw, "NEZNAMA_CHYBA")
                                            End Select

                                            ' Popis is written only when it has text, so each
                                            ' detail takes one or two lines, and the reader cannot
                                            ' rely on a fixed line count here.
                                            If Je_Text(.Popis) Then Pis_Answer(fw, .Popis.ToSql())
                                        End With

                                    End If
                                Next
                            End If
                        End If
                    End With
                Else
                    ' Send_Np_VratNeukoncene already returns before this point when Status is
                    ' Nothing, so this line is reached only by other callers.
                    Pis_Answer(fw, "Neznámá chyba")
                End If

                ' dat. Status
                If Not IsNothing(aplikacniStatus) Then
                    With aplikacniStatus
                        If Not IsNothing(.VysledekDetail) Then
                            Pis_Answer(fw, .VysledekDetail(0).Item.ToSql())
                            Pis_Answer(fw, .VysledekDetail(0).Popis.ToSql())
                        End If
                    End With
                Else
                    Pis_Answer(fw, "Neznámý status")
                End If

            Catch ex As Exception
                ' The exception text follows any lines already written, so a partial error block
                ' can end with this message.
                Pis_Answer(fw, ex.Message)
            End Try

        End Sub

#End Region

#Region "Výstup"

        ''' <summary>
        ''' Writes the success form of the answer. The first line is "NOERRORS", then the record
        ''' count, then exactly seven lines per record: decision number, active flag (1/0), first
        ''' name, surname, Item, phone and email. The counts passed to Pis_Answer_X (2, 5, 7) equal
        ''' the lines skipped for a missing contact, person or record, so every record keeps seven
        ''' lines. Empty results and errors use the caller name plus text instead.
        ''' </summary>
        Private Shared Sub Zapis_GcFileAnswerTmp(ByVal fcNpVratNeukoncene As String,
                                                 ByRef response As IkreNpVratNeukonceneNpOdpovedType,
                                                 ByRef fw As StreamWriter)

            Dim pocet As Long = 0
            ' Reset on every call so that White left by an earlier call cannot colour a later
            ' error result.
            _rtfBackColor = Color.MistyRose

            With response
                ' Both codes must be OK for the success path. For example, a Status of OK with an
                ' application status of VAROVANI goes to the error writer. Both operands are
                ' evaluated, and the null checks in Send_Np_VratNeukoncene keep them safe here.
                If Not (.OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And
                      .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK) Then
                    Pis_Chyba_Answer(fcNpVratNeukoncene, .OdpovedHlavicka, .AplikacniStatus, fw)

                Else 'OK
                    ' An absent data block produces a two-line answer of the same shape as an
                    ' error: caller name, then a message.
                    If IsNothing(.OdpovedData) Then
                        Pis_Answer(fw, fcNpVratNeukoncene)
                        Pis_Answer(fw, "ČSSZ nevrátila žádnou odpověď.")


                    Else
                        With .OdpovedData
                            If IsNothing(.Np) Then
                                Pis_Answer(fw, fcNpVratNeukoncene)
                                Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")

                            Else
                                ' Length counts null entries too, so the count line matches the
                                ' number of seven-line blocks that follow.
                                pocet = Convert.ToInt64(.Np.Length)

                                ' An empty array is reported the same way as a missing one.
                                If pocet <= 0 Then
                                    Pis_Answer(fw, fcNpVratNeukoncene)
                                    Pis_Answer(fw, "Zadaným kritériím neodpovídá žádné podání.")

                                Else

                                    Pis_Answer(fw, "NOERRORS")  ' návratový kód

                                    ' The reader uses this count to know how many seven-line
                                    ' blocks follow.
                                    Pis_Answer(fw, MyStr(pocet, True))

                                    ' Null entries are kept in the output as seven placeholder
                                    ' lines rather than skipped, so the blocks stay aligned with
                                    ' the count.
                                    For Each npPolozka As NpType In .Np
                                        If Not IsNothing(npPolozka) Then
                                            With npPolozka
                                                Pis_Answer(fw, .CisloRozhodnuti.ToSql())

                                                ' Only A maps to "1". N, any other value and a
                                                ' missing flag all produce "0", so the line is
                                                ' always present.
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

                                                If Not IsNothing(.OsetrovanaOsoba) Then
                                                    With .OsetrovanaOsoba
                                                        Pis_Answer(fw, .Jmeno.ToSql())
                                                        Pis_Answer(fw, .Prijmeni.ToSql())
                                                        ' Item is written as it stands, without the ToSql
                                                        ' conversion applied to the neighbouring fields. The
                                                        ' diagnostic window labels the same value RČ.
                                                        Pis_Answer(fw, .Item)

                                                        If Not IsNothing(.Kontakt) Then
                                                            With .Kontakt
                                                                Pis_Answer(fw, .Telefon.ToSql())
                                                                Pis_Answer(fw, .Email.ToSql())
                                                            End With
                                                        Else
                                                            Pis_Answer_X(fw, 2)
                                                        End If
                                                    End With
                                                Else
                                                    Pis_Answer_X(fw, 5)
                                                End If
                                            End With
                                        Else
                                            Pis_Answer_X(fw, 7)
                                        End If
                                    Next

                                    ' Set only on the branch that wrote at least one record block.
                                    ' Every other outcome leaves the MistyRose set above.
                                    _rtfBackColor = Color.White

                                End If
                            End If
                        End With
                    End If
                End If
            End With

        End Sub

        ''' <summary>
        ''' Appends the results section of the diagnostic text. RtbStr returns the extended string,
        ''' so every call reassigns pStr. For a Status of OK it lists each detail's Popis. For CHYBA
        ''' it lists each sub-code name plus Popis when present. Any other code adds only the header
        ''' line. The application status adds lines for OK, CHYBA and VAROVANI, and any exception
        ''' appends its message.
        ''' </summary>
        Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef status As StatusType, ByRef aplikacniStatus As AplikacniStatusType)

            Try
                pStr &= "  ---------------------  VÝSLEDKY -----------------------------------" & vbNewLine

                ' A missing Status or application status simply leaves its part out. Unlike
                ' Pis_Chyba_Answer, no placeholder text is added.
                If Not IsNothing(status) Then
                    With status

                        If .VysledekKod = StatusKodType.OK Then
                            pStr = RtbStr(pStr, "Výsledek kód", "OK")

                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = RtbStr(pStr, "Popis", .Popis.ToSql())
                                    End With
                                Next
                            End If

                        ElseIf .VysledekKod = StatusKodType.CHYBA Then
                            pStr = RtbStr(pStr, "Výsledek kód", "CHYBA")

                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        Select Case .ChybaSubKod
                                            Case ChybaSubKodType.PREKROCEN_CAS : pStr = RtbStr(pStr, "Chyba", "PREKROCEN_CAS")
                                            Case ChybaSubKodType.PREKROCEN_SEZNAM : pStr = RtbStr(pStr, "Chyba", "PREKROCEN_SEZNAM")
                                            Case ChybaSubKodType.NENI_OPRAVNENI : pStr = RtbStr(pStr, "Chyba", "NENI_OPRAVNENI")
                                            Case ChybaSubKodType.NEPLATNY_CAS : pStr = RtbStr(pStr, "Chyba", "NEPLATNY_CAS")
                                            Case ChybaSubKodType.NEPLATNA_VERZE : pStr = RtbStr(pStr, "Chyba", "NEPLATNA_VERZE")
                                            Case ChybaSubKodType.NENI_K_DISPOZICI : pStr = RtbStr(pStr, "Chyba", "NENI_K_DISPOZICI")
                                            Case ChybaSubKodType.NEVALIDNI_DATA : pStr = RtbStr(pStr, "Chyba", "NEVALIDNI_DATA")
                                            Case ChybaSubKodType.APLIKACNI_CHYBA : pStr = RtbStr(pStr, "Chyba", "APLIKACNI_CHYBA")
                                            Case ChybaSubKodType.SPECIFIKACE_V_POPISU : pStr = RtbStr(pStr, "Chyba", "SPECIFIKACE_V_POPISU")
                                            Case Else
                                                pStr = RtbStr(pStr, "Chyba", "NEZNAMA_CHYBA")
                                        End Select

                                        If Je_Text(.Popis) Then pStr = RtbStr(pStr, "Popis", .Popis.ToSql())
                                    End With
                                Next
                            End If
                        End If

                    End With
                End If

                ' Each detail contributes two lines, its Item and its Popis, whichever of the
                ' three codes is set.
                If Not IsNothing(aplikacniStatus) Then
                    With aplikacniStatus

                        If .VysledekKod = AplikacniStatusKodType.OK Then
                            pStr = RtbStr(pStr, "AS výsledek kód", "OK")

                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = RtbStr(pStr, "AS item", .Item.ToSql())
                                        pStr = RtbStr(pStr, "AS popis", .Popis.ToSql())
                                    End With
                                Next
                            End If

                        ElseIf .VysledekKod = AplikacniStatusKodType.CHYBA Then
                            pStr &= "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbNewLine

                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = RtbStr(pStr, "AS chyba", .Item.ToSql())
                                        pStr = RtbStr(pStr, "AS popis", .Popis.ToSql())
                                    End With
                                Next
                            End If

                        ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                            pStr &= "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbNewLine

                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = RtbStr(pStr, "AS varování", .Item.ToSql())
                                        pStr = RtbStr(pStr, "AS popis", .Popis.ToSql())
                                    End With
                                Next
                            End If
                        End If
                    End With
                End If

            Catch ex As Exception
                pStr &= ex.Message & vbNewLine
            End Try

        End Sub

#End Region

#Region "Vstup"

        ''' <summary>
        ''' Builds the request header shared by both services. The service code comes from
        ''' TypSluzby, and both channels are B2B. The client type is PZS, with IcpE as the client
        ''' id. Popis, organisation name and ICO are set only when they contain text, so empty
        ''' values are left unset. On an exception the message goes to the answer and the function
        ''' returns Nothing.
        ''' </summary>
        Private Shared Function Fill_PozadavekHlavicka(ByRef hlavickaNp As TypHlavickaNp) As IkreDpnPozadavekHlavickaType

            Dim pozadavekHlavicka As New IkreDpnPozadavekHlavickaType

            Try

                With pozadavekHlavicka
                    .KodSluzby = Dej_KodSluzbyNp(hlavickaNp.TypSluzby)

                    ' PozadavekInfo
                    .PozadavekInfo = New PozadavekInfoType
                    With .PozadavekInfo
                        ' Now is local time, and the round-trip "o" format keeps the UTC offset in
                        ' the text.
                        .Cas = Now.ToString("o")
                        If Je_Text(hlavickaNp.Popis) Then .Popis = hlavickaNp.Popis
                        .VstupniKanalId = KanalIdType.B2B
                        .PozadovanyVystupniKanalId = KanalIdType.B2B
                    End With

                    ' KlientInfo
                    .KlientInfo = New KlientInfoType
                    With .KlientInfo

                        .TypKlienta = TypKlientaType.PZS
                        .KlientId = hlavickaNp.IcpE
                        .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If Je_Text(hlavickaNp.NazOrd) Then .NazevOrganizace = hlavickaNp.NazOrd
                            If Je_Text(hlavickaNp.Ico) Then .ICO = hlavickaNp.Ico
                        End With
                    End With

                End With

                Return pozadavekHlavicka

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_PozadavekHlavicka")
                Return Nothing
            End Try

        End Function


        ''' <summary>
        ''' Request for service type 1. It takes the service version from VerzeDr, the common
        ''' header, and IcpE and CisloRozhodnuti as data. On failure it writes to the answer and
        ''' returns Nothing, which the sender checks.
        ''' </summary>
        Private Shared Function Fill_IkreNpVratNeukonceneDleCislaRozhodnuti(ByRef npVratNeukoncene As TypNpVratNeukoncene) As IkreNpVratNeukonceneNpDleCislaRozhodnutiType

            Dim response As New IkreNpVratNeukonceneNpDleCislaRozhodnutiType

            Try

                With response
                    .verzeSluzby = npVratNeukoncene.HlavickaNp.VerzeDr

                    ' PozadavekHlavicka ...
                    .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                    .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratNeukoncene.HlavickaNp)

                    ' PozadavekData ...
                    .PozadavekData = New IkreNpVratNeukonceneNpDleCislaRozhodnutiDataType
                    With .PozadavekData
                        .Icpe = npVratNeukoncene.HlavickaNp.IcpE
                        .CisloRozhodnuti = npVratNeukoncene.CisloRozhodnuti
                    End With

                End With

                Return response

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratNeukonceneDleCislaRozhodnuti")
                Return Nothing
            End Try

        End Function


        ''' <summary>
        ''' Request for service type 2. It is built like the decision-number request, but Rc goes
        ''' into RodneCislo.
        ''' </summary>
        Private Shared Function Fill_IkreNpVratNeukonceneDleRc(ByRef npVratNeukoncene As TypNpVratNeukoncene) As IkreNpVratNeukonceneNpDleRcType

            Dim response As New IkreNpVratNeukonceneNpDleRcType

            Try

                With response
                    .verzeSluzby = npVratNeukoncene.HlavickaNp.VerzeDr

                    ' PozadavekHlavicka ...
                    .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                    .PozadavekHlavicka = Fill_PozadavekHlavicka(npVratNeukoncene.HlavickaNp)

                    ' PozadavekData ...
                    .PozadavekData = New IkreNpVratNeukonceneNpDleRcDataType
                    With .PozadavekData
                        .Icpe = npVratNeukoncene.HlavickaNp.IcpE
                        .RodneCislo = npVratNeukoncene.Rc
                    End With

                End With

                Return response

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreNpVratNeukonceneDleRc")
                Return Nothing
            End Try

        End Function

#End Region


        ''' <summary>
        ''' Sends the request and writes the answer. It selects the client certificate by the serial
        ''' number in SuklSn and picks the operation from TypSluzby. It rejects a missing reply or a
        ''' reply without a header, status or application status, and then writes Answer.tmp. With
        ''' HlaAll it also shows a diagnostic window. The Finally closes the client on every path,
        ''' including the early Returns.
        ''' </summary>
        Private Shared Sub Send_Np_VratNeukoncene(ByRef npVratNeukoncene As TypNpVratNeukoncene)

            Dim sn_cert As String = Nothing
            Dim response As IkreNpVratNeukonceneNpOdpovedType = Nothing
            Dim npClient As New IkreNpVratNeukonceneNpPortTypev1Client

            ' Sets the protocol for the whole process, so every later ServicePointManager
            ' connection in the process uses TLS 1.2 as well.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Try
                sn_cert = npVratNeukoncene.HlavickaNp.SuklSn

                ' The certificate is looked up in the current user's personal store. If no
                ' certificate matches, an exception is thrown, and the Catch below turns it into
                ' an answer error.
                npClient.ClientCredentials.ClientCertificate.SetCertificate(
                 StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, sn_cert)

                ' A TypSluzby other than 1 or 2 calls neither operation, so response stays Nothing
                ' and is reported as no reply.
                If MyCInt(npVratNeukoncene.HlavickaNp.TypSluzby) = 1 Then
                    Dim npPozadavek As IkreNpVratNeukonceneNpDleCislaRozhodnutiType = Fill_IkreNpVratNeukonceneDleCislaRozhodnuti(npVratNeukoncene)
                    If IsNothing(npPozadavek) Then
                        Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratNeukonceneDleCislaRozhodnuti", "Send_Np_VratNeukoncene")
                        Return
                    End If
                    response = npClient.IkreNpVratNeukonceneNpDleCislaRozhodnuti(npPozadavek)

                ElseIf MyCInt(npVratNeukoncene.HlavickaNp.TypSluzby) = 2 Then
                    Dim npPozadavek As IkreNpVratNeukonceneNpDleRcType = Fill_IkreNpVratNeukonceneDleRc(npVratNeukoncene)
                    If IsNothing(npPozadavek) Then
                        Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreNpVratNeukonceneDleRc", "Send_Np_VratNeukoncene")
                        Return
                    End If
                    response = npClient.IkreNpVratNeukonceneNpDleRc(npPozadavek)
                End If

                If IsNothing(response) Then
                    Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratNeukoncene")
                    Return
                Else
                    ' These checks ensure the answer writer can read Status and AplikacniStatus
                    ' directly. OdpovedData may still be Nothing and is handled there.
                    If IsNothing(response.OdpovedHlavicka) OrElse IsNothing(response.AplikacniStatus) OrElse
                    IsNothing(response.OdpovedHlavicka.OdpovedInfo) OrElse IsNothing(response.OdpovedHlavicka.OdpovedInfo.Status) Then
                        Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_Np_VratNeukoncene")
                        Return
                    End If
                End If

                ' The file is overwritten rather than appended, using the system default encoding
                ' that the reading side is expected to share.
                Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)

                    ' This name becomes the first line of the answer on the error and empty-result
                    ' paths.
                    Zapis_GcFileAnswerTmp("Send_Np_VratNeukoncene", response, fw)

                    fw.Close()
                End Using

                ' The diagnostic window is built only after the answer file is closed, so a
                ' failure here cannot leave Answer.tmp half written.
                If GlobalParams.HlaAll Then

                    ' Vstupy / vlastní kontrola

                    Dim str As String = ""
                    Pis_Vysledky_FrmRtb(str, response.OdpovedHlavicka.OdpovedInfo.Status, response.AplikacniStatus)

                    str &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbNewLine

                    With npVratNeukoncene.HlavickaNp
                        str = RtbStr(str, "SÚKLcert SN", .SuklSn.ToSql())
                        str = RtbStr(str, "VerzeDr služby", .VerzeDr.ToSql())
                        str = RtbStr(str, "Popis", .Popis.ToSql())
                        str = RtbStr(str, "IČPE", .IcpE.ToSql())
                        str = RtbStr(str, "Název ordinace", .NazOrd.ToSql())
                        str = RtbStr(str, "IČO", .Ico.ToSql())

                        ' The service code in the sent-values section is read back from the reply
                        ' header, not from the request object.
                        str = RtbStr(str, "Kód služby", response.OdpovedHlavicka.KodSluzby.ToSql())
                        If Not IsNothing(response.OdpovedHlavicka.PozadavekInfo) Then
                            str = RtbStr(str, "Čas odeslání", response.OdpovedHlavicka.PozadavekInfo.Cas)
                            str = RtbStr(str, "Vstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                            str = RtbStr(str, "Výstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                        End If
                        If Not IsNothing(response.OdpovedHlavicka.KlientInfo) Then str = RtbStr(str, "Typ klienta(4=PZS)", response.OdpovedHlavicka.KlientInfo.TypKlienta)
                    End With

                    str &= "  ---------------------  ODESLANÉ HODNOTY (data):  ----------------------------" & vbNewLine

                    ' Only the field the chosen service actually sent is listed.
                    If MyCInt(npVratNeukoncene.HlavickaNp.TypSluzby) = 1 Then
                        str = RtbStr(str, "CisloRozhodnuti", npVratNeukoncene.CisloRozhodnuti.ToSql())

                    ElseIf MyCInt(npVratNeukoncene.HlavickaNp.TypSluzby) = 2 Then
                        str = RtbStr(str, "Rodné číslo", npVratNeukoncene.Rc.ToSql())
                    End If

                    With response

                        ' Vrácené hodnoty

                        str &= "  ---------------------  VRÁCENÉ HODNOTY:  ----------------------------" & vbNewLine

                        str = RtbStr(str, "VerzeDr služby", .verzeSluzby.ToSql())

                        If Not IsNothing(.OdpovedHlavicka) Then
                            With .OdpovedHlavicka

                                str = RtbStr(str, "Kód služby", .KodSluzby.ToSql())

                                If Not IsNothing(.PozadavekInfo) Then
                                    With .PozadavekInfo
                                        str = RtbStr(str, "Čas požadavku", .Cas)
                                        str = RtbStr(str, "DuvodUcel", .DuvodUcel.ToSql())
                                        str = RtbStr(str, "Popis", .Popis.ToSql())
                                    End With
                                End If

                                If Not IsNothing(.KlientInfo) Then
                                    With .KlientInfo
                                        str = RtbStr(str, "ID datové schránky", .IdentifikatorDatoveSchranky.ToSql())
                                        str = RtbStr(str, "Jméno uživatele", .JmenoUzivatele.ToSql())
                                        str = RtbStr(str, "ID klienta", .KlientId.ToSql())

                                        If Not IsNothing(.OrganizaceInfo) Then
                                            With .OrganizaceInfo
                                                str = RtbStr(str, "Číslo certifikátu", .CisloCertifikatu.ToSql())
                                                str = RtbStr(str, "IČO", .ICO.ToSql())
                                                str = RtbStr(str, "Název organizace", .NazevOrganizace.ToSql())
                                                str = RtbStr(str, "Variabilní symbol", .VariabilniSymbol.ToSql())
                                            End With
                                        End If
                                    End With
                                End If

                                If Not IsNothing(.OdpovedInfo) Then
                                    With .OdpovedInfo

                                        If Not IsNothing(.Cas) Then str = RtbStr(str, "Čas odpovědi", .Cas)
                                        str = RtbStr(str, "ID požadavku", .PozadavekId.ToSql())
                                        str = RtbStr(str, "ID odpovědi", .OdpovedId.ToSql())
                                    End With
                                End If

                                str = RtbStr(str, "Jednotné evid. číslo", .JednotneEvidencniCislo.ToSql())
                            End With

                        End If

                        If Not IsNothing(.OdpovedData) Then
                            With .OdpovedData

                                If Not IsNothing(.Np) Then
                                    str &= "  ----------------------------------------------------------" & vbNewLine
                                    ' Count on the array equals its Length, so null entries are
                                    ' included as in the answer file.
                                    str = RtbStr(str, "Počet", MyStr(.Np.Count, True))
                                    str &= "  ----------------------------------------------------------" & vbNewLine

                                    For Each npPolozka In .Np
                                        If Not IsNothing(npPolozka) Then
                                            With npPolozka
                                                str = RtbStr(str, "CisloRozhodnuti", .CisloRozhodnuti.ToSql())

                                                ' Unlike the answer file, which writes "0", a value
                                                ' other than A or N produces no line here.
                                                If .AktivniIcpe = PriznakType.A Then
                                                    str = RtbStr(str, "AktivniIcpe", "ANO")
                                                ElseIf .AktivniIcpe = PriznakType.N Then
                                                    str = RtbStr(str, "AktivniIcpe", "NE")
                                                End If

                                                ' When the person is missing, no person lines appear
                                                ' at all. A missing contact still shows empty phone
                                                ' and email lines.
                                                If Not IsNothing(.OsetrovanaOsoba) Then
                                                    With .OsetrovanaOsoba
                                                        str = RtbStr(str, "Jmeno", .Jmeno.ToSql())
                                                        str = RtbStr(str, "Prijmeni", .Prijmeni.ToSql())
                                                        str = RtbStr(str, "RČ", .Item)

                                                        If Not IsNothing(.Kontakt) Then
                                                            With .Kontakt
                                                                str = RtbStr(str, "Telefon", .Telefon.ToSql())
                                                                str = RtbStr(str, "Email", .Email.ToSql())
                                                            End With
                                                        Else
                                                            str = RtbStr(str, "Telefon", "")
                                                            str = RtbStr(str, "Email", "")
                                                        End If
                                                    End With

                                                End If
                                                str &= "  ----------------------------------------------------------" & vbNewLine
                                            End With
                                        End If
                                    Next

                                End If
                            End With
                        End If
                    End With

                    ' The background is whatever Zapis_GcFileAnswerTmp left: White when records
                    ' were written, MistyRose otherwise. This relies on that call running first.
                    ShowFormRtbTest(Dej_KodSluzbyNp(npVratNeukoncene.HlavickaNp.TypSluzby) & "    ...", str, _rtfBackColor)
                End If

            Catch ex As Exception
                ' The exception is both logged and written to the answer, so the calling program
                ' sees it too.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Np_VratNeukoncene")
            Finally
                Try
                    ' Close can throw on a faulted channel. Abort then releases the channel
                    ' without the graceful shutdown.
                    npClient.Close()
                Catch
                    npClient.Abort()
                End Try
            End Try

        End Sub


        ''' <summary>
        ''' Clears all nine string fields to empty strings. The structure is passed ByRef, so the
        ''' caller's variable is the one changed. Errors show a message box only when HlaAll is set.
        ''' </summary>
        Private Shared Sub Vynulovani_NpVratNeukoncene(ByRef npVratNeukoncene As TypNpVratNeukoncene)

            Try
                With npVratNeukoncene.HlavickaNp
                    .TypSluzby = ""
                    .SuklSn = ""
                    .VerzeDr = ""
                    .Popis = ""
                    .IcpE = ""
                    .NazOrd = ""
                    .Ico = ""
                End With

                With npVratNeukoncene
                    .CisloRozhodnuti = ""
                    .Rc = ""
                End With

            Catch ex As Exception
                If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical)
            End Try

        End Sub


        ''' <summary>
        ''' Fills a sample request. It clears the structure, then passes header fields to
        ''' Hlavicka_Dpn, whose False return makes this function return False. It then sets
        ''' TypSluzby and a fixed Popis, plus the decision number for type 1 or the Rc for type 2.
        ''' For any other type neither is set, and the later validation rejects the request.
        ''' </summary>
        Private Shared Function Vzorove_Naplneni_NpVratNeukoncene(ByRef npVratNeukoncene As TypNpVratNeukoncene, ByVal typSluzby As Integer) As Boolean
            Try
                Vynulovani_NpVratNeukoncene(npVratNeukoncene)

                With npVratNeukoncene.HlavickaNp
                    If Not Hlavicka_Dpn(.SuklSn, .Ico, .IcpE, .NazOrd, "", .VerzeDr, "", "", "") Then Return False

                    ' Stored as text, and parsed back with MyCInt both by the validation and by
                    ' Dej_KodSluzbyNp.
                    .TypSluzby = MyStr(typSluzby, True)
                    .Popis = "QuadeDex;Medical;10.20/2025"
                End With

                Select Case typSluzby
                    Case 1
                        npVratNeukoncene.CisloRozhodnuti = "95209383241230011N"

                        ' Evidentní přezkoumání
                        npVratNeukoncene.CisloRozhodnuti = "95194460241126001L"
                        npVratNeukoncene.CisloRozhodnuti = "95195376241107035N"
                        npVratNeukoncene.CisloRozhodnuti = "95194460240918001N"
                        npVratNeukoncene.CisloRozhodnuti = "2024112N"
                        npVratNeukoncene.CisloRozhodnuti = "95194460241113001L"

                    Case 2
                        npVratNeukoncene.Rc = "7001010005"
                End Select

                Return True

            Catch ex As Exception
                If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Writes nine lines in a fixed order: seven header fields, then CisloRozhodnuti and Rc.
        ''' Nacteni_NpVratNeukoncene reads them back in the same order, so a change to one order
        ''' must be matched in the other.
        ''' </summary>
        Private Shared Function Zapis_NpVratNeukoncene_do_TMP(ByRef npVratNeukoncene As TypNpVratNeukoncene) As Boolean

            Try
                Using fw As New StreamWriter(GCestaTemp & "NpVratNeukoncene.tmp", False, Encoding.Default)

                    With npVratNeukoncene.HlavickaNp
                        fw.WriteLine(.TypSluzby)
                        fw.WriteLine(.SuklSn)
                        fw.WriteLine(.VerzeDr)
                        fw.WriteLine(.Popis)

                        fw.WriteLine(.IcpE)
                        fw.WriteLine(.NazOrd)
                        fw.WriteLine(.Ico)
                    End With

                    fw.WriteLine(npVratNeukoncene.CisloRozhodnuti)
                    fw.WriteLine(npVratNeukoncene.Rc)

                    fw.Close()
                End Using

                Return True

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_NpVratNeukoncene_do_TMP")
                Return False
            End Try

        End Function

        ''' <summary>
        ''' When ZVb6 is set, nothing is generated and True is returned, so the following read uses
        ''' whatever NpVratNeukoncene.tmp already exists. Otherwise the sample request is filled and
        ''' written, and False is returned if either step fails.
        ''' </summary>
        Private Shared Function Generace_NpVratNeukoncene(ByRef npVratNeukoncene As TypNpVratNeukoncene, ByVal typSluzby As Integer) As Boolean

            Try
                If GlobalParams.ZVb6 Then Return True

                If Vzorove_Naplneni_NpVratNeukoncene(npVratNeukoncene, typSluzby) Then
                    If Zapis_NpVratNeukoncene_do_TMP(npVratNeukoncene) Then Return True
                End If

                Return False

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_NpVratNeukoncene")
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Checks the fields in order and stops at the first failure. Each failing check sets
        ''' errMsg, and the Finally writes it to the answer once, even after a Return. Exceptions
        ''' follow the same path. For example, an IcpE of seven digits fails the third check, and
        ''' the name and ICO checks never run.
        ''' </summary>
        Private Shared Function Kontrola_Naplneni_NpVratNeukoncene(ByRef npVratNeukoncene As TypNpVratNeukoncene) As Boolean

            Dim errMsg As String = ""
            Dim kody As Integer = 0

            Try
                With npVratNeukoncene.HlavickaNp
                    ' A service type outside 1–2 is rejected here, so both later branches and the
                    ' sender only ever see 1 or 2.
                    If Not (MyCInt(.TypSluzby) >= 1 And MyCInt(.TypSluzby) <= 2) Then
                        errMsg = "Špatné číslo dílu nemocenské péče (musí být 1-2)."
                        Return False
                    End If

                    If Not Je_Text(.SuklSn) Then
                        errMsg = "Schází sériové číslo SÚKL certifikátu."
                        Return False
                    End If

                    ' The value must contain only digits and be exactly eight characters long. The
                    ' same rule is applied to Ico below.
                    If Not (Vsechno_Cislice(.IcpE) And Len(.IcpE) = 8) Then
                        errMsg = "Chybně zadaný kód IČPE (IcpE - 8 číslic)."
                        Return False
                    End If
                    If Not Je_Text(.NazOrd) Then
                        errMsg = "Schází název organizace."
                        Return False
                    End If
                    If Not (Vsechno_Cislice(.Ico) And Len(.Ico) = 8) Then
                        errMsg = "Schází nebo chybně zadané IČO (8 číslic)."
                        Return False
                    End If
                End With

                Select Case MyCInt(npVratNeukoncene.HlavickaNp.TypSluzby)
                    Case 1
                        If Not Test_CislaRozhodnuti(MyStr(npVratNeukoncene.CisloRozhodnuti, True)) Then
                            errMsg = "Chybně zadané číslo rozhodnutí (18 číslic nebo 1 písmeno E-Z vyjma K + 7 číslic)."
                            Return False
                        End If

                    ' Service type 2 does not validate Rc, so any text, including an empty string,
                    ' is passed on to the request.
                    Case 2
                End Select

                Return True

            Catch ex As Exception
                errMsg = ex.Message
                Return False

            Finally
                ' errMsg stays empty on success, so nothing is written when every check passes.
                If Je_Text(errMsg) Then Zapis_Chyby_do_Answer_TMP(errMsg, "Kontrola_Naplneni_NpVratNeukoncene")
            End Try

        End Function


        ''' <summary>
        ''' Each line is read only while data remains, so a short file leaves the remaining fields
        ''' as they were. An exception returns False after writing its message to the answer.
        ''' </summary>
        Private Shared Function Nacteni_NpVratNeukoncene(ByRef npVratNeukoncene As TypNpVratNeukoncene, celaCesta As String) As Boolean

            Try
                ' The fields are read in the same order Zapis_NpVratNeukoncene_do_TMP writes them.
                Using fr As New StreamReader(celaCesta, Encoding.Default)

                    With npVratNeukoncene.HlavickaNp
                        If fr.Peek() >= 0 Then .TypSluzby = fr.ReadLine()
                        If fr.Peek() >= 0 Then .SuklSn = fr.ReadLine()
                        If fr.Peek() >= 0 Then .VerzeDr = fr.ReadLine()
                        If fr.Peek() >= 0 Then .Popis = fr.ReadLine()

                        If fr.Peek() >= 0 Then .IcpE = fr.ReadLine()
                        If fr.Peek() >= 0 Then .NazOrd = fr.ReadLine()
                        If fr.Peek() >= 0 Then .Ico = fr.ReadLine()
                    End With

                    If fr.Peek() >= 0 Then npVratNeukoncene.CisloRozhodnuti = fr.ReadLine()
                    If fr.Peek() >= 0 Then npVratNeukoncene.Rc = fr.ReadLine()

                    fr.Close()
                End Using

                ' A file that reads without error is still rejected if the validation fails. The
                ' validation writes its own error line.
                If Kontrola_Naplneni_NpVratNeukoncene(npVratNeukoncene) Then Return True

                Return False

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_NpVratNeukoncene")
                Return False
            End Try
        End Function

#Region "Sub Np_VratNeukoncene()"

        ''' <summary>
        ''' Public entry for service type 1 (by decision number) or 2 (by Rc). The steps must run in
        ''' this order: connectivity check, deletion of the old answer, generation of the request
        ''' file, existence check, read and validation, and finally the send. Each failing step
        ''' stops the chain, and most record their reason in Answer.tmp.
        ''' </summary>
        Public Shared Sub Np_VratNeukoncene(ByVal typSluzby As Integer)

            ' Nothing on a Structure gives its default value, so every string field starts as
            ' Nothing until it is filled or read.
            Dim npVratNeukoncene As TypNpVratNeukoncene = Nothing

            Try
                If Not IsConnectionAvailable() Then
                    ' Without a connection, only this dialog is shown. Answer.tmp is not written
                    ' or deleted.
                    ErrFrm("Přihlášení do ČSSZ selhalo,", "není připojení k Internetu!", "Volejte firmu QuadeDex, s.r.o., tel: 555 010 100,  555 010 101,  555 010 102", "Np_VratPodani", "Z&pět", True)
                    Return
                End If
                ' Deleting first ensures that a run which stops early cannot leave a previous
                ' run's answer to be read as current.
                If Not File_Kill(GCestaTemp & "Answer.tmp") Then
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Np_VratNeukoncene")
                    Return
                End If

#Region "Generace NP_VratNeukoncene"
                ' Failures inside report themselves, through the answer file or a message box, so
                ' here the run just stops.
                If Not Generace_NpVratNeukoncene(npVratNeukoncene, typSluzby) Then Return
#End Region

#Region "Kontroly vstupu NP_VratNeukoncene"

                ' The request is always sent from this file, whether this run wrote it or not.
                If Not File_Exists(GCestaTemp & "NpVratNeukoncene.tmp") Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'NpVratNeukoncene.tmp' !", "Np_VratNeukoncene")
                    Return
                End If

                If Not Nacteni_NpVratNeukoncene(npVratNeukoncene, GCestaTemp & "NpVratNeukoncene.tmp") Then Return

#End Region

                Send_Np_VratNeukoncene(npVratNeukoncene)

            Catch ex As Exception
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Np_VratNeukoncene")
            End Try

        End Sub
#End Region

#Region "TypHlavickaNp"
        ''' <summary>
        ''' Request header fields, in the same order as the first seven lines of
        ''' NpVratNeukoncene.tmp. TypSluzby holds the service type as text. IcpE and Ico must each
        ''' be eight digits to pass validation.
        ''' </summary>
        Public Structure TypHlavickaNp
            Public TypSluzby As String
            Public SuklSn As String
            Public VerzeDr As String
            Public Popis As String

            Public IcpE As String
            Public NazOrd As String
            Public Ico As String

        End Structure
#End Region

#Region "TypNpVratNeukoncene"
        ''' <summary>
        ''' One request: the header plus CisloRozhodnuti, used by service type 1, and Rc, used by
        ''' service type 2. Both are always written to and read from the file, whatever the type.
        ''' </summary>
        Public Structure TypNpVratNeukoncene
            Public HlavickaNp As TypHlavickaNp
            Public CisloRozhodnuti As String
            Public Rc As String
        End Structure
#End Region

    End Class
End Namespace
