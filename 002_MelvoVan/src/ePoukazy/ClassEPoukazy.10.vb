' Defines the structures that describe a voucher document (patient, prescriber, revision, aid
' items and the hearing, optical and treatment sections) and the parameter sets for requests. It
' also holds methods that exchange data with a caller through files in ClassDekl.GCestaTemp. Each
' method deletes or checks Answer.tmp and, unless GlobalParams.ZVb6 is set, writes its input .tmp
' file itself. It then reads that file back line by line and calls the service. Errors are written
' to Answer.tmp through Zapis_Chyby_do_Answer_TMP, while Test_EPOUK writes NOERRORS and the
' reception time there on success.
Imports System.ServiceModel
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.Encoding
Imports System.ServiceModel.Description
Imports MelvoVan.Common
Imports MelvoVan.CUEPService
Imports MelvoVan.OPENeETLite
Imports RestSharp
Imports System.Net

Namespace ePoukazy


    Partial Public Class ClassEPoukazy

        ''' <summary>
        ''' Zpl stays Nothing until Initialize is called, because array fields of a structure are
        ''' not allocated by New.
        ''' </summary>
        Public Structure TypFoniatricka
            Public Zpl() As TypZpl
            Public IndikacniSkupina As String

            Public Sub Initialize()
                ' An upper bound of 10 gives eleven slots, indices 0 through 10.
                ReDim Zpl(10)
            End Sub
        End Structure


        Public Structure TypOko
            Public SferaDioptrie As String
            Public CylindrDp As String
            Public CylindrOsa As String
            Public Addice As String
            Public OdchylkaVertikalni As String
            Public OdchylkaVertikalniPrisma As String
            Public OdchylkaHorizontalni As String
            Public OdchylkaHorizontalniPrisma As String
            Public PrismaDp As String
            ''' <summary>
            ''' Every value, including dioptres and axes, is kept as text exactly as entered.
            ''' </summary>
            Public PrismaBasis As String
        End Structure
        Public Structure TypOpticka
            Public Zpl() As TypZpl
            Public TypPomucky As String
            Public Vzdalenost As String
            Public BifokalniTyp As String
            Public AbsorpcniVrstva As String
            Public PraveOko As TypOko
            Public LeveOko As TypOko
            Public PocSkel As String
            Public ProvedeniSkel() As String

            ''' <summary>
            ''' Both arrays get eleven slots (0..10), and both remain Nothing if Initialize is
            ''' skipped.
            ''' </summary>
            Public Sub Initialize()
                ReDim Zpl(10)
                ReDim ProvedeniSkel(10)
            End Sub
        End Structure
        Public Structure TypLecebna
            Public Zpl() As TypZpl
            Public StupenInkontinence As String
            Public Docasna As String
            Public DocasnaPocetMesicu As String
            Public VlastnikZp As String
            Public Repasovana As String
            Public IcpDelegujicihoOl As String

            Public Sub Initialize()
                ReDim Zpl(10)
            End Sub
        End Structure
        ''' <summary>
        ''' Counts such as PocZpl and PocDg are strings, so callers parse them before use.
        ''' </summary>
        Public Structure TypDoklad
            Public DatumVystaveni As String
            Public PlatnostDo As String
            Public Rodina As String
            Public Pacient As TypPacient
            Public Predepisujici As TypPredepisujici
            Public Revize As TypRevize
            Public PocZpl As String
            Public Foniatricka As TypFoniatricka
            Public Opticka As TypOpticka
            Public Lecebna As TypLecebna
            Public PocDg As String
            Public Dg() As String
            Public Pozn As String
            Public PoznamkaPredepisujiciProZp As String
            Public DruhPojisteni As String
            Public StavPoukazu As String
            Public StavSchvalovani As String
            ''' <summary>
            ''' Only Dg is sized here; the nested Foniatricka, Opticka and Lecebna members need
            ''' their own Initialize calls before their Zpl arrays are indexed.
            ''' </summary>
            Public Sub Initialize()
                ReDim Dg(10)
            End Sub
        End Structure
        Public Structure TypPacient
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
        ''' <summary>
        ''' Field order matches the seven lines of StahnoutPruvodku.tmp, which
        ''' Send_Stahnout_Pruvodku writes and then reads back.
        ''' </summary>
        Public Structure TypPoukazDotaz
            Public IdDokladu As String
            Public Uzivatel As String
            Public PassWord As String
            Public SuklSn As String
            Public KodPracoviste As String
            Public VerzeDr As String
            Public SwKlienta As String
            Public Stav As String
        End Structure
        Public Structure TypPredepisujici
            Public Uzivatel As String
            Public Password As String
            Public Oddeleni As String
            Public Icz As String
            Public Icp As String
            Public Pzs As String
            Public Telefon As String
            Public Email As String
            Public Odbornost As String
            Public Podpis As String
        End Structure
        Public Structure TypRevize
            Public SpecifikacePozadavku As String
            Public Zduvodneni As String
            Public ZadankaPzs As String
            Public DatumSignalniKod As String
            Public DatumPodani As String
        End Structure

        ''' <summary>
        ''' Field order matches the seven lines of TestEPouk.tmp used by Get_Test_EPOUK_Result.
        ''' </summary>
        Public Structure TypTestEPoukaz
            Public UserName As String
            Public PassWord As String
            Public QCertSn As String
            Public SuklSn As String
            Public KodPracoviste As String
            Public VerzeDr As String
            Public SwKlienta As String
        End Structure

        Public Structure TypZpl
            Public Kod As String
            Public Nazev As String
            Public Skupina As String
            Public Mnozstvi As String
            Public Mj As String
            Public Uhrada As String
            Public Nezamenovat As String
            Public IdZpZdroj As String
        End Structure
        Public Structure TypZprava
            Public IdZpravy As String
            Public VerzeDr As String
            Public SwKlienta As String
        End Structure

        Public Structure TypZalozitPoukaz
            Public TypPoukazu As String
            Public QCertSn As String
            Public QCertSubj As String
            Public SuklSn As String
            Public SuklSubj As String
            Public CestaCise As String
            Public CestaData As String
            Public NazevMdb As String
            Public Doklad As TypDoklad
            Public Zprava As TypZprava
            Public AnoPdf As String
        End Structure

        Public Structure TypZalozitVydej
            Public IdDokladu As String
            Public UserName As String
            Public PassWord As String
            Public QCertSn As String
            Public SuklSn As String
            Public KodPracoviste As String
            Public Icz As String
            Public Telefon As String
            Public DatumVydeje As String
            Public Mnozstvi As String
            Public Kod As String
            Public IdZpEpo As String
            Public Zprava As TypZprava

        End Structure


        ''' <summary>
        ''' Builds the request for Stahnout_Pruvodku from StahnoutPruvodku.tmp. When ZVb6 is false
        ''' the file is first generated from Naplneni_IO_Udaju; otherwise it must already exist.
        ''' Missing directories or files end the call with an error recorded in Answer.tmp.
        ''' </summary>
        Public Shared Sub Send_Stahnout_Pruvodku(Optional test As Boolean = False)
            Dim GIoPoukaz As TypPoukazDotaz : GIoPoukaz = New TypPoukazDotaz
            Try
                If Not ClassFce.Directory_Exists(ClassDekl.GCestaTemp) Then
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " + ClassDekl.GCestaTemp + " !", "Send_Stahnout_Pruvodku")
                    Exit Sub
                End If
                ' Any earlier Answer.tmp is removed first, so only a file written during this call
                ' can be read as this call's answer.
                ClassFce.File_Kill(ClassDekl.GCestaTemp + "Answer.tmp")

                If Not GlobalParams.ZVb6 Then
                    Using sw = New StreamWriter(ClassDekl.GCestaTemp + "StahnoutPruvodku.tmp", False, [Default])
                        ' The test flag is passed through here, so the same file route serves both
                        ' test and normal runs.
                        Naplneni_IO_Udaju(GIoPoukaz.IdDokladu, GIoPoukaz.Uzivatel, GIoPoukaz.PassWord, GIoPoukaz.SuklSn, GIoPoukaz.KodPracoviste, GIoPoukaz.VerzeDr, GIoPoukaz.SwKlienta, test, False)
                        ' These writes must keep the same order as the reads below; swapping two
                        ' lines on one side would shift every later field.
                        sw.WriteLine(GIoPoukaz.IdDokladu)
                        sw.WriteLine(GIoPoukaz.Uzivatel)
                        sw.WriteLine(GIoPoukaz.PassWord)
                        sw.WriteLine(GIoPoukaz.SuklSn)
                        sw.WriteLine(GIoPoukaz.KodPracoviste)
                        sw.WriteLine(GIoPoukaz.VerzeDr)
                        sw.WriteLine(GIoPoukaz.SwKlienta)
                        sw.Close()
                    End Using
                End If

                ' When ZVb6 is true nothing above writes this file, so this check alone decides
                ' whether the request proceeds.
                If Not ClassFce.File_Exists(ClassDekl.GCestaTemp + "StahnoutPruvodku.tmp") Then
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'StahnoutPruvodku.tmp',  se vstupními údaji !", "Send_Stahnout_Pruvodku")
                    Exit Sub
                End If
                Using sr = New StreamReader(ClassDekl.GCestaTemp + "StahnoutPruvodku.tmp", [Default])
                    ' Each read is guarded by Peek, so a file with fewer than seven lines leaves
                    ' the remaining fields at Nothing instead of throwing.
                    If sr.Peek() >= 0 Then GIoPoukaz.IdDokladu = sr.ReadLine()
                    If sr.Peek() >= 0 Then GIoPoukaz.Uzivatel = sr.ReadLine()
                    If sr.Peek() >= 0 Then GIoPoukaz.PassWord = sr.ReadLine()
                    If sr.Peek() >= 0 Then GIoPoukaz.SuklSn = sr.ReadLine()
                    If sr.Peek() >= 0 Then GIoPoukaz.KodPracoviste = sr.ReadLine()
                    If sr.Peek() >= 0 Then GIoPoukaz.VerzeDr = sr.ReadLine()
                    If sr.Peek() >= 0 Then GIoPoukaz.SwKlienta = sr.ReadLine()
                End Using
                Stahnout_Pruvodku(GIoPoukaz)
            Catch ex As Exception
                Logger.Error(ex)
                ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Stahnout_Pruvodku")
            End Try
        End Sub


        ''' <summary>
        ''' Sends one ping to the service and returns the server's reception time as text, or
        ''' Nothing on any failure after the error has been written to Answer.tmp. The
        ''' inSCertifikatem flag chooses between the signed AppPingZEP call and the unsigned AppPing
        ''' call.
        ''' </summary>
        Private Shared Function Get_Test_EPOUK_Result(inSCertifikatem As Boolean) As String
            Dim TestU As TypTestEPoukaz : TestU = New TypTestEPoukaz
            Dim zepService As CuepWebServiceSoapClient = Nothing
            Try

                If Not ClassFce.Directory_Exists(ClassDekl.GCestaTemp) Then
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " + ClassDekl.GCestaTemp + " !", "Get_Test_EPOUK_Result")
                    Return Nothing
                End If
                If Not GlobalParams.ZVb6 Then
                    ' Unless ZVb6 is set, the fixed test values are written to TestEPouk.tmp and
                    ' then read back below, so the file is always the single source for the
                    ' request fields.
                    Using sw = New StreamWriter(ClassDekl.GCestaTemp + "TestEPouk.tmp", False, [Default])
                        TestU.UserName = "YOUR-TEST-USER-ID"
                        TestU.PassWord = "YOUR-TEST-PASSWORD"
                        TestU.QCertSn = "YOUR-QCERT-SERIAL"
                        TestU.SuklSn = "YOUR-SUKL-CERT-SERIAL"
                        TestU.KodPracoviste = "YOUR-WORKPLACE-CODE"
                        TestU.VerzeDr = "202311A"
                        TestU.SwKlienta = "QuadeDexsro"
                        sw.WriteLine(TestU.UserName)
                        sw.WriteLine(TestU.PassWord)
                        sw.WriteLine(TestU.QCertSn)
                        sw.WriteLine(TestU.SuklSn)
                        sw.WriteLine(TestU.KodPracoviste)
                        sw.WriteLine(TestU.VerzeDr)
                        sw.WriteLine(TestU.SwKlienta)
                        sw.Close()
                    End Using
                End If
                If Not ClassFce.File_Exists(ClassDekl.GCestaTemp + "TestEPouk.tmp") Then
                    ClassFce.Zapis_Chyby_do_Answer_TMP("Schází soubor  'TestEPouk.tmp', se vstupními údaji !", "Get_Test_EPOUK_Result")
                    Return Nothing
                End If
                Using sr = New StreamReader(ClassDekl.GCestaTemp + "TestEPouk.tmp", [Default])
                    ' Same Peek guard as in Send_Stahnout_Pruvodku: missing trailing lines leave
                    ' fields unset rather than failing.
                    If sr.Peek() >= 0 Then TestU.UserName = sr.ReadLine()
                    If sr.Peek() >= 0 Then TestU.PassWord = sr.ReadLine()
                    If sr.Peek() >= 0 Then TestU.QCertSn = sr.ReadLine()
                    If sr.Peek() >= 0 Then TestU.SuklSn = sr.ReadLine()
                    If sr.Peek() >= 0 Then TestU.KodPracoviste = sr.ReadLine()
                    If sr.Peek() >= 0 Then TestU.VerzeDr = sr.ReadLine()
                    If sr.Peek() >= 0 Then TestU.SwKlienta = sr.ReadLine()
                End Using

                zepService = New CuepWebServiceSoapClient

                ' The client certificate is looked up in the current user's personal store by the
                ' serial number taken from the SuklSn line; if no match is found, this throws and
                ' the Catch returns Nothing.
                zepService.ClientCredentials.ClientCertificate.SetCertificate(
                                   StoreLocation.CurrentUser,
                                   StoreName.My,
                                   X509FindType.FindBySerialNumber,
                                   TestU.SuklSn)

                Dim soap_cert_ping_type As zprava_zep_dotaz_type
                Dim soap_nocert_ping_type As zprava_bez_dotaz_type
                Dim soap_pristupujici_doklad_dotaz_type As New pristupujici_doklad_dotaz_type
                Dim soap_zprava_dotaz_type As zprava_dotaz_type
                Dim Vysledek As zprava_bez_odpoved_type
                Dim _Prijato As String


                ' The requesting user and workplace go into the document part, which both ping
                ' variants share.
                soap_pristupujici_doklad_dotaz_type.Pristupujici = New identifikace_pristupujiciho_type
                With soap_pristupujici_doklad_dotaz_type.Pristupujici
                    .Uzivatel = TestU.UserName
                    .Pracoviste = TestU.KodPracoviste
                End With


                soap_zprava_dotaz_type = New zprava_dotaz_type

                With soap_zprava_dotaz_type
                    ' A fresh GUID per call gives each message its own ID, and the send time is
                    ' the local clock.
                    .ID_Zpravy = Guid.NewGuid.ToString
                    .Verze = TestU.VerzeDr
                    .Odeslano = DateTime.Now
                    .SW_Klienta = TestU.SwKlienta
                End With

                If inSCertifikatem Then
                    'pokud je požadavek zaslán v 1.4 verzi, musí být podepsán
                    zepService.Endpoint.Behaviors.Add(New HackBehavior(TestU.UserName, TestU.PassWord, True, TestU.QCertSn))
                    ' Only the signed variant passes QCertSn to HackBehavior, with the flag set to
                    ' True.
                    soap_cert_ping_type = New zprava_zep_dotaz_type

                    soap_cert_ping_type.Doklad = soap_pristupujici_doklad_dotaz_type
                    soap_cert_ping_type.Zprava = soap_zprava_dotaz_type
                    Vysledek = zepService.AppPingZEP(soap_cert_ping_type)
                Else
                    'pokud je požadavek zaslán v původní 1.3 verzi, už se nepodepisuje
                    zepService.Endpoint.Behaviors.Add(New HackBehavior(TestU.UserName, TestU.PassWord, False, ""))

                    soap_nocert_ping_type = New zprava_bez_dotaz_type
                    soap_nocert_ping_type.Doklad = soap_pristupujici_doklad_dotaz_type
                    soap_nocert_ping_type.Zprava = soap_zprava_dotaz_type
                    Vysledek = zepService.AppPing(soap_nocert_ping_type)
                End If
                ' When HlaAll is set, the values sent and the reply fields are shown in a text
                ' window before the result is returned.
                If GlobalParams.HlaAll Then
                    Dim txt As String = "  ---------------------  ODESLÁNO:  ----------------------------" + vbCrLf
                    txt = ClassFce.RtbStr(txt, "ID lékaře", TestU.UserName)
                    txt = ClassFce.RtbStr(txt, "Heslo", TestU.PassWord)
                    txt = ClassFce.RtbStr(txt, "QCert SN", TestU.QCertSn)
                    txt = ClassFce.RtbStr(txt, "SÚKL SN", TestU.SuklSn)
                    txt = ClassFce.RtbStr(txt, "Kód pracoviště", TestU.KodPracoviste)
                    txt = ClassFce.RtbStr(txt, "Verze DR", TestU.VerzeDr)
                    txt = ClassFce.RtbStr(txt, "SW klienta", TestU.SwKlienta)
                    txt += "  ---------------------  PŘIJATO:   ----------------------------" + vbCrLf
                    With Vysledek.ZpravaOdpoved
                        txt = ClassFce.RtbStr(txt, "ID_Zpravy", .ID_Zpravy)
                        txt = ClassFce.RtbStr(txt, "Verze DR", .Verze)
                        txt = ClassFce.RtbStr(txt, "Odesláno", .Odeslano)
                        txt = ClassFce.RtbStr(txt, "Aplikace", .Aplikace)
                        txt = ClassFce.RtbStr(txt, "ID_Podani", .ID_Podani)
                        txt = ClassFce.RtbStr(txt, "Přijato", .Prijato)
                    End With
                    If inSCertifikatem Then
                        ClassFce.ShowFormRtbTest("test ePoukazu s certifikátem ...", txt, Color.White)
                    Else
                        ClassFce.ShowFormRtbTest("test ePoukazu bez certifikátu ...", txt, Color.White)
                    End If
                End If

                ' Date and time are formatted with the current culture's short date and long time
                ' patterns and joined by two spaces, so the exact text depends on regional
                ' settings.
                _Prijato = Vysledek.ZpravaOdpoved.Prijato.ToShortDateString + "  " + Vysledek.ZpravaOdpoved.Prijato.ToLongTimeString
                Return _Prijato

            Catch ex As Exception
                Logger.Error(ex)
                ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Get_Test_EPOUK_Result")
                Return Nothing
            Finally
                ' Runs on every path, including when the Catch fires before the client was created
                ' and zepService is still Nothing.
                ZavritKlienta(zepService)
            End Try
        End Function


        ''' <summary>
        ''' Answer.tmp ends up with NOERRORS and the time on success. On failure,
        ''' Get_Test_EPOUK_Result has already written its error there, and this method adds nothing.
        ''' </summary>
        Public Shared Sub Test_EPOUK(inSCertifikatem As Boolean)
            Try
                ' Deleting the old answer first means a failed run never leaves an earlier
                ' NOERRORS result behind.
                ClassFce.File_Kill(ClassDekl.GCestaTemp + "Answer.tmp")
                Dim cas As String
                cas = Get_Test_EPOUK_Result(inSCertifikatem)
                If Not IsNothing(cas) Then
                    Using sw = New StreamWriter(ClassDekl.GCestaTemp + "Answer.tmp", False, [Default])
                        sw.WriteLine("NOERRORS")
                        sw.WriteLine(cas)
                    End Using
                End If
            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then
                    MsgBox(ex.Message)
                End If
            End Try
        End Sub


        Public Shared Sub All_Poukaz()
            Dim test As Boolean = True

            Try


            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then
                    MsgBox(ex.Message)
                End If
            End Try
        End Sub

    End Class



End Namespace
