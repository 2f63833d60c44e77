' Creates an ICPE registration through the DPN SOAP service and records the outcome for a caller
' that works through files in the GCestaTemp folder. DpnVytvorIcpe deletes the old Answer.tmp, may
' write a sample DpnVytvorIcpe.tmp, then reads that file line by line into a TypDpnVytvorIcpe and
' passes it to DpnVytvorIcpe_CSSZ. That method picks the client certificate by SuklSn, builds the
' request with Fill_IkreDpnVytvorIcpe, calls the service and writes Answer.tmp, using
' Pis_Chyba_Answer for failures. When GlobalParams.HlaAll is set, Pis_Vysledky_FrmRtb and RtbStr
' also build a text report that is shown in a window. The read order of the input file must match
' the field order written by the sample writer, and every array must be sized by Initialize before
' any field is reset or read.
Imports System.ServiceModel
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.DpnSpravaIcpe

Namespace Dpn
    ''' <summary>
    ''' Stateless holder of shared methods; the only shared members are the MaxPol constant and the
    ''' logger, so calls keep no state between runs.
    ''' </summary>
    Public Class ClassDpnSpravaIcpe
        ''' <summary>
        ''' All input values, kept as raw strings in input-file order; the three arrays are Nothing
        ''' on a new instance until Initialize sizes them.
        ''' </summary>
        Public Structure TypDpnVytvorIcpe
            ''' <summary>
            ''' CertSn, CertSubj and SuklSubj only appear in the diagnostic report; SuklSn is the
            ''' only certificate value used to authenticate the call.
            ''' </summary>
            Dim CertSn As String
            Dim CertSubj As String
            Dim SuklSn As String
            Dim SuklSubj As String
            Dim VerzeSluzby As String
            Dim DuvodUcel As String
            Dim Popis As String
            ''' <summary>
            ''' Sent twice, as the client id in the header and as the Icpe of the registration data.
            ''' </summary>
            Dim IcpE As String
            Dim JmenoUzivatele As String
            Dim NazOrd As String
            Dim Ico As String
            ''' <summary>
            ''' Icz and Icp, like CertSn, only go into the report's section of sent values and are
            ''' not copied into the request.
            ''' </summary>
            Dim Icz As String
            Dim Icp As String
            Dim VarSym As String
            Dim CisCer As String
            Dim IdDatSchr As String
            Dim IcoPzs As String
            Dim IczPzs As String
            Dim NazevRegistrace As String
            Dim JmenoLekare As String
            Dim KodSsz As String
            ''' <summary>
            ''' Parsed with Convert.ToDateTime in Fill_IkreDpnVytvorIcpe, so it must be in a form
            ''' the current culture accepts; an empty or unparseable value makes the whole request
            ''' fail.
            ''' </summary>
            Dim DatumRegistrace As String
            Dim DatumUkonceniRegistrace As String
            Dim CisloOrientacni As String
            Dim CisloPopisne As String
            Dim Dodatek As String
            Dim Ulice As String
            Dim NazevObce As String
            Dim PostovniSmerovaciCislo As String
            Dim KodStatu As String
            ''' <summary>
            ''' Each contact and specialty list holds up to five entries, indexed 0 to MaxPol.
            ''' </summary>
            Dim TelefonniKontakt() As String
            Dim EmailovyKontakt() As String
            Dim Odbornosti() As String

            ''' <summary>
            ''' Must run before Vynulovani_DpnVytvorIcpe, the file reader or Fill_IkreDpnVytvorIcpe,
            ''' all of which index these arrays up to MaxPol and would throw on Nothing.
            ''' </summary>
            Public Sub Initialize()
                ' Bounds 0 To 4 give five slots and must stay equal to MaxPol, or the loops
                ' elsewhere run past the end.
                ReDim TelefonniKontakt(0 To 4)
                ReDim EmailovyKontakt(0 To 4)
                ReDim Odbornosti(0 To 4)
            End Sub
        End Structure

        ''' <summary>
        ''' Highest array index used by every loop over the contact and specialty lists; 4 means
        ''' five items, matching the ReDim bounds in Initialize and Fill_IkreDpnVytvorIcpe.
        ''' </summary>
        Private Const MaxPol As Integer = 4
        ''' <summary>
        ''' Used only in the outer Catch of DpnVytvorIcpe_CSSZ; other failures go through
        ''' Zapis_Chyby_do_Answer_TMP.
        ''' </summary>
        Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#Region " služby DPN - zpráva k ICPE "

        ''' <summary>
        ''' Writes the failure form of Answer.tmp: a first line naming the caller, then two lines
        ''' (code name, description) for each transport-status error detail, then the item and
        ''' description of the first application-status detail. The caller has already checked that
        ''' OdpovedHlavicka, OdpovedInfo, Status and AplikacniStatus are not Nothing.
        ''' </summary>
        Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String, ByRef outResponse As IkreDpnVytvorIcpeOdpovedType, ByRef fw As StreamWriter)
            ' First line of an error answer is the tag passed in, for example
            ' "DpnVytvorIcpe_CSSZ", which tells the reader of the file that this is not a NOERRORS
            ' answer.
            Pis_Answer(fw, typDpn)

            Try
                With outResponse
                    With .OdpovedHlavicka.OdpovedInfo.Status
                        ' Transport details are written only when the status is CHYBA; a transport
                        ' OK with an application error skips straight to the AplikacniStatus
                        ' block.
                        If .VysledekKod = StatusKodType.CHYBA Then
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' Turns the enum into its own name so the file holds text,
                                        ' not numbers; any value not listed becomes NEZNAMA_CHYBA,
                                        ' so each detail always adds exactly two lines.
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
                    End With
                    ' Unlike the transport loop, only the first application detail is written. If
                    ' VysledekDetail is an empty array, index 0 throws, and the Catch below writes
                    ' the exception message instead.
                    With .AplikacniStatus
                        If .VysledekKod = AplikacniStatusKodType.CHYBA Then
                            If Not IsNothing(.VysledekDetail) Then
                                ' A fixed placeholder replaces a missing Item or Popis so the
                                ' answer keeps its two-line shape for this block.
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else : Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                                End If
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else : Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                                End If
                            End If
                        ' Warnings are written the same way as errors; the success path in
                        ' DpnVytvorIcpe_CSSZ already sends a VAROVANI response here instead of
                        ' writing NOERRORS.
                        ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                            If Not IsNothing(.VysledekDetail) Then
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else : Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                                End If
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else : Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                                End If
                            End If
                        End If
                    End With
                End With
            Catch exception As Exception
                ' Any exception while walking the response ends the file with its message, so
                ' Answer.tmp is never left holding only the tag line.
                Pis_Answer(fw, exception.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Appends the result section of the diagnostic report to pStr, which is passed ByRef and
        ''' extended in place. Every row is a label padded to 40 characters followed by the value
        ''' and CRLF; for example "  Chyba:" is padded with spaces to 40 characters and then
        ''' "NEVALIDNI_DATA" follows.
        ''' </summary>
        Private Shared Sub Pis_Vysledky_FrmRtb(ByRef pStr As String, ByRef outResponse As IkreDpnVytvorIcpeOdpovedType)
            Try
                With outResponse
                    pStr = pStr & "  ---------------------  VÝSLEDKY -----------------------------------" & vbCrLf
                    With .OdpovedHlavicka.OdpovedInfo.Status
                        ' An OK transport status lists only the descriptions; CHYBA also lists the
                        ' code names. Any other status value adds nothing after the header.
                        If .VysledekKod = StatusKodType.OK Then
                            pStr = pStr & "  Výsledek kód:".PadRight(40) & "OK" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = pStr & "  Popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        ElseIf .VysledekKod = StatusKodType.CHYBA Then
                            pStr = pStr & "  Výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        ' The same enum-to-name mapping as in Pis_Chyba_Answer, so
                                        ' the report and Answer.tmp name errors identically.
                                        Select Case .ChybaSubKod
                                            Case ChybaSubKodType.PREKROCEN_CAS
                                                pStr = pStr & "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbCrLf
                                            Case ChybaSubKodType.PREKROCEN_SEZNAM
                                                pStr = pStr & "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbCrLf
                                            Case ChybaSubKodType.NENI_OPRAVNENI
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbCrLf
                                            Case ChybaSubKodType.NEPLATNY_CAS
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbCrLf
                                            Case ChybaSubKodType.NEPLATNA_VERZE
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbCrLf
                                            Case ChybaSubKodType.NENI_K_DISPOZICI
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbCrLf
                                            Case ChybaSubKodType.NEVALIDNI_DATA
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbCrLf
                                            Case ChybaSubKodType.APLIKACNI_CHYBA
                                                pStr = pStr & "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbCrLf
                                            Case ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                pStr = pStr & "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbCrLf
                                            Case Else
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbCrLf
                                        End Select
                                        pStr = pStr & "  Popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        End If
                    End With
                    ' Unlike the answer file, the report lists every application detail for OK,
                    ' CHYBA and VAROVANI, each as an item row followed by a description row.
                    With .AplikacniStatus
                        If .VysledekKod = AplikacniStatusKodType.OK Then
                            pStr = pStr & "  AS výsledek kód:".PadRight(40) & "OK" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = pStr & "  AS Item:".PadRight(40) & .Item & vbCrLf
                                        pStr = pStr & "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        ElseIf .VysledekKod = AplikacniStatusKodType.CHYBA Then
                            pStr = pStr & "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = pStr & "  AS chyba:".PadRight(40) & .Item & vbCrLf
                                        pStr = pStr & "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        ElseIf .VysledekKod = AplikacniStatusKodType.VAROVANI Then
                            pStr = pStr & "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For i As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(i)
                                        pStr = pStr & "  AS varování:".PadRight(40) & .Item & vbCrLf
                                        pStr = pStr & "  AS varování popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        End If
                    End With
                End With
            Catch exception As Exception
                ' An exception adds its message as the last report line, and the text built so far
                ' is kept.
                pStr = pStr & exception.Message & vbCrLf
            End Try
        End Sub

#Region " IkreDpnVytvorIcpe "

        ''' <summary>
        ''' Maps the input structure onto the service request object. Optional header texts are set
        ''' only when Je_Text accepts them, so otherwise they stay Nothing, while registration and
        ''' address fields are copied as they are. Any exception is passed to
        ''' Zapis_Chyby_do_Answer_TMP and the function returns Nothing, which DpnVytvorIcpe_CSSZ
        ''' checks before sending.
        ''' </summary>
        Private Shared Function Fill_IkreDpnVytvorIcpe(ByRef outDpnVytvorIcpe As TypDpnVytvorIcpe) As IkreDpnVytvorIcpeType
            Dim fillIkreDpnVytvorIcpe As New IkreDpnVytvorIcpeType

            Try
                With fillIkreDpnVytvorIcpe
                    ' If this is left unset, the request carries no version value of its own.
                    If Je_Text(outDpnVytvorIcpe.VerzeSluzby) Then
                        .verzeSluzby = outDpnVytvorIcpe.VerzeSluzby
                    End If

                    .PozadavekHlavicka = New IkreDpnPozadavekHlavickaType
                    With .PozadavekHlavicka
                        ' Fixed service code for this operation; the report later echoes the value
                        ' the server returns for it.
                        .KodSluzby = "IkreDpnVytvorIcpe"

                        .PozadavekInfo = New PozadavekInfoType
                        With .PozadavekInfo
                            ' Request time in the round-trip "o" format: local date, time with
                            ' seven fractional second digits and the UTC offset.
                            .Cas = Now.ToString("o")
                            If Je_Text(outDpnVytvorIcpe.DuvodUcel) Then
                                .DuvodUcel = outDpnVytvorIcpe.DuvodUcel
                            End If
                            If Je_Text(outDpnVytvorIcpe.Popis) Then
                                .Popis = outDpnVytvorIcpe.Popis
                            End If
                            ' Input and requested output channels are both fixed to B2B.
                            .VstupniKanalId = KanalIdType.B2B
                            .PozadovanyVystupniKanalId = KanalIdType.B2B
                        End With

                        .KlientInfo = New KlientInfoType
                        With .KlientInfo
                            ' The client type is always PZS, and the ICPE doubles as the client
                            ' id.
                            .TypKlienta = TypKlientaType.PZS
                            .KlientId = outDpnVytvorIcpe.IcpE
                            If Je_Text(outDpnVytvorIcpe.JmenoUzivatele) Then
                                .JmenoUzivatele = outDpnVytvorIcpe.JmenoUzivatele
                            End If

                            ' Organisation info is always created, even when every field in it is
                            ' left empty.
                            .OrganizaceInfo = New KlientInfoTypeOrganizaceInfo
                            With .OrganizaceInfo
                                If Je_Text(outDpnVytvorIcpe.NazOrd) Then
                                    .NazevOrganizace = outDpnVytvorIcpe.NazOrd
                                End If
                                If Je_Text(outDpnVytvorIcpe.Ico) Then
                                    .ICO = outDpnVytvorIcpe.Ico
                                End If
                                If Je_Text(outDpnVytvorIcpe.VarSym) Then
                                    .VariabilniSymbol = outDpnVytvorIcpe.VarSym
                                End If
                                If Je_Text(outDpnVytvorIcpe.CisCer) Then
                                    .CisloCertifikatu = outDpnVytvorIcpe.CisCer
                                End If
                            End With

                            If Je_Text(outDpnVytvorIcpe.IdDatSchr) Then
                                .IdentifikatorDatoveSchranky = outDpnVytvorIcpe.IdDatSchr
                            End If
                        End With
                    End With

                    .PozadavekData = New IkrDpnVytvorIcpeVstupDataType
                    With .PozadavekData
                        .RegistraceIcpe = New RegistraceIcpeType
                        With .RegistraceIcpe
                            .Icpe = outDpnVytvorIcpe.IcpE
                            .IcoPzs = outDpnVytvorIcpe.IcoPzs
                            .IczPzs = outDpnVytvorIcpe.IczPzs
                            .NazevRegistrace = outDpnVytvorIcpe.NazevRegistrace
                            .JmenoLekare = outDpnVytvorIcpe.JmenoLekare
                            .KodSSZ = outDpnVytvorIcpe.KodSsz
                            ' Convert.ToDateTime uses the current culture; an empty string or a
                            ' value it cannot parse throws FormatException, which lands in the
                            ' Catch and makes the function return Nothing.
                            .DatumRegistrace = Convert.ToDateTime(outDpnVytvorIcpe.DatumRegistrace)
                            .DatumRegistrace = Format(.DatumRegistrace, "yyyy-MM-dd")

                            ' Address parts are copied without checks, so empty strings from the
                            ' input file are sent as empty strings.
                            .Adresa = New AdresaDpnType
                            With .Adresa
                                .CisloOrientacni = outDpnVytvorIcpe.CisloOrientacni
                                .CisloPopisne = outDpnVytvorIcpe.CisloPopisne
                                .Dodatek = outDpnVytvorIcpe.Dodatek
                                .Ulice = outDpnVytvorIcpe.Ulice
                                .NazevObce = outDpnVytvorIcpe.NazevObce
                                .PostovniSmerovaciCislo = outDpnVytvorIcpe.PostovniSmerovaciCislo
                                .KodStatu = outDpnVytvorIcpe.KodStatu
                            End With

                            ' Each array is resized to five slots and filled index by index from
                            ' the input structure, empty entries included; the input arrays must
                            ' already have at least MaxPol + 1 elements.
                            ReDim .TelefonniKontakt(0 To 4)
                            For i As Integer = 0 To MaxPol : .TelefonniKontakt(i) = outDpnVytvorIcpe.TelefonniKontakt(i) : Next
                            ReDim .EmailovyKontakt(0 To 4)
                            For i As Integer = 0 To MaxPol : .EmailovyKontakt(i) = outDpnVytvorIcpe.EmailovyKontakt(i) : Next
                            ReDim .Odbornosti(0 To 4)
                            For i As Integer = 0 To MaxPol : .Odbornosti(i) = outDpnVytvorIcpe.Odbornosti(i) : Next
                        End With
                    End With
                End With
            Catch exception As Exception
                ' Error text is tagged with this function's name before the partly built request
                ' is dropped.
                Zapis_Chyby_do_Answer_TMP(exception.Message, "Fill_IkreDpnVytvorIcpe")
                fillIkreDpnVytvorIcpe = Nothing
            End Try

            Return fillIkreDpnVytvorIcpe
        End Function

        ''' <summary>
        ''' Runs the whole service exchange for one input structure: set the certificate, build the
        ''' request, call the service, write Answer.tmp and, with HlaAll, show the report. Every
        ''' failure branch ends in Zapis_Chyby_do_Answer_TMP, and the Finally always closes or
        ''' aborts the client.
        ''' </summary>
        Private Shared Sub DpnVytvorIcpe_CSSZ(ByRef outDpnVytvorIcpe As TypDpnVytvorIcpe)
            ' Report background: it stays MistyRose unless both statuses are OK, when it turns
            ' White.
            Dim zBackColor As System.Drawing.Color = System.Drawing.Color.MistyRose

            Dim suklSn As String = Nothing

            Dim ikreDpnVytvorIcpe As IkreDpnVytvorIcpeType = Nothing
            Dim ikreDpnVytvorIcpePortTypev1 = New IkreDpnSpravaIcpePortTypev1Client
            Dim ikreDpnVytvorIcpeOdpoved As IkreDpnVytvorIcpeOdpovedType = Nothing

            ' Forces TLS 1.2 before the channel opens; ServicePointManager is process-wide, so
            ' this also affects other HTTPS connections made later in the same process.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            Try
                'nastavení hodnot certifikátu Klienta pro službu DPN (pro zapůjčení vyplnit hodnotou "suklSn")
                suklSn = outDpnVytvorIcpe.SuklSn
                ' Finds the client certificate by serial number in the current user's personal
                ' store; if nothing matches, the call throws, and the outer Catch logs it and
                ' records the message.
                ikreDpnVytvorIcpePortTypev1.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, suklSn)

                'naplnění požadavku
                ikreDpnVytvorIcpe = Fill_IkreDpnVytvorIcpe(outDpnVytvorIcpe)

                'odeslání pozadavku 
                If Not IsNothing(ikreDpnVytvorIcpe) Then
                    ' Synchronous call; a transport or SOAP fault throws straight to the outer
                    ' Catch, so no Answer.tmp content is written in this method for that case.
                    ikreDpnVytvorIcpeOdpoved = ikreDpnVytvorIcpePortTypev1.IkreDpnVytvorIcpe(ikreDpnVytvorIcpe)

                    'zpracování odpovědi
                    If Not IsNothing(ikreDpnVytvorIcpeOdpoved) Then
                        With ikreDpnVytvorIcpeOdpoved
                            ' These parts are all used below without further checks; if any is
                            ' missing, the response is treated the same as no response.
                            If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                                ' Answer.tmp is overwritten, not appended, in the system default
                                ' ANSI encoding, the same encoding used to read the input file.
                                Using fw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                                    ' Success needs both the transport and the application status
                                    ' OK; a warning or an error in either one goes to
                                    ' Pis_Chyba_Answer.
                                    If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = StatusKodType.OK And .AplikacniStatus.VysledekKod = AplikacniStatusKodType.OK Then
                                        ' The success answer is three lines: NOERRORS, the
                                        ' response time as day.month.year and 24-hour time, and
                                        ' the ICPE returned by the server.
                                        Pis_Answer(fw, "NOERRORS")
                                        With .OdpovedHlavicka
                                            With .OdpovedInfo
                                                Pis_Answer(fw, .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                            End With
                                        End With
                                        With .OdpovedData
                                            Pis_Answer(fw, .Icpe)
                                        End With
                                        zBackColor = System.Drawing.Color.White
                                    Else : Pis_Chyba_Answer("DpnVytvorIcpe_CSSZ", ikreDpnVytvorIcpeOdpoved, fw)
                                    End If
                                    fw.Close()
                                End Using

                                'kontrola výsledků
                                If GlobalParams.HlaAll Then
                                    Dim pStr As String = ""
                                    Pis_Vysledky_FrmRtb(pStr, ikreDpnVytvorIcpeOdpoved)
                                    pStr = pStr & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf
                                    ' RtbStr returns pStr with one labelled row added, so each
                                    ' call must assign its result back.
                                    pStr = RtbStr(pStr, "Kód služby ADR", ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.KodSluzby)
                                    If Not IsNothing(ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.PozadavekInfo) Then
                                        pStr = RtbStr(pStr, "Čas odeslání ADR", ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.PozadavekInfo.Cas)
                                        ' The channel and client-type enums are passed as they
                                        ' are, so the report shows their numeric values.
                                        pStr = RtbStr(pStr, "Vstup.kanál(6=B2B)", ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                        pStr = RtbStr(pStr, "Výstup.kanál(6=B2B)", ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                    End If
                                    If Not IsNothing(ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.KlientInfo) Then pStr = RtbStr(pStr, "Typ klienta(4=PZS)", ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka.KlientInfo.TypKlienta)
                                    ' The section of sent values comes from the input structure,
                                    ' not from the request object, so it shows the raw file
                                    ' values, including those Fill_IkreDpnVytvorIcpe skipped.
                                    pStr = RtbStr(pStr, "Číslo Q cert", outDpnVytvorIcpe.CertSn)
                                    pStr = RtbStr(pStr, "Subjekt Q cert", outDpnVytvorIcpe.CertSubj)
                                    pStr = RtbStr(pStr, "Číslo SÚKL cert", outDpnVytvorIcpe.SuklSn)
                                    pStr = RtbStr(pStr, "Subjekt SÚKL cert", outDpnVytvorIcpe.SuklSubj)

                                    pStr = RtbStr(pStr, "Verze služby", outDpnVytvorIcpe.VerzeSluzby)
                                    pStr = RtbStr(pStr, "Důvod/účel", outDpnVytvorIcpe.DuvodUcel)
                                    pStr = RtbStr(pStr, "Popis", outDpnVytvorIcpe.Popis)
                                    pStr = RtbStr(pStr, "IČPE", outDpnVytvorIcpe.IcpE)
                                    pStr = RtbStr(pStr, "Příjmení lékaře", outDpnVytvorIcpe.JmenoUzivatele)
                                    pStr = RtbStr(pStr, "Název ordinace", outDpnVytvorIcpe.NazOrd)
                                    pStr = RtbStr(pStr, "IČO", outDpnVytvorIcpe.Ico)
                                    pStr = RtbStr(pStr, "IČZ", outDpnVytvorIcpe.Icz)
                                    pStr = RtbStr(pStr, "IČP", outDpnVytvorIcpe.Icp)
                                    pStr = RtbStr(pStr, "Var. symbol", outDpnVytvorIcpe.VarSym)
                                    pStr = RtbStr(pStr, "Číslo certifikátu", outDpnVytvorIcpe.CisCer)
                                    pStr = RtbStr(pStr, "ID datové schránky", outDpnVytvorIcpe.IdDatSchr)

                                    pStr = pStr & "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf
                                    pStr = RtbStr(pStr, "Verze služby", ikreDpnVytvorIcpeOdpoved.verzeSluzby)
                                    With ikreDpnVytvorIcpeOdpoved.OdpovedHlavicka
                                        pStr = RtbStr(pStr, "JEČ", .JednotneEvidencniCislo)
                                        pStr = RtbStr(pStr, "Kód služby", .KodSluzby)
                                        If Not IsNothing(.KlientInfo) Then
                                            With .KlientInfo
                                                pStr = RtbStr(pStr, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                                pStr = RtbStr(pStr, "Jméno uživatele", .JmenoUzivatele)
                                                pStr = RtbStr(pStr, "Klient ID", .KlientId)
                                                With .OrganizaceInfo
                                                    pStr = RtbStr(pStr, "Číslo certifikátu", .CisloCertifikatu)
                                                    pStr = RtbStr(pStr, "IČO", .ICO)
                                                    pStr = RtbStr(pStr, "Název organizace", .NazevOrganizace)
                                                    pStr = RtbStr(pStr, "Variabilní symbol", .VariabilniSymbol)
                                                End With
                                                ' Maps the returned client type to its name, with
                                                ' "???" for any value not listed.
                                                If .TypKlienta = TypKlientaType.FO Then
                                                    pStr = RtbStr(pStr, "Typ klienta", "FO")
                                                ElseIf .TypKlienta = TypKlientaType.OSVC Then
                                                    pStr = RtbStr(pStr, "Typ klienta", "OSVC")
                                                ElseIf .TypKlienta = TypKlientaType.OVM Then
                                                    pStr = RtbStr(pStr, "Typ klienta", "OVM")
                                                ElseIf .TypKlienta = TypKlientaType.PO Then
                                                    pStr = RtbStr(pStr, "Typ klienta", "PO")
                                                ElseIf .TypKlienta = TypKlientaType.PZS Then
                                                    pStr = RtbStr(pStr, "Typ klienta", "PZS")
                                                Else : pStr = RtbStr(pStr, "Typ klienta", "???")
                                                End If
                                            End With
                                        End If
                                        With .OdpovedInfo
                                            pStr = RtbStr(pStr, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                            pStr = RtbStr(pStr, "Odpověd ID", .OdpovedId)
                                            pStr = RtbStr(pStr, "Požadavek ID", .PozadavekId)
                                        End With
                                    End With
                                    ' Returned data can be missing on error responses, so it is
                                    ' checked before use.
                                    If Not IsNothing(.OdpovedData) Then
                                        If Not IsNothing(.OdpovedData.Icpe) Then
                                            pStr = RtbStr(pStr, "IČPE", .OdpovedData.Icpe)
                                        End If
                                        ' Modifikovano and Vytvoreno are shown only when their
                                        ' Specified flag is set; without the flag the enum holds
                                        ' its default value, which was not sent by the server.
                                        If Not IsNothing(.OdpovedData.Modifikovano) And .OdpovedData.ModifikovanoSpecified Then
                                            If .OdpovedData.Modifikovano = PriznakType.A Then
                                                pStr = RtbStr(pStr, "Modifikováno", "ANO")
                                            ElseIf .OdpovedData.Modifikovano = PriznakType.N Then
                                                pStr = RtbStr(pStr, "Modifikováno", "NE")
                                            End If
                                        End If
                                        If Not IsNothing(.OdpovedData.Vytvoreno) And .OdpovedData.VytvorenoSpecified Then
                                            If .OdpovedData.Vytvoreno = PriznakType.A Then
                                                pStr = RtbStr(pStr, "Vytvořeno", "ANO")
                                            ElseIf .OdpovedData.Vytvoreno = PriznakType.N Then
                                                pStr = RtbStr(pStr, "Vytvořeno", "NE")
                                            End If
                                        End If
                                    End If

                                    ' Shows the full report with the background colour picked
                                    ' above.
                                    ShowFormRtbTest("vytvoření IČPE ...", pStr, zBackColor)
                                End If
                            Else : Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVytvorIcpe_CSSZ")
                            End If
                        End With
                    Else : Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVytvorIcpe_CSSZ")
                    End If
                Else : Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVytvorIcpe.", "DpnVytvorIcpe_CSSZ")
                End If
            Catch exception As Exception
                Logger.Error(exception)
                Zapis_Chyby_do_Answer_TMP(exception.Message, "DpnVytvorIcpe_CSSZ")
            Finally
                ' A faulted WCF client cannot be closed, only aborted. Close itself can throw, for
                ' example on a timeout, so a failed Close also falls back to Abort and the client
                ' is always released.
                If ikreDpnVytvorIcpePortTypev1.State = CommunicationState.Faulted Then
                    ikreDpnVytvorIcpePortTypev1.Abort()
                Else
                    Try
                        ikreDpnVytvorIcpePortTypev1.Close()
                    Catch
                        ikreDpnVytvorIcpePortTypev1.Abort()
                    End Try
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Sets every scalar field and all five array slots to empty strings, so fields the file
        ''' reader never reaches hold "" rather than Nothing. Initialize must run first. Errors
        ''' appear as a message box only when HlaAll is set and are otherwise ignored.
        ''' </summary>
        Private Shared Sub Vynulovani_DpnVytvorIcpe(ByRef outDpnVytvorIcpe As TypDpnVytvorIcpe)
            Try
                outDpnVytvorIcpe.CertSn = ""
                outDpnVytvorIcpe.CertSubj = ""
                outDpnVytvorIcpe.SuklSn = ""
                outDpnVytvorIcpe.SuklSubj = ""
                outDpnVytvorIcpe.VerzeSluzby = ""
                outDpnVytvorIcpe.DuvodUcel = ""
                outDpnVytvorIcpe.Popis = ""
                outDpnVytvorIcpe.IcpE = ""
                outDpnVytvorIcpe.JmenoUzivatele = ""
                outDpnVytvorIcpe.NazOrd = ""
                outDpnVytvorIcpe.Ico = ""
                outDpnVytvorIcpe.Icz = ""
                outDpnVytvorIcpe.Icp = ""
                outDpnVytvorIcpe.VarSym = ""
                outDpnVytvorIcpe.CisCer = ""
                outDpnVytvorIcpe.IdDatSchr = ""
                outDpnVytvorIcpe.IcoPzs = ""
                outDpnVytvorIcpe.IczPzs = ""
                outDpnVytvorIcpe.NazevRegistrace = ""
                outDpnVytvorIcpe.JmenoLekare = ""
                outDpnVytvorIcpe.KodSsz = ""
                outDpnVytvorIcpe.DatumRegistrace = ""
                outDpnVytvorIcpe.DatumUkonceniRegistrace = ""
                outDpnVytvorIcpe.CisloOrientacni = ""
                outDpnVytvorIcpe.CisloPopisne = ""
                outDpnVytvorIcpe.Dodatek = ""
                outDpnVytvorIcpe.Ulice = ""
                outDpnVytvorIcpe.NazevObce = ""
                outDpnVytvorIcpe.PostovniSmerovaciCislo = ""
                outDpnVytvorIcpe.KodStatu = ""
                For i As Integer = 0 To MaxPol
                    outDpnVytvorIcpe.TelefonniKontakt(i) = ""
                    outDpnVytvorIcpe.EmailovyKontakt(i) = ""
                    outDpnVytvorIcpe.Odbornosti(i) = ""
                Next
            Catch exception As Exception
                If GlobalParams.HlaAll Then MsgBox(exception.Message, MsgBoxStyle.Critical)
            End Try
        End Sub

        ''' <summary>
        ''' Public entry point with no arguments: input comes from DpnVytvorIcpe.tmp and the result
        ''' goes to Answer.tmp, both in GCestaTemp. Errors at any step are recorded with the tag
        ''' "VytvorIcpe" instead of being thrown.
        ''' </summary>
        Public Shared Sub DpnVytvorIcpe()
            Try
                '--------------------------------------------------------------------------------------------------------------
                'test načtení hodnot z .tmp souboru : DpnVytvorIcpe
                Dim outDpnVytvorIcpe = New TypDpnVytvorIcpe
                ' Sizes the arrays before anything touches them.
                outDpnVytvorIcpe.Initialize()
                ' The old answer must be removed first so a stale Answer.tmp is never taken for
                ' this run's result; if deletion fails, nothing is sent.
                If File_Kill(GCestaTemp & "Answer.tmp") Then                        'vymazání starého Answer.tmp
                    ' When GlobalParams.ZVb6 is False, the method writes its own input file with
                    ' sample values; when True, it uses the DpnVytvorIcpe.tmp already in place.
                    If Not GlobalParams.ZVb6 Then
                        Using file As New IO.StreamWriter(GCestaTemp & "DpnVytvorIcpe.tmp", False, System.Text.Encoding.Default)
                            ' One value per line, in exactly the order the reader below assigns
                            ' them: 30 scalar lines, then five phone lines, five email lines and
                            ' five specialty lines, 45 lines in all.
                            file.WriteLine("")                                      'certifikát
                            file.WriteLine("")                                      'subjekt
                            file.WriteLine("<SUKL_CERT_SERIAL>")                    'Sukl cert serial number 
                            file.WriteLine("")                                      'Sukl cert subjekt
                            file.WriteLine("")                                      'Verze služby (volitelný údaj; pokud není vyplněn, použije se default z definice služby)
                            file.WriteLine("")                                      'Důvod/účel (typ GalenTypStringCommon; volitelný údaj)
                            file.WriteLine("")                                      'Popis záznamu (typ GalenTypStringCommon; volitelný údaj)
                            file.WriteLine("95209383")                              'IČPE (9 až 10místný číselný kód; podle posledních informací IČPE vždy 9místné; povinný údaj)
                            file.WriteLine("MUDr. Jan Testovací")                   'Informace o lékaři (volitelný údaj; údaj bohužel neobsahuje samostatně jméno a příjmení!)
                            file.WriteLine("Testovací oddělení")                    'Název ordinace (volitelný údaj; informační)
                            file.WriteLine("47782234")                              'IČO (8místný číselný kód; volitelný údaj; informační)
                            file.WriteLine("57111000")                              'IČZ (8místný číselný kód; povinný údaj; informační)
                            file.WriteLine("")                                      'IČP (8místný číselný kód; volitelný údaj; informační – používá se pouze pro substituci vybraných dokumentů)
                            file.WriteLine("")                                      'Variabilní symbol (typ GalenTypStringCommon; volitelný údaj; informační)
                            file.WriteLine("")                                      'Číslo certifikátu (hex; volitelný údaj; informační)
                            file.WriteLine("")                                      'ID datové schránky (volitelný údaj; informační hlavně pro viewry, je používaný v rámci komunikace ZS – PZS)
                            file.WriteLine("47782234")                              'IČO PZS (8místný číselný kód; povinný údaj)
                            file.WriteLine("57111000")                              'IČZ PZS (8místný číselný kód; povinný údaj)
                            file.WriteLine("Název registrace")                      'Název registrace (typ GalenTypStringCommon; volitelný údaj)
                            file.WriteLine("MUDr. Jan Testovací")                   'Jméno lékaře (tj. Povinný údaj; při importu evidence a zápisu se jedná o povinný údaj (vždy je naplněno jméno a příjmení lékaře);
                            'při realizaci rozhraní CSSZ – NSZI je pro účely vyhledání validní a platné IČPE další důležitý údaj definován obdobně hodnotou „SSZ (SSZ odpovídá hodnotám právě pro rozlišení DPN za popřípadě další služby ApLists’, aplist_check_context’ atd.)
                            file.WriteLine("577")                                   'Kód SSZ = 577 Číselník kódů OSSZ viz http://www.nzip.cz/data/obecne-7
                            ' This value goes through Convert.ToDateTime in
                            ' Fill_IkreDpnVytvorIcpe, so the day.month.year form works only under
                            ' a culture that parses it.
                            file.WriteLine("12.11.2019")                            'Datum registrace (povinný údaj; v případě přímého předávání zprávy pomocí služby DPN ‘IkreDpnCreateRegistraceIcpe’, je možné mít datum registrace v minulosti – tímto způsobem funguje RÚIAN; pokud je zadáno datum > dnešní datum, zpráva je odmítnuta; je možné nahrávat zprávy, kdy Datum registrace < Datum diskontinuace; v případě ‘IkreDpnAktualizaceIcpe’ může být zadané i datum registrace v minulosti)
                            file.WriteLine("")                                      'Datum ukončení registrace (nespecifikováno; volitelný údaj; datum diskontinuace 2079-06-06; IkreDpnAktualizaceIcpe může vyplnit/přepsat datumem menším než 2079-06-06)
                            file.WriteLine("1")                                     'Číslo orientační (volitelný údaj)
                            file.WriteLine("100")                                   'Číslo popisné (volitelný údaj)
                            file.WriteLine("přízemí")                               'Dodatek (volitelný údaj)
                            file.WriteLine("Zkušební")                              'Ulice (typ GalenTypStringCommon; volitelný údaj)
                            file.WriteLine("MOST")                                  'Název obce (typ GalenTypStringCommon; povinný údaj)
                            file.WriteLine("43401")                                 'Poštovní směrovací číslo (povinný údaj; 5místné číslo)
                            file.WriteLine("CZ")                                    'Kód státu (povinný údaj; ISO 3166-1 alpha-2)
                            ' Each list always gets five lines, matching the reader's 0 To MaxPol
                            ' loops; with fewer lines, the next list's values would shift into
                            ' this one.
                            For i As Integer = 0 To 4
                                file.WriteLine("700000000")                         'Telefonní kontakt (opakovaný vstup až 5ti různých kontaktů)
                            Next
                            For i As Integer = 0 To 4
                                file.WriteLine("ordinace@firma.example")            'Emailový kontakt (opakovaný vstup až 5ti různých kontaktů)
                            Next
                            For i As Integer = 0 To 4
                                file.WriteLine("001")                               'Specializace/Odbornost (volitelný údaj; opakovaný vstup až 5ti různých odborností) – v čísle. kodu „05.1 Odbornosti PZS a jejich zdravot. pracovníků jsou odbornosti 001 až 416
                            Next
                            file.Close()
                        End Using
                    End If
                    ' Checked separately because with ZVb6 set the file must already exist;
                    ' without it, the error names the missing input file.
                    If File_Exists(GCestaTemp & "DpnVytvorIcpe.tmp") Then
                        ' Clears all fields so values from a short file stop at "" instead of
                        ' Nothing.
                        Vynulovani_DpnVytvorIcpe(outDpnVytvorIcpe)
                        Using sr As New StreamReader(GCestaTemp & "DpnVytvorIcpe.tmp", System.Text.Encoding.Default)
                            ' Each read is guarded by Peek, so once the end of the file is
                            ' reached, the remaining fields keep "". For example, a 10-line file
                            ' fills CertSn through NazOrd and leaves the rest empty. A blank line
                            ' still uses up its slot as "".
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.CertSn = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.CertSubj = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.SuklSn = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.SuklSubj = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.VerzeSluzby = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.DuvodUcel = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.Popis = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.IcpE = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.JmenoUzivatele = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.NazOrd = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.Ico = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.Icz = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.Icp = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.VarSym = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.CisCer = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.IdDatSchr = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.IcoPzs = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.IczPzs = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.NazevRegistrace = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.JmenoLekare = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.KodSsz = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.DatumRegistrace = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.DatumUkonceniRegistrace = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.CisloOrientacni = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.CisloPopisne = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.Dodatek = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.Ulice = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.NazevObce = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.PostovniSmerovaciCislo = sr.ReadLine()
                            If sr.Peek() >= 0 Then outDpnVytvorIcpe.KodStatu = sr.ReadLine()
                            ' Reads five entries per list in the same order they were written:
                            ' phones, then emails, then specialties.
                            For i As Integer = 0 To MaxPol
                                If sr.Peek() >= 0 Then outDpnVytvorIcpe.TelefonniKontakt(i) = sr.ReadLine()
                            Next
                            For i As Integer = 0 To MaxPol
                                If sr.Peek() >= 0 Then outDpnVytvorIcpe.EmailovyKontakt(i) = sr.ReadLine()
                            Next
                            For i As Integer = 0 To MaxPol
                                If sr.Peek() >= 0 Then outDpnVytvorIcpe.Odbornosti(i) = sr.ReadLine()
                            Next
                            sr.Close()
                        End Using

                        'zpracování
                        DpnVytvorIcpe_CSSZ(outDpnVytvorIcpe)
                    Else : Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVytvorIcpe.tmp' !", "VytvorIcpe")
                    End If
                Else : Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "VytvorIcpe")
                End If
            Catch exception As Exception
                ' Catches failures in file deletion, writing or reading; failures inside
                ' DpnVytvorIcpe_CSSZ are handled there under its own name.
                Zapis_Chyby_do_Answer_TMP(exception.Message, "VytvorIcpe")
            End Try
        End Sub

#End Region
#End Region 'služby DPN - zpráva k ICPE 
    End Class
End Namespace
