' Runs a connectivity test against the e-prescription web service and reports when the server
' received the test message, then declares the structures that hold prescription, test, status and
' cancellation data. Test_ERCP first deletes Answer.tmp, then calls Get_Test_ERCP_Result. On
' success it writes a NOERRORS line followed by the received timestamp. Get_Test_ERCP_Result reads
' credentials and certificate serial numbers from TestERcp.tmp in GCestaTemp, sets up a
' CUERLekarClient with a client certificate and a HackBehavior, and sends either AppPing or
' AppPingZEP. Every failure is logged, passed to Zapis_Chyby_do_Answer_TMP, and ends with Nothing
' returned.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common
Imports MelvoVan.CUERService

Namespace eRecept
Partial Public Class ClassERecepty


#Region "Privátní funkce"

#Region "Test"
    ''' <summary>
    ''' Returns the server's Prijato time as "short date, two spaces, long time", or Nothing on any
    ''' failure: a missing temp directory, a missing input file, or an error from the certificate or
    ''' the service. inSCertifikatem chooses the ZEP ping, which also uses the qualified certificate
    ''' serial number.
    ''' </summary>
    Private Shared Function Get_Test_ERCP_Result(ByVal inSCertifikatem As Boolean) As String
        Try
            ' GCestaTemp is joined directly to file names below, so it must end with a path
            ' separator.
            If Directory_Exists(GCestaTemp) = False Then
                Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & GCestaTemp & " !", "Get_Test_Ercp_Result")
                Return Nothing
            End If


            Dim Test_ERcp As TypTestERecept

            ' When ZVb6 is False, the input file is rewritten with fixed values on every call,
            ' overwriting whatever was there. Otherwise the file must already exist, or the check
            ' below returns Nothing.
            If ZVb6 = False Then
                Using sw As New StreamWriter(GCestaTemp & "TestERcp.tmp", False, System.Text.Encoding.Default)
                    Test_ERcp.UserName = "YOUR_USER_ID"
                    Test_ERcp.PassWord = "YOUR_PASSWORD"
                    Test_ERcp.QCertSn = "YOUR_QCERT_SN"
                    Test_ERcp.SuklSn = "YOUR_SUKL_CERT_SN"
                    Test_ERcp.VerzeDr = "201704E"
                    ' The six values are written one per line, in the same order the reader below
                    ' consumes them.
                    Test_ERcp.SwKlienta = "ExampleVendor"

                    sw.WriteLine(Test_ERcp.UserName)
                    sw.WriteLine(Test_ERcp.PassWord)
                    sw.WriteLine(Test_ERcp.QCertSn)
                    sw.WriteLine(Test_ERcp.SuklSn)
                    sw.WriteLine(Test_ERcp.VerzeDr)
                    sw.WriteLine(Test_ERcp.SwKlienta)
                    sw.Close()
                End Using
            End If

            If File_Exists(GCestaTemp & "TestERcp.tmp") = False Then
                Zapis_Chyby_do_Answer_TMP("Schází soubor  'TestERcp.tmp', se vstupními údaji !", "Get_Test_Ercp_Result")
                Return Nothing
            End If

            ' A field is read only while Peek reports more data. With a shorter file, the trailing
            ' fields of the local structure keep their earlier values: Nothing when ZVb6 is True,
            ' or the values just written otherwise.
            Using sr As New StreamReader(GCestaTemp & "TestERcp.tmp", System.Text.Encoding.Default)
                If sr.Peek >= 0 Then Test_ERcp.UserName = sr.ReadLine
                If sr.Peek >= 0 Then Test_ERcp.PassWord = sr.ReadLine
                If sr.Peek >= 0 Then Test_ERcp.QCertSn = sr.ReadLine
                If sr.Peek >= 0 Then Test_ERcp.SuklSn = sr.ReadLine
                If sr.Peek >= 0 Then Test_ERcp.VerzeDr = sr.ReadLine
                If sr.Peek >= 0 Then Test_ERcp.SwKlienta = sr.ReadLine
            End Using


            Dim srvc = New CUERLekarClient


            ' The SUKL serial number selects the transport client certificate from the current
            ' user's personal store. An exception raised by this lookup is caught by the outer
            ' handler.
            srvc.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, Test_ERcp.SuklSn)


            ' Both variants pass the user name and password; only the certificate variant also
            ' passes True and the qualified certificate serial number.
            If inSCertifikatem Then
                srvc.Endpoint.Behaviors.Add(New HackBehavior(Test_ERcp.UserName, Test_ERcp.PassWord, True, Test_ERcp.QCertSn))
            Else
                srvc.Endpoint.Behaviors.Add(New HackBehavior(Test_ERcp.UserName, Test_ERcp.PassWord, False, ""))
            End If


            ' ##### Zadání paramtrů a odeslání požadavku   #####

            ' Vyplnění hlavičky požadavků
            Dim tPozadBezOdp_Bez_zepreferencovani As zprava_bez_dotaz_type
            Dim tPozadBezOdp_Se_zepreferencovanim As zprava_zep_dotaz_type

            ' Both request wrappers are created, but only the one that matches inSCertifikatem
            ' gets the header and is sent.
            tPozadBezOdp_Bez_zepreferencovani = New zprava_bez_dotaz_type
            tPozadBezOdp_Se_zepreferencovanim = New zprava_zep_dotaz_type


            ' Each call gets a new GUID as its message ID and the local current time as its send
            ' time. The version and client name come from the input file.
            Dim Hlavička_požadavku = New zprava_dotaz_type

            With Hlavička_požadavku
                .ID_Zpravy = Guid.NewGuid.ToString
                .Odeslano = DateTime.Now()
                .Verze = Test_ERcp.VerzeDr
                .SW_Klienta = Test_ERcp.SwKlienta
            End With


            ' AppPing and AppPingZEP both return zprava_bez_odpoved_type, so this one variable
            ' holds either reply.
            Dim tVysledekBezOdp_Bez_zepreferencovani As zprava_bez_odpoved_type
            Try
                If inSCertifikatem Then
                    tPozadBezOdp_Se_zepreferencovanim.Zprava = Hlavička_požadavku
                    tVysledekBezOdp_Bez_zepreferencovani = srvc.AppPingZEP(tPozadBezOdp_Se_zepreferencovanim)
                Else
                    tPozadBezOdp_Bez_zepreferencovani.Zprava = Hlavička_požadavku
                    tVysledekBezOdp_Bez_zepreferencovani = srvc.AppPing(tPozadBezOdp_Bez_zepreferencovani)
                End If
                ' Close runs only after a successful call. On any exception the client is aborted
                ' instead and the exception is rethrown to the outer handler, which logs it and
                ' returns Nothing.
                srvc.Close()
            Catch
                srvc.Abort()
                Throw
            End Try


            ' With HlaAll set, the sent values are shown in plain text, including the password,
            ' together with the received header fields, in a test window titled by variant.
            If HlaAll Then
                Dim S As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                ' Each RtbStr call takes the text built so far, a label and a value, and its
                ' return value replaces S.
                S = RtbStr(S, "ID lékaře", Test_ERcp.UserName)
                S = RtbStr(S, "Heslo", Test_ERcp.PassWord)
                S = RtbStr(S, "QCert SN", Test_ERcp.QCertSn)
                S = RtbStr(S, "SÚKL SN", Test_ERcp.SuklSn)
                S = RtbStr(S, "Verze DR", Test_ERcp.VerzeDr)
                S = RtbStr(S, "SW klienta", Test_ERcp.SwKlienta)

                S = S & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                With tVysledekBezOdp_Bez_zepreferencovani.Zprava
                    S = RtbStr(S, "ID_Podani", .ID_Podani)
                    S = RtbStr(S, "ID_Zpravy", .ID_Zpravy)
                    S = RtbStr(S, "Verze DR", .Verze)
                    S = RtbStr(S, "Odesláno", .Odeslano)
                    S = RtbStr(S, "Přijato", .Prijato)
                End With


                If inSCertifikatem Then
                    ShowFormRtbTest("test eReceptu s certifikátem ...", S, Color.White)
                Else
                    ShowFormRtbTest("test eReceptu bez certifikátu ...", S, Color.White)
                End If


            End If
            Dim TestERcp_Result As String


            ' The output uses the current culture's short date and long time formats, joined by
            ' two spaces. Test_ERCP writes this string as the second line of Answer.tmp.
            TestERcp_Result = tVysledekBezOdp_Bez_zepreferencovani.Zprava.Prijato.ToShortDateString & "  " & tVysledekBezOdp_Bez_zepreferencovani.Zprava.Prijato.ToLongTimeString
            Return TestERcp_Result


        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Get_Test_Ercp_Result")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Answer.tmp is deleted before the test so an earlier result is not left behind. It is
    ''' recreated only when a result string comes back. On failure, any content comes only from
    ''' Zapis_Chyby_do_Answer_TMP.
    ''' </summary>
    Public Shared Sub Test_ERCP(ByVal inSCertifikatem As Boolean)
        Try
            File_Kill(GCestaTemp & "Answer.tmp")

            Dim sRcp As String = Get_Test_ERCP_Result(inSCertifikatem)

            If Not IsNothing(sRcp) Then
                Using sw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                    sw.WriteLine("NOERRORS")
                    sw.WriteLine(sRcp)
                End Using
            End If
        Catch ex As Exception
            Logger.Error(ex)
            ' Exceptions that reach this handler, such as one from writing Answer.tmp, are always
            ' logged. A message box is shown only when HlaAll is set.
            If HlaAll Then MsgBox(ex.Message)
        End Try
    End Sub

#End Region


#End Region

#Region "Structure"

    ''' <summary>
    ''' Every field except Doklad and Zprava is a String, including those whose names suggest
    ''' Boolean, Date or Double values. Any conversion therefore happens wherever these fields are
    ''' read.
    ''' </summary>
    Public Structure TypERecept
        Public QCertSn As String
        Public QCertSubj As String
        Public SuklSn As String
        Public SuklSubj As String
        Public CestaCise As String
        Public CestaData As String
        Public NazevMdb As String
        Public TypRcp As String
        Public PocLeku As String
        Public PocSlozekIplp As String
        Public Doklad As TypDoklad
        Public Zprava As TypZprava
        Public PassWord As String
        Public SpecifikaceZz As String
        Public AnoPozn As String
        Public AnoSloz As String
        Public AnoPdf As String
        Public AnoQrCode As String
        Public AnoPass As String
        Public OdLeva As String
        Public OdShora As String
        Public RezStr1 As String
        Public RezStr2 As String
        Public RezStr3 As String
        Public RezStr4 As String
        Public RezStr5 As String
        Public RezBool1 As String
        Public RezBool2 As String
        Public RezBool3 As String
        Public RezDate1 As String
        Public RezDate2 As String
        Public RezDate3 As String
        Public RezDouble1 As String
        Public RezDouble2 As String
        Public RezDouble3 As String
    End Structure
#End Region

#Region "Test_Struktur"
    ''' <summary>
    ''' Holds the six lines of TestERcp.tmp, in the same order as the fields are declared.
    ''' </summary>
    Public Structure TypTestERecept
        Public UserName As String
        Public PassWord As String
        Public QCertSn As String
        Public SuklSn As String
        Public VerzeDr As String
        Public SwKlienta As String
    End Structure
#End Region

#Region "Erp recept struktura"
    ''' <summary>
    ''' The same three header values as the service request header, kept as strings.
    ''' </summary>
    Public Structure TypZprava
        Public IdZpravy As String
        Public Verze As String
        Public SwKlienta As String
    End Structure

    Public Structure TypPredepisujici
        Public IdLekar As String
        Public Oddeleni As String
        Public Icz As String
        Public Icp As String
        Public Pzs As String
        Public Telefon As String
        Public Email As String
        Public Odbornost As String
        Public Kraj As String
        Public Heslo As String
        Public Podpis As String
    End Structure

    Public Structure TypDoporucujici
        Public Prijmeni As String
        Public Jmena As String
        Public Nazev As String
        Public Icz As String
        Public Icp As String
        Public Ic As String
        Public Dic As String
        Public Telefon As String
        Public Odbornost As String
    End Structure


    Public Structure TypPacientERecept
        Public Prijmeni As String
        Public Jmena As String
        Public DatumNarozeni As String
        Public NazevUlice As String
        Public CisloPopisne As String
        Public CisloEvidencni As String
        Public CisloOrientacni As String
        Public NazevObce As String
        Public NazevCastiObce As String
        Public NazevOkresu As String
        Public Psc As String
        Public DruhDokladu As String
        Public CisloDokladu As String
        Public Rob As String
        Public Cp As String
        Public Zp As String
        Public Telefon As String
        Public Email As String
        Public Notifikace As String
        Public Veznice As String
        Public Hmotnost As String
        Public Pohlavi As String


    End Structure


    Public Structure TypDoklad
        Public DatumVystaveni As String
        Public PlatnostDo As String
        Public Akutni As String
        Public Rodina As String
        Public Preshranicni As String
        Public Opakovani As String
        Public Pacient As TypPacientERecept
        Public Predepisujici As TypPredepisujici
        Public Doporucujici As TypDoporucujici
        Public Plp() As TypPlp
        Public Pozn As String
        Public UpozornitLekare As String
        Public Stav As String
        Public DruhPojisteni As String
        Public ModryPruh As String


        ''' <summary>
        ''' ReDim Plp(10) creates 11 elements (indexes 0 to 10) and drops any existing items.
        ''' Structures have no automatic call to this method, so Plp stays Nothing until Initialize
        ''' is called.
        ''' </summary>
        Sub Initialize()


            ReDim Plp(10)

        End Sub
    End Structure


    Public Structure TypHvlp
        Public Kod As String
        Public Atc As String
        Public Nazev As String
        Public Forma As String
        Public Sila As String
        Public CestaPodani As String
        Public Baleni As String
    End Structure

    Public Structure TypIplp

        Public PostupPripravy As String
        Public Nazev As String
        Public CestaPodani As String
        Public Slozka() As TypSlozka

        ''' <summary>
        ''' Like TypDoklad.Initialize, this creates 11 empty Slozka entries (indexes 0 to 10) and
        ''' discards earlier ones. Until it is called, Slozka is Nothing.
        ''' </summary>
        Sub Initialize()


            ReDim Slozka(10)

        End Sub

    End Structure

    Public Structure TypInn
        Public Nazev As String
        Public Forma As String
        Public Sila As String
        Public CestaPodani As String
        Public Baleni As String
    End Structure


    Public Structure TypSlozka
        Public Mnozstvi As String
        Public Jednotka As String
        Public Nazev As String
        Public Surovina As String
        Public HvlpReg As String
    End Structure

    ''' <summary>
    ''' Each item holds HvlpReg, HvlpNereg, Iplp and Inn side by side as value fields, so all four
    ''' always exist. Nothing in this structure limits how many of them are filled. Iplp.Slozka
    ''' still needs its own Initialize call.
    ''' </summary>
    Public Structure TypPlp
        Public Mnozstvi As String
        Public Navod As String
        Public Diagnoza As String
        Public PridruzenaDiagnoza As String
        Public Uhrada As String
        Public HvlpReg As TypHvlp
        Public HvlpNereg As TypHvlp
        Public Iplp As TypIplp
        Public Inn As TypInn
        Public Nezamenovat As String
        Public Prekroceni As String
        Public ZadankaZp As String
        Public IdLpZdroj As String
    End Structure

    ''' <summary>
    ''' Carries both certificate serial numbers, the document and submission IDs, the doctor's
    ''' credentials and a header, for a status query.
    ''' </summary>
    Public Structure TypStavRcp
        Public QCertSn As String
        Public SuklSn As String
        Public IdDokladu As String
        Public IdPodani As String
        Public IdLekar As String
        Public Pzs As String
        Public Heslo As String
        Public Zprava As TypZprava
    End Structure

    ''' <summary>
    ''' Like TypStavRcp, but identifies the document by AutorizacniId and IdDokladu and adds
    ''' DuvodZruseni for a cancellation request.
    ''' </summary>
    Public Structure TypDelRcp
        Public QCertSn As String
        Public SuklSn As String
        Public AutorizacniId As String
        Public IdDokladu As String
        Public DuvodZruseni As String
        Public IdLekar As String
        Public Pzs As String
        Public Heslo As String
        Public Zprava As TypZprava
    End Structure



#End Region

End Class
End Namespace
