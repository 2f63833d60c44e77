' Runs a connectivity test against a SOAP web service and records the result in Answer.tmp in the
' temp folder. Dpn_TestService writes the test inputs to TestDpn.tmp as sixteen lines, unless
' GlobalParams.ZVb6 is set, in which case the file must already exist. It then reads the file back
' into a TypDpnTestService and hands it to Send_DpnTestService. That method picks a client
' certificate by serial number, builds the request with Fill_IkreDpnTestService, calls the
' service, and writes either a success line or, through Pis_Chyba_Answer, the error details. When
' GlobalParams.HlaAll is true, Pis_Vysledky_DpnTestService_FrmRtb also builds a readable report
' that is shown in a form.
Imports System.IO
Imports System.Drawing
Imports MelvoVan.Common

Namespace Dpn

''' <summary>
''' Every member is Shared and only Dpn_TestService is public, so a call to Dpn_TestService drives
''' the whole sequence: delete the old answer, prepare the input file, read it, send the request and
''' record the result.
''' </summary>
Public Class ClassDpnTestService

    ''' <summary>
    ''' Used only by the exception handler of Send_DpnTestService, alongside the error text written
    ''' for the caller.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Holds one test request's inputs as strings. The fields are written to and read from
    ''' TestDpn.tmp in declaration order, one per line, so reordering fields here requires the same
    ''' change in both the write block and the read block of Dpn_TestService.
    ''' </summary>
    Public Structure TypDpnTestService
        ''' <summary>
        ''' CertSn and CertSubj are only printed in the report; they do not take part in choosing
        ''' the certificate for the call.
        ''' </summary>
        Public CertSn As String           'certifikát odesílající jednotky (společné údaje)
        Public CertSubj As String         'certifikát odesílající jednotky (společné údaje)
        ''' <summary>
        ''' SuklSn is the value passed to FindBySerialNumber when Send_DpnTestService selects the
        ''' client certificate from the current user's store; SuklSubj is only printed in the
        ''' report.
        ''' </summary>
        Public SuklSn As String           'certifikát SUKL (společné údaje)
        Public SuklSubj As String         'certifikát SUKL (společné údaje)
        '-------------------------------------------
        Public VerzeSluzby As String      '<verzeSluzby>1.16.0</verzeSluzby> !!!!
        Public DuvodUcel As String        'nikdy nevyplní
        Public Popis As String            '<UzivatelskaIdentifikace>
        ''' <summary>
        ''' Copied into KlientInfo.KlientId without the Je_Text check that the optional fields get.
        ''' </summary>
        Public IcpE As String             '<ICP>
        Public PriJmeLek As String        'nikdy nevyplní
        Public NazOrd As String           '<NazevOrganizace> je nevždy
        Public Ico As String              '<ICO>
        ''' <summary>
        ''' Icz and Icp never reach the request object; they appear only in the report's list of
        ''' sent values.
        ''' </summary>
        Public Icz As String              'nikdy nevyplní
        Public Icp As String              'nikdy nevyplní
        Public VarSym As String           'nikdy nevyplní
        Public CisCer As String           'nikdy nevyplní
        Public IdDatSchr As String        'nikdy nevyplní
    End Structure

    ''' <summary>
    ''' Writes the error outcome to the already open answer writer. The first line is typDpn, which
    ''' the caller passes as its own method name. For a status of CHYBA it writes two lines per
    ''' detail entry: the subcode name, then its description. For an application status of CHYBA or
    ''' VAROVANI it writes Item and Popis of the first detail entry only, with fixed placeholder
    ''' text when either is Nothing. The caller must have checked OdpovedHlavicka, OdpovedInfo,
    ''' Status and AplikacniStatus for Nothing, because they are dereferenced here without checks.
    ''' </summary>
    Private Shared Sub Pis_Chyba_Answer(ByVal typDpn As String, ByRef response As DpnTestService.IkreDpnTestServiceOdpovedType, ByRef fw As StreamWriter)
        '=================================
        ClassFce.Pis_Answer(fw, typDpn)
        Try
            With response
                With .OdpovedHlavicka.OdpovedInfo.Status
                    Select Case .VysledekKod
                        ' OK adds nothing here; the application status below may still hold the
                        ' error that sent the caller into this method.
                        Case DpnTestService.StatusKodType.OK
                        Case DpnTestService.StatusKodType.CHYBA
                            If Not IsNothing(.VysledekDetail) Then
                                For index As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(index)
                                        Select Case .ChybaSubKod
                                            Case DpnTestService.ChybaSubKodType.PREKROCEN_CAS
                                                ClassFce.Pis_Answer(fw, "PREKROCEN_CAS")
                                            Case DpnTestService.ChybaSubKodType.PREKROCEN_SEZNAM
                                                ClassFce.Pis_Answer(fw, "PREKROCEN_SEZNAM")
                                            Case DpnTestService.ChybaSubKodType.NENI_OPRAVNENI
                                                ClassFce.Pis_Answer(fw, "NENI_OPRAVNENI")
                                            Case DpnTestService.ChybaSubKodType.NEPLATNY_CAS
                                                ClassFce.Pis_Answer(fw, "NEPLATNY_CAS")
                                            Case DpnTestService.ChybaSubKodType.NEPLATNA_VERZE
                                                ClassFce.Pis_Answer(fw, "NEPLATNA_VERZE")
                                            Case DpnTestService.ChybaSubKodType.NENI_K_DISPOZICI
                                                ClassFce.Pis_Answer(fw, "NENI_K_DISPOZICI")
                                            Case DpnTestService.ChybaSubKodType.NEVALIDNI_DATA
                                                ClassFce.Pis_Answer(fw, "NEVALIDNI_DATA")
                                            Case DpnTestService.ChybaSubKodType.APLIKACNI_CHYBA
                                                ClassFce.Pis_Answer(fw, "APLIKACNI_CHYBA")
                                            Case DpnTestService.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                ClassFce.Pis_Answer(fw, "SPECIFIKACE_V_POPISU")
                                            ' Any subcode not listed above, including values added
                                            ' to the enum later, is written as NEZNAMA_CHYBA.
                                            Case Else
                                                ClassFce.Pis_Answer(fw, "NEZNAMA_CHYBA")
                                        End Select
                                        ClassFce.Pis_Answer(fw, .Popis)
                                    End With
                                Next
                            End If
                        Case Else
                    End Select
                End With
                ' An application status of OK writes nothing. For the other two codes, entries
                ' after index 0 are not written to the file, although the on-screen report lists
                ' all of them.
                With .AplikacniStatus
                    Select Case .VysledekKod
                        Case DpnTestService.AplikacniStatusKodType.CHYBA
                            If Not IsNothing(.VysledekDetail) Then
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else
                                    ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) item.")
                                End If
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else
                                    ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.CHYBA VysledekDetail(0) popis.")
                                End If
                            End If
                        Case DpnTestService.AplikacniStatusKodType.VAROVANI
                            If Not IsNothing(.VysledekDetail) Then
                                If Not IsNothing(.VysledekDetail(0).Item) Then
                                    ClassFce.Pis_Answer(fw, .VysledekDetail(0).Item)
                                Else
                                    ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) item.")
                                End If
                                If Not IsNothing(.VysledekDetail(0).Popis) Then
                                    ClassFce.Pis_Answer(fw, .VysledekDetail(0).Popis)
                                Else
                                    ClassFce.Pis_Answer(fw, "Neznámý AplikacniStatusKodType.VAROVANI VysledekDetail(0) popis.")
                                End If
                            End If
                    End Select
                End With
            End With
        Catch Ex As Exception
            ' An exception stops the listing where it occurred. Its message becomes the last line
            ' in the file instead of propagating, so the caller's Using block still closes the
            ' file.
            ClassFce.Pis_Answer(fw, Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a readable summary of both status blocks to pStr, which the caller passes ByRef and
    ''' keeps extending. Every label is padded to 40 characters so the values line up in one column:
    ''' "  Chyba:" is 8 characters, so 32 spaces follow it and the value starts at column 41. Unlike
    ''' Pis_Chyba_Answer, this method also lists detail entries for OK results and every entry of
    ''' the application status, not just the first.
    ''' </summary>
    Private Shared Sub Pis_Vysledky_DpnTestService_FrmRtb(ByRef pStr As String, ByRef response As DpnTestService.IkreDpnTestServiceOdpovedType)
        '=================================
        Try
            With response
                pStr = pStr & "  ---------------------  VÝSLEDKY -----------------------------------" & vbCrLf
                ' přišla nejspíš CHYBA v parametrech záhlaví: 
                ' 1. DpnTestService.StatusType() OK / CHYBA
                ' 2. AplikacniStatusType() OK / CHYBA
                With .OdpovedHlavicka.OdpovedInfo.Status
                    ' A status code other than OK or CHYBA adds no lines to the report.
                    Select Case .VysledekKod
                        Case DpnTestService.StatusKodType.OK
                            pStr = pStr & "  Výsledek kód:".PadRight(40) & "OK" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For index As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(index)
                                        pStr = pStr & "  Popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        Case DpnTestService.StatusKodType.CHYBA
                            pStr = pStr & "  Výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For index As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(index)
                                        Select Case .ChybaSubKod
                                            Case DpnTestService.ChybaSubKodType.PREKROCEN_CAS
                                                pStr = pStr & "  Chyba:".PadRight(40) & "PREKROCEN_CAS" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.PREKROCEN_SEZNAM
                                                pStr = pStr & "  Chyba:".PadRight(40) & "PREKROCEN_SEZNAM" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.NENI_OPRAVNENI
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NENI_OPRAVNENI" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.NEPLATNY_CAS
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEPLATNY_CAS" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.NEPLATNA_VERZE
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEPLATNA_VERZE" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.NENI_K_DISPOZICI
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NENI_K_DISPOZICI" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.NEVALIDNI_DATA
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEVALIDNI_DATA" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.APLIKACNI_CHYBA
                                                pStr = pStr & "  Chyba:".PadRight(40) & "APLIKACNI_CHYBA" & vbCrLf
                                            Case DpnTestService.ChybaSubKodType.SPECIFIKACE_V_POPISU
                                                pStr = pStr & "  Chyba:".PadRight(40) & "SPECIFIKACE_V_POPISU" & vbCrLf
                                            Case Else
                                                pStr = pStr & "  Chyba:".PadRight(40) & "NEZNAMA_CHYBA" & vbCrLf
                                        End Select
                                        ' The description is appended after every subcode,
                                        ' including the NEZNAMA_CHYBA fallback, so each error
                                        ' entry takes two report lines.
                                        pStr = pStr & "  Popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        Case Else
                    End Select
                End With
                With .AplikacniStatus
                    ' An application status code other than the three listed here adds no lines.
                    Select Case .VysledekKod
                        Case DpnTestService.AplikacniStatusKodType.OK
                            pStr = pStr & "  AS výsledek kód:".PadRight(40) & "OK" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For index As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(index)
                                        pStr = pStr & "  AS Item:".PadRight(40) & .Item & vbCrLf
                                        pStr = pStr & "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        Case DpnTestService.AplikacniStatusKodType.CHYBA
                            pStr = pStr & "  AS výsledek kód:".PadRight(40) & "CHYBA" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For index As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(index)
                                        pStr = pStr & "  AS chyba:".PadRight(40) & .Item & vbCrLf
                                        pStr = pStr & "  AS popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                        Case DpnTestService.AplikacniStatusKodType.VAROVANI
                            pStr = pStr & "  AP výsledek kód:".PadRight(40) & "VAROVANI" & vbCrLf
                            If Not IsNothing(.VysledekDetail) Then
                                For index As Integer = 0 To .VysledekDetail.Length - 1
                                    With .VysledekDetail(index)
                                        pStr = pStr & "  AS varování:".PadRight(40) & .Item & vbCrLf
                                        pStr = pStr & "  AS varování popis:".PadRight(40) & .Popis & vbCrLf
                                    End With
                                Next
                            End If
                    End Select
                End With
            End With
        Catch Ex As Exception
            ' On an exception the text built so far is kept and the message is appended, so the
            ' report shows where it stopped.
            pStr = pStr + Ex.Message & vbCrLf
        End Try
    End Sub

    ''' <summary>
    ''' Builds the request object from dpnData. Optional text fields are copied only when
    ''' ClassFce.Je_Text accepts them, so rejected values leave the request member at its default
    ''' rather than set to an empty string. On any exception the message goes to
    ''' ClassFce.Zapis_Chyby_do_Answer_TMP and Nothing is returned. Send_DpnTestService checks for
    ''' Nothing before calling the service.
    ''' </summary>
    Private Shared Function Fill_IkreDpnTestService(ByRef dpnData As TypDpnTestService) As DpnTestService.IkreDpnTestServiceType
        '=================================
        Dim dpnTestServiceType As New DpnTestService.IkreDpnTestServiceType
        Try
            With dpnTestServiceType
                If ClassFce.Je_Text(dpnData.VerzeSluzby) Then
                    .verzeSluzby = dpnData.VerzeSluzby
                End If
                .PozadavekHlavicka = New DpnTestService.IkreDpnPozadavekHlavickaType
                With .PozadavekHlavicka
                    ' Fixed operation code sent in the header; it does not depend on dpnData.
                    .KodSluzby = "IkreDpnTestService"
                    .PozadavekInfo = New DpnTestService.PozadavekInfoType
                    With .PozadavekInfo
                        ' The timestamp is the moment the request is built. It is formatted with
                        ' the round-trip "o" pattern and converted back to a Date with CDate.
                        .Cas = CDate(Now.ToString("o"))
                        If ClassFce.Je_Text(dpnData.DuvodUcel) Then
                            .DuvodUcel = dpnData.DuvodUcel
                        End If
                        If ClassFce.Je_Text(dpnData.Popis) Then
                            .Popis = dpnData.Popis
                        End If
                        ' The request asks for B2B as both its input and its output channel; the
                        ' report labels these values "6=B2B".
                        .VstupniKanalId = DpnTestService.KanalIdType.B2B
                        .PozadovanyVystupniKanalId = DpnTestService.KanalIdType.B2B
                    End With
                    .KlientInfo = New DpnTestService.KlientInfoType
                    With .KlientInfo
                        ' The client type is always PZS for this test, whatever dpnData contains.
                        .TypKlienta = DpnTestService.TypKlientaType.PZS  '<TypKlienta>PZS</TypKlienta>
                        .KlientId = dpnData.IcpE
                        If ClassFce.Je_Text(dpnData.PriJmeLek) Then
                            .JmenoUzivatele = dpnData.PriJmeLek
                        End If
                        .OrganizaceInfo = New DpnTestService.KlientInfoTypeOrganizaceInfo
                        With .OrganizaceInfo
                            If ClassFce.Je_Text(dpnData.NazOrd) Then
                                .NazevOrganizace = dpnData.NazOrd
                            End If
                            If ClassFce.Je_Text(dpnData.Ico) Then
                                .ICO = dpnData.Ico
                            End If
                            If ClassFce.Je_Text(dpnData.VarSym) Then
                                .VariabilniSymbol = dpnData.VarSym
                            End If
                            If ClassFce.Je_Text(dpnData.CisCer) Then
                                .CisloCertifikatu = dpnData.CisCer
                            End If
                        End With
                        If ClassFce.Je_Text(dpnData.IdDatSchr) Then
                            .IdentifikatorDatoveSchranky = dpnData.IdDatSchr
                        End If
                    End With
                End With
                ' The data part is created empty: the test call carries only the header.
                .PozadavekData = New DpnTestService.IkrDpnTestServiceVstupDataType
                With .PozadavekData
                End With
                ' OveritPodpisSpecified must be True alongside the value. With the XmlSerializer
                ' "Specified" pattern, a False flag would leave the element out of the message and
                ' the service would not receive the False value.
                .OveritPodpis = False
                .OveritPodpisSpecified = True
            End With
            Return dpnTestServiceType
        Catch ex As Exception
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_IkreDpnTestService")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Performs the service call for dpnData and records its outcome. Either Answer.tmp is written
    ''' with "NOERRORS" and the response time, or with the error details from Pis_Chyba_Answer.
    ''' Failures before a usable response are reported through ClassFce.Zapis_Chyby_do_Answer_TMP
    ''' instead. When GlobalParams.HlaAll is true it also shows a report that combines the status
    ''' summary, the values from dpnData and the values echoed back in the response header.
    ''' </summary>
    Private Shared Sub Send_DpnTestService(ByRef dpnData As TypDpnTestService)
        '=================================
        Dim clrBackColor As Color = Color.MistyRose
        Dim pStr As String = Nothing
        Dim myDpnTestServiceType As DpnTestService.IkreDpnTestServiceType = Nothing
        Dim port As New DpnTestService.IkreDpnTestServicePortTypev1Client

        '------------WS call-----------------------------
        Dim response As DpnTestService.IkreDpnTestServiceOdpovedType = Nothing
        ' ServicePointManager is process-wide, so this forces TLS 1.2 for every later connection
        ' made by the process, not just this client.
        System.Net.ServicePointManager.SecurityProtocol =
            System.Net.SecurityProtocolType.Tls12
        Try
            '------------------------------------------------------------
            pStr = dpnData.SuklSn
            ' pStr briefly holds the certificate serial number here and is not used again in this
            ' method. The certificate must be in the current user's personal store; the lookup is
            ' done by serial number.
            port.ClientCredentials.ClientCertificate.SetCertificate(
              System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser, System.Security.Cryptography.X509Certificates.StoreName.My,
              System.Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber, pStr)
            '------------------------------------------------------------
            myDpnTestServiceType = Fill_IkreDpnTestService(dpnData)
            ' Fill_IkreDpnTestService has already recorded the exception message; this adds a
            ' second entry naming the failed step before the call is skipped.
            If IsNothing(myDpnTestServiceType) Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Chybně vyplněná Fill_IkreDpnTestService", "Send_DpnTestService")
                Exit Sub
            End If
            ' Synchronous call; a transport, certificate or SOAP fault surfaces as an exception
            ' and is handled by the Catch block below.
            response = port.IkreDpnTestService(myDpnTestServiceType)

            If IsNothing(response) Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_DpnTestService")
                Exit Sub

            End If
            With response
                ' All four parts are dereferenced later by Pis_Chyba_Answer and by the report. A
                ' response missing any of them is treated like no response and reported the same
                ' way.
                If Not IsNothing(.OdpovedHlavicka) AndAlso Not IsNothing(.AplikacniStatus) _
                AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo) AndAlso Not IsNothing(.OdpovedHlavicka.OdpovedInfo.Status) Then
                    ' Answer.tmp is overwritten, not appended, and uses the system's default ANSI
                    ' code page, so readers of the file must use the same encoding.
                    Using fw As StreamWriter = New StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                        ' Success requires both the transport status and the application status to
                        ' be OK; either one being anything else sends the outcome to
                        ' Pis_Chyba_Answer.
                        If .OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnTestService.StatusKodType.OK And
                            .AplikacniStatus.VysledekKod = DpnTestService.AplikacniStatusKodType.OK Then
                            ClassFce.Pis_Answer(fw, "NOERRORS")
                            ' The second success line is the response time as day.month.year with
                            ' a 24-hour clock, with dots and colons as separators and two-digit
                            ' fields except the year.
                            ClassFce.Pis_Answer(fw, .OdpovedHlavicka.OdpovedInfo.Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                            clrBackColor = Color.White
                        Else
                            ' The method name is passed as the header line, so error answers start
                            ' with "Send_DpnTestService".
                            Pis_Chyba_Answer("Send_DpnTestService", response, fw)
                        End If
                        fw.Close()
                    End Using
                    ' The report is built only after Answer.tmp has been closed, so the file
                    ' result does not depend on HlaAll.
                    If GlobalParams.HlaAll = True Then ' test spojení EPN
                        Dim Str_txt_Medical As String = ""
                        Pis_Vysledky_DpnTestService_FrmRtb(Str_txt_Medical, response)
                        Str_txt_Medical = Str_txt_Medical & "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbCrLf
                        ' Each ClassFce.RtbStr call takes the accumulated text plus a label and
                        ' value and returns the extended text, which must be assigned back to keep
                        ' it.
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Kód služby ADR", response.OdpovedHlavicka.KodSluzby)
                        If Not IsNothing(response.OdpovedHlavicka.PozadavekInfo) Then
                            Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Čas odeslání ADR", response.OdpovedHlavicka.PozadavekInfo.Cas)
                            Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Vstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                            Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Výstup.kanál(6=B2B)", response.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                        End If
                        If Not IsNothing(response.OdpovedHlavicka.KlientInfo) Then Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta(4=PZS)", response.OdpovedHlavicka.KlientInfo.TypKlienta)
                        ' The sent values come from dpnData, not from the request object, so
                        ' fields that Fill_IkreDpnTestService left out still appear with their raw
                        ' text.
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Číslo Q cert", dpnData.CertSn)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Subjekt Q cert", dpnData.CertSubj)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Číslo SÚKL cert", dpnData.SuklSn)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Subjekt SÚKL cert", dpnData.SuklSubj)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Verze služby", dpnData.VerzeSluzby)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Důvod/účel", dpnData.DuvodUcel)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Popis", dpnData.Popis)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "IČPE", dpnData.IcpE)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Příjmení lékaře", dpnData.PriJmeLek)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Název ordinace", dpnData.NazOrd)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "IČO", dpnData.Ico)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "IČZ", dpnData.Icz)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "IČP", dpnData.Icp)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Var. symbol", dpnData.VarSym)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Číslo certifikátu", dpnData.CisCer)
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "ID datové schránky", dpnData.IdDatSchr)
                        '------------------------
                        Str_txt_Medical = Str_txt_Medical & "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbCrLf
                        ' From here on, the values are read from the response header, which lets
                        ' the report compare them with the sent values listed above.
                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Verze služby", response.verzeSluzby)
                        With response.OdpovedHlavicka
                            Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "JEČ", .JednotneEvidencniCislo)
                            Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Kód služby", .KodSluzby)
                            If Not IsNothing(.KlientInfo) Then
                                With .KlientInfo
                                    Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                    Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Jméno uživatele", .JmenoUzivatele)
                                    Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Klient ID", .KlientId)
                                    With .OrganizaceInfo
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Číslo certifikátu", .CisloCertifikatu)
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "IČO", .ICO)
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Název organizace", .NazevOrganizace)
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Variabilní symbol", .VariabilniSymbol)
                                    End With
                                    ' Turns the client type enum into its name; any value outside
                                    ' the five listed types is shown as "???".
                                    If .TypKlienta = DpnTestService.TypKlientaType.FO Then
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta", "FO")
                                    ElseIf .TypKlienta = DpnTestService.TypKlientaType.OSVC Then
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta", "OSVC")
                                    ElseIf .TypKlienta = DpnTestService.TypKlientaType.OVM Then
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta", "OVM")
                                    ElseIf .TypKlienta = DpnTestService.TypKlientaType.PO Then
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta", "PO")
                                    ElseIf .TypKlienta = DpnTestService.TypKlientaType.PZS Then
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta", "PZS")
                                    Else
                                        Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Typ klienta", "???")
                                    End If
                                End With
                            End If
                            With .OdpovedInfo
                                ' The response time uses the same format as the second success
                                ' line of Answer.tmp.
                                Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Odpověd ID", .OdpovedId)
                                Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Požadavek ID", .PozadavekId)
                            End With
                        End With
                        ' The response data and its Vysledek are optional, so both are checked and
                        ' the line is simply left out when either is Nothing.
                        If Not IsNothing(response.OdpovedData) Then
                            If Not IsNothing(response.OdpovedData.Vysledek) Then
                                Str_txt_Medical = ClassFce.RtbStr(Str_txt_Medical, "Výsledek", response.OdpovedData.Vysledek)
                            End If
                        End If
                        ' The title, the report text and the background colour chosen above are
                        ' passed to the form.
                        ClassFce.ShowFormRtbTest("test spojení EPN ...", Str_txt_Medical, clrBackColor)
                    End If
                Else
                    ' The response arrived but without the nested status parts; the same "no
                    ' answer" message as a Nothing response is recorded.
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "Send_DpnTestService")
                    Exit Sub
                End If
            End With
        Catch ex As Exception
            ' The full exception goes to the NLog log, while only the message is written for the
            ' caller.
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_DpnTestService")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the struct's text fields to empty strings before the input file is read, so a field
    ''' with no matching line in a short file stays empty.
    ''' </summary>
    Private Shared Sub Vynulovani_DpnTestService(ByRef dpnTestService As TypDpnTestService)
        '=================================
        Try
            dpnTestService.CertSn = ""
            dpnTestService.CertSubj = ""
            dpnTestService.SuklSn = ""
            dpnTestService.SuklSubj = ""
            dpnTestService.VerzeSluzby = ""
            dpnTestService.DuvodUcel = ""
            dpnTestService.Popis = ""
            dpnTestService.IcpE = ""
            dpnTestService.PriJmeLek = ""
            dpnTestService.NazOrd = ""
            dpnTestService.Ico = ""
            dpnTestService.VarSym = ""
            dpnTestService.CisCer = ""
            dpnTestService.IdDatSchr = ""
        Catch ex As Exception
            ' A reset failure is shown in a message box only when HlaAll is set; otherwise it is
            ' silently ignored.
            If GlobalParams.HlaAll = True Then
                MsgBox(ex.Message, vbCritical)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point. The previous Answer.tmp is deleted first, so any Answer.tmp present
    ''' afterwards comes from this run. The input values always pass through TestDpn.tmp: they are
    ''' either generated here or supplied in advance when GlobalParams.ZVb6 is set. Exceptions are
    ''' recorded with ClassFce.Zapis_Chyby_do_Answer_TMP rather than thrown to the caller.
    ''' </summary>
    Public Shared Sub Dpn_TestService()
        '=================================
        Try
            Dim dpnTestService = New TypDpnTestService
            ' If the old answer cannot be removed, the test stops, because a stale answer could be
            ' mistaken for this run's result.
            If Not ClassFce.File_Kill(ClassDekl.GCestaTemp & "Answer.tmp") Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  '" & "Answer.tmp" & "' !", "Dpn_TestService")
                Exit Sub
            End If
            ' With ZVb6 False this method writes its own sample inputs. With ZVb6 True it writes
            ' nothing here, and TestDpn.tmp must already exist in the temp folder.
            If Not GlobalParams.ZVb6 Then
                Using fw As StreamWriter = New StreamWriter(ClassDekl.GCestaTemp & "TestDpn.tmp", False, System.Text.Encoding.Default)
                    dpnTestService.CertSn = ""
                    dpnTestService.CertSubj = ""
                    ' Fixed serial number used later to select the client certificate; the
                    ' certificate with this serial must be present in the current user's store.
                    dpnTestService.SuklSn = "5800000CC8C04F8C30932C713F000100000CC8"
                    dpnTestService.SuklSubj = ""
                    dpnTestService.VerzeSluzby = "1.16.0"
                    dpnTestService.DuvodUcel = ""
                    dpnTestService.Popis = "SampleSoft;Doctor;10.18/2024"
                    dpnTestService.IcpE = "95209383"
                    dpnTestService.PriJmeLek = ""
                    dpnTestService.NazOrd = "Ordinace praktického lékaře"
                    dpnTestService.Ico = "47782234"
                    dpnTestService.Icz = ""
                    dpnTestService.Icp = ""
                    dpnTestService.VarSym = ""
                    dpnTestService.CisCer = ""
                    dpnTestService.IdDatSchr = ""
                    ' The write order here is the line layout of TestDpn.tmp and must match the
                    ' read order below, field for field.
                    fw.WriteLine(dpnTestService.CertSn)
                    fw.WriteLine(dpnTestService.CertSubj)
                    fw.WriteLine(dpnTestService.SuklSn)
                    fw.WriteLine(dpnTestService.SuklSubj)
                    fw.WriteLine(dpnTestService.VerzeSluzby)
                    fw.WriteLine(dpnTestService.DuvodUcel)
                    fw.WriteLine(dpnTestService.Popis)
                    fw.WriteLine(dpnTestService.IcpE)
                    fw.WriteLine(dpnTestService.PriJmeLek)
                    fw.WriteLine(dpnTestService.NazOrd)
                    fw.WriteLine(dpnTestService.Ico)
                    fw.WriteLine(dpnTestService.Icz)
                    fw.WriteLine(dpnTestService.Icp)
                    fw.WriteLine(dpnTestService.VarSym)
                    fw.WriteLine(dpnTestService.CisCer)
                    fw.WriteLine(dpnTestService.IdDatSchr)
                    fw.Close()
                End Using
            End If
            ' Covers the ZVb6 case, where no file was written above; the test stops with an error
            ' instead of sending empty values.
            If Not ClassFce.File_Exists(ClassDekl.GCestaTemp & "TestDpn.tmp") Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  '" & "TestDpn.tmp" & "' !", "Dpn_TestService")
                Exit Sub
            End If
            ' Clears any values assigned above, so every field sent comes from the file.
            Vynulovani_DpnTestService(dpnTestService)
            Using fr As StreamReader = New StreamReader(ClassDekl.GCestaTemp & "TestDpn.tmp", System.Text.Encoding.Default)
                ' Each Peek check stops assignment once the file ends, so a short file fills
                ' fields in order and leaves the rest empty. For example, a three-line file sets
                ' CertSn, CertSubj and SuklSn only. An empty line still counts as a line and
                ' assigns an empty string.
                If fr.Peek >= 0 Then dpnTestService.CertSn = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.CertSubj = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.SuklSn = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.SuklSubj = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.VerzeSluzby = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.DuvodUcel = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.Popis = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.IcpE = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.PriJmeLek = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.NazOrd = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.Ico = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.Icz = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.Icp = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.VarSym = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.CisCer = fr.ReadLine()
                If fr.Peek >= 0 Then dpnTestService.IdDatSchr = fr.ReadLine()
                fr.Close()
            End Using
            ' The result is available only in Answer.tmp and, when HlaAll is set, in the report
            ' form; nothing is returned to the caller.
            Send_DpnTestService(dpnTestService)
            Exit Sub
        Catch ex As Exception
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_TestService")
        End Try
    End Sub

End Class

End Namespace
