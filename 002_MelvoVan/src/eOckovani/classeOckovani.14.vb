' Downloads vaccine batch data from the SÚKL service and runs a connectivity test against the
' eOčkování web service, exchanging data with the caller through text files in GCestaTemp.
' eOckovani_Sarze deletes Answer.tmp, generates eOckovaniSarze.tmp, then reads it, validates it,
' checks both database files and calls Get_eOckovani_Sarze. Reading fills the shared globals
' GCestaData, GKartotekaMdb, GCestaCise and GCiselnikyMdb, which the later steps use, so the calls
' must run in that order. Test_EOCKO pings the service through Get_Test_EOCKO_Result and writes
' NOERRORS and the reply time to Answer.tmp. Failures are reported through
' Zapis_Chyby_do_Answer_TMP.
Imports System.IO
Imports System.Data.OleDb
Imports RestSharp
Imports System.Text
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.eZpravy
Imports MelvoVan.eOckovani.Engine
Imports MelvoVan.CUZOService
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common.HackBehavior
Imports System.ServiceModel

Namespace eOckovani
Partial Public Class ClasseOckovani

#Region "Deklarace"

    ''' <summary>
    ''' Like most input structures below, it starts with two directory-and-file pairs,
    ''' CestaData/KartotekaMdb and CestaCise/CiselnikyMdb, and ends with the string fields Rez1 to
    ''' Rez5. The batch flow keeps the same pairs in the shared globals rather than in a structure.
    ''' </summary>
    Public Structure TypNacistVypisProvedenehoOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public IdPacKar As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public CisloDokladu As String
        Public DruhDokladu As String
        Public IdDokladu As String
        Public DatumOd As Date
        Public DatumDo As Date
        Public NemocKod As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypNacistZaznamOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public IdDokladu As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypPripravitZaznamOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public IdPacKar As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public CisloDokladu As String
        Public DruhDokladu As String
        Public Kod As String
        Public Sarze As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypStahnoutDavkyOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public Datum As Date
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypStahnoutVypisProvedenehoOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public IdPacKar As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public CisloDokladu As String
        Public DruhDokladu As String
        Public IdDokladu As String
        Public DatumOd As Date
        Public DatumDo As Date
        Public NemocKod As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypStahnoutZaznamOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public IdDokladu As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    ''' <summary>
    ''' The declaration order differs from the line order of TestEOcko.tmp, which is UserName,
    ''' PassWord, QCertSn, SuklSn, KodPracoviste, VerzeDr, SwKlienta. Only the file order matters to
    ''' the writer and reader below.
    ''' </summary>
    Public Structure TypTestEOckovani
        Public UserName As String
        Public PassWord As String
        Public QCertSn As String
        Public SuklSn As String
        Public KodPracoviste As String
        Public VerzeDr As String
        Public SwKlienta As String
    End Structure

    Public Structure TypZalozitZaznamOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public IdPacKar As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public CisloDokladu As String
        Public DruhDokladu As String
        Public OckovaciPrukaz As String
        Public Kod As String
        Public Nazev As String
        Public Mnozstvi As Double
        Public Mj As String
        Public Onemocneni As String
        Public PoradiDavky As String
        Public DatumPristiDavkyOd As Date
        Public DatumPristiDavkyDo As Date
        Public Uhrada As String
        Public DatumAplikace As Date
        Public Exspirace As Date
        Public Sarze As String
        Public CestaPodani As String
        Public MistoPodani As String
        Public StranaPodani As String
        Public KvadrantPodani As String
        Public CleneniOckovani As String
        Public Puvod As String
        Public OckovaciSchema As String
        Public Pozn As String
        Public IdPripravy As String
        Public Icp As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypZrusitZaznamOckovaniVstup
        Public CestaData As String
        Public KartotekaMdb As String
        Public CestaCise As String
        Public CiselnikyMdb As String
        Public QCertSn As String
        Public PassWord As String
        Public VerzeDr As String
        Public IdDokladu As String
        Public DuvodZruseni As String
        Public Rez1 As String
        Public Rez2 As String
        Public Rez3 As String
        Public Rez4 As String
        Public Rez5 As String
    End Structure

    Public Structure TypeOckovaniSarzeVstup
        Public SuklSn As String
        Public ParamName As String
    End Structure

    ''' <summary>
    ''' Reads eOckovaniSarze.tmp in the system ANSI encoding. Each Peek guard stops reading at end
    ''' of file, so a short file still returns True. Any global or field after the last line then
    ''' keeps its previous value, which can be Nothing. Kontrola_Naplneni_eOckovani_SarzeVstup
    ''' catches those gaps later.
    ''' </summary>
    Private Shared Function Nacteni_eOckovani_SarzeVstup_Tmp(ByRef outeOckovaniSarzeVstup As TypeOckovaniSarzeVstup) As Boolean
        Try
            Using reader As New StreamReader(GCestaTemp & "eOckovaniSarze.tmp", System.Text.Encoding.Default)
                ' Fixed line contract: the data directory, the card-file database name, the
                ' code-list directory and the code-list database name, then the SÚKL serial and
                ' the parameter name.
                If reader.Peek >= 0 Then GCestaData = reader.ReadLine()           '1
                If reader.Peek >= 0 Then GKartotekaMdb = reader.ReadLine()        '2
                If reader.Peek >= 0 Then GCestaCise = reader.ReadLine()           '3
                If reader.Peek >= 0 Then GCiselnikyMdb = reader.ReadLine()        '4
                If reader.Peek >= 0 Then outeOckovaniSarzeVstup.SuklSn = reader.ReadLine()          '5
                If reader.Peek >= 0 Then outeOckovaniSarzeVstup.ParamName = reader.ReadLine()       '6
                reader.Close()
            End Using
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_eOckovani_SarzeVstup_Tmp")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the four globals and the two fields in a fixed order and stops at the first one that
    ''' fails Je_Text. For example, with only GCiselnikyMdb empty, it returns False and Answer.tmp
    ''' gets the code-list database message. The Finally block still runs after each Return. It
    ''' writes Errs only when Errs is set, so a passing check writes nothing. An exception is
    ''' reported through the same path.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_eOckovani_SarzeVstup(ByRef outeOckovaniSarzeVstup As TypeOckovaniSarzeVstup) As Boolean
        Dim Errs As String = ""
        Try
            If Not Je_Text(GCestaData) Then
                Errs = "Schází cesta k databázovému souboru kartotéky !"
                Return False
            End If
            If Not Je_Text(GKartotekaMdb) Then
                Errs = "Schází název databázového souboru kartotéky !"
                Return False
            End If
            If Not Je_Text(GCestaCise) Then
                Errs = "Schází cesta k databázovému souboru číselníků !"
                Return False
            End If
            If Not Je_Text(GCiselnikyMdb) Then
                Errs = "Schází název databázového souboru číselníků !"
                Return False
            End If
            If Not Je_Text(outeOckovaniSarzeVstup.SuklSn) Then
                Errs = "Schází sériové číslo SÚKL certifikátu !"
                Return False
            End If
            If Not Je_Text(outeOckovaniSarzeVstup.ParamName) Then
                Errs = "Schází název počítače !"
                Return False
            End If
            Return True
        Catch ex As Exception
            Errs = ex.Message
            Logger.Error(ex)
            Return False
        Finally
            If Je_Text(Errs) Then Zapis_Chyby_do_Answer_TMP(Errs, "Kontrola_Naplneni_eOckovani_SarzeVstup")
        End Try
    End Function

    ''' <summary>
    ''' Runs the batch download. Every early Exit Sub leaves the result to whatever was last written
    ''' to Answer.tmp.
    ''' </summary>
    Public Shared Sub eOckovani_Sarze()
        Try
            Try
                GFormCekej_Show("Čekejte, probíhá načítání šarží vakcín ze systému SÚKL ...")
                ' The connectivity check comes first, so no files are touched while offline.
                If IsConnectionAvailable() = False Then
                    'zápis chyby do souboru Answer.tmp:
                    Zapis_Chyby_do_Answer_TMP("Nelze spustit odesílání očkování do systému ISIN, není připojení k Internetu!", "eOckovani_Sarze")
                    Exit Sub
                End If
                Dim eOckovaniSarzeVstup As New TypeOckovaniSarzeVstup
                ' Removes any stale Answer.tmp from an earlier run, so the reporting failure paths
                ' below and Get_eOckovani_Sarze leave a fresh answer. GCestaTemp is joined by
                ' plain concatenation, so it must end with a path separator.
                File_Kill(GCestaTemp & "Answer.tmp")
                If Generace_eOckovani_SarzeVstup_Tmp() = False Then Exit Sub
                ' Guards the case where generation reports success but the input file is still
                ' missing.
                If File_Exists(GCestaTemp & "eOckovaniSarze.tmp") = False Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  " & "eOckovaniSarze.tmp".ToUpperInvariant & " !", "eOckovani_Sarze")
                    Exit Sub
                End If
                ' Reading must come before the check, because the check inspects the globals that
                ' reading sets.
                If Nacteni_eOckovani_SarzeVstup_Tmp(eOckovaniSarzeVstup) = False Then Exit Sub
                If Kontrola_Naplneni_eOckovani_SarzeVstup(eOckovaniSarzeVstup) = False Then Exit Sub
                ' The database paths use Path.Combine, so these directories work with or without a
                ' trailing separator.
                If File_Exists(Path.Combine(GCestaData, GKartotekaMdb)) = False Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  " & GKartotekaMdb.ToUpperInvariant & " !", "eOckovani_Sarze")
                    Exit Sub
                End If
                If File_Exists(Path.Combine(GCestaCise, GCiselnikyMdb)) = False Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  " & GCiselnikyMdb.ToUpperInvariant & " !", "eOckovani_Sarze")
                    Exit Sub
                End If

                ' Runs only after every file and field check has passed, and receives the
                ' structure holding the SÚKL serial and parameter name.
                Get_eOckovani_Sarze(eOckovaniSarzeVstup)
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "eOckovani_Sarze")
            End Try
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Returns the service's receive time as text, or Nothing on any failure after writing the
    ''' error to Answer.tmp. The flag chooses between the certificate-signed ping (AppPingZEP) and
    ''' the plain ping (AppPing).
    ''' </summary>
    Private Shared Function Get_Test_EOCKO_Result(ByVal inSCertifikatem As Boolean) As String
        Dim vTestEOckovani As TypTestEOckovani
        Dim client As CuzoWebServiceSoapClient = Nothing
        Try
            If Directory_Exists(GCestaTemp) = False Then
                Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & GCestaTemp & " !", "Get_Test_EOCKO_Result")
                Return Nothing
            End If
            ' When ZVb6 is False, the method writes TestEOcko.tmp itself with fixed values and
            ' overwrites any existing file. Otherwise it expects the file to have been written by
            ' the caller beforehand.
            If GlobalParams.ZVb6 = False Then
                Using writer As New StreamWriter(GCestaTemp & "TestEOcko.tmp", False, System.Text.Encoding.Default)
                    vTestEOckovani.UserName = "YOUR_USER_ID"
                    vTestEOckovani.SuklSn = "YOUR_SUKL_CERT_SERIAL"
                    vTestEOckovani.QCertSn = "YOUR_QCERT_SERIAL"
                    vTestEOckovani.PassWord = "YOUR_PASSWORD"
                    vTestEOckovani.KodPracoviste = "YOUR_WORKPLACE_CODE"
                    vTestEOckovani.VerzeDr = "202201B"
                    vTestEOckovani.SwKlienta = "DemoKlient"
                    writer.WriteLine(vTestEOckovani.UserName)                                                               '1
                    writer.WriteLine(vTestEOckovani.PassWord)                                                            '2
                    writer.WriteLine(vTestEOckovani.QCertSn)                                                                '3
                    writer.WriteLine(vTestEOckovani.SuklSn)                                                                '4
                    writer.WriteLine(vTestEOckovani.KodPracoviste)                                                                '5
                    writer.WriteLine(vTestEOckovani.VerzeDr)                                                                '6
                    writer.WriteLine(vTestEOckovani.SwKlienta)
                    writer.Close()
                End Using
            End If
            If File_Exists(GCestaTemp & "TestEOcko.tmp") = False Then
                Zapis_Chyby_do_Answer_TMP("Schází soubor  'TestEOcko.tmp', se vstupními údaji !", "Get_Test_EOCKO_Result")
                Return Nothing
            End If
            ' Must read the lines in the same order they are written above. A missing line leaves
            ' that field with the value from the write step, or Nothing when ZVb6 is True.
            Using reader As New StreamReader(GCestaTemp & "TestEOcko.tmp", System.Text.Encoding.Default)
                If reader.Peek >= 0 Then vTestEOckovani.UserName = reader.ReadLine()                                                               '1
                If reader.Peek >= 0 Then vTestEOckovani.PassWord = reader.ReadLine()                                                            '2
                If reader.Peek >= 0 Then vTestEOckovani.QCertSn = reader.ReadLine()                                                                '3
                If reader.Peek >= 0 Then vTestEOckovani.SuklSn = reader.ReadLine()                                                                '4
                If reader.Peek >= 0 Then vTestEOckovani.KodPracoviste = reader.ReadLine()                                                                '5
                If reader.Peek >= 0 Then vTestEOckovani.VerzeDr = reader.ReadLine()                                                                '6
                If reader.Peek >= 0 Then vTestEOckovani.SwKlienta = reader.ReadLine()
            End Using

            ' The parameterless WCF client takes its endpoint and binding from the application
            ' configuration.
            client = New CuzoWebServiceSoapClient()
            ' The TLS client certificate is looked up by the SuklSn serial in the current user's
            ' Personal store. Any exception from the lookup lands in the Catch below.
            client.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, vTestEOckovani.SuklSn)
            ' HackBehavior always receives the user name and password. With the certificate flag
            ' it also gets True and QCertSn; without it, False and an empty string.
            If inSCertifikatem Then
                client.Endpoint.Behaviors.Add(New HackBehavior(vTestEOckovani.UserName, vTestEOckovani.PassWord, True, vTestEOckovani.QCertSn))
            Else
                client.Endpoint.Behaviors.Add(New HackBehavior(vTestEOckovani.UserName, vTestEOckovani.PassWord, False, ""))
            End If

            ' Both request wrappers get the same user and workplace identity, but only the one
            ' matching the flag is sent.
            Dim ZpravaBezDotaz As New zprava_bez_dotaz_type()
            Dim ZpravaZepDotaz As New zprava_zep_dotaz_type()

            ZpravaBezDotaz.Doklad = New pristupujici_doklad_dotaz_type()
            ZpravaBezDotaz.Doklad.Pristupujici = New identifikace_pristupujiciho_type()
            ZpravaBezDotaz.Doklad.Pristupujici.Uzivatel = vTestEOckovani.UserName
            ZpravaBezDotaz.Doklad.Pristupujici.Pracoviste = vTestEOckovani.KodPracoviste

            ZpravaZepDotaz.Doklad = New pristupujici_doklad_dotaz_type()
            ZpravaZepDotaz.Doklad.Pristupujici = New identifikace_pristupujiciho_type()
            ZpravaZepDotaz.Doklad.Pristupujici.Uzivatel = vTestEOckovani.UserName
            ZpravaZepDotaz.Doklad.Pristupujici.Pracoviste = vTestEOckovani.KodPracoviste

            ' A new GUID per call gives each ping a unique message ID. Odeslano is the local send
            ' time.
            Dim zpravaPing As zprava_dotaz_type = New zprava_dotaz_type()
            With zpravaPing
                .ID_Zpravy = System.Guid.NewGuid().ToString()
                .Odeslano = Date.Now
                .Verze = vTestEOckovani.VerzeDr
                .SW_Klienta = vTestEOckovani.SwKlienta
            End With

            Dim resPing As zprava_bez_odpoved_type
            If inSCertifikatem Then
                ZpravaZepDotaz.Zprava = zpravaPing
                resPing = client.AppPingZEP(ZpravaZepDotaz)
            Else
                ZpravaBezDotaz.Zprava = zpravaPing
                resPing = client.AppPing(ZpravaBezDotaz)
            End If

            ' With HlaAll set, the sent values, including the password, and the reply header are
            ' shown in a dialog before the result is returned.
            If GlobalParams.HlaAll Then
                Dim MSG As String = "  ---------------------  ODESLÁNO:  ----------------------------" & ChrW(13) & ChrW(10)
                MSG = RtbStr(MSG, "ID lékaře", vTestEOckovani.UserName)
                MSG = RtbStr(MSG, "Heslo", vTestEOckovani.PassWord)
                MSG = RtbStr(MSG, "QCert SN", vTestEOckovani.QCertSn)
                MSG = RtbStr(MSG, "SÚKL SN", vTestEOckovani.SuklSn)
                MSG = RtbStr(MSG, "Kód pracoviště", vTestEOckovani.KodPracoviste)
                MSG = RtbStr(MSG, "Verze DR", vTestEOckovani.VerzeDr)
                MSG = RtbStr(MSG, "SW klienta", vTestEOckovani.SwKlienta)

                MSG &= "  ---------------------  PŘIJATO:   ----------------------------" & ChrW(13) & ChrW(10)
                With resPing.ZpravaOdpoved
                    MSG = RtbStr(MSG, "Aplikace", .Aplikace)
                    MSG = RtbStr(MSG, "ID_Podani", .ID_Podani)
                    MSG = RtbStr(MSG, "ID_Zpravy", .ID_Zpravy)
                    MSG = RtbStr(MSG, "Verze DR", .Verze)
                    MSG = RtbStr(MSG, "Odesláno", .Odeslano)
                    MSG = RtbStr(MSG, "Přijato", .Prijato)
                End With

                If inSCertifikatem Then
                    ShowFormRtbTest("test eOčkování s certifikátem ...", MSG, Color.White)
                Else
                    ShowFormRtbTest("test eOčkování bez certifikátu ...", MSG, Color.White)
                End If
            End If
            ' The text is the short date, two spaces, then the long time, both formatted with the
            ' current culture.
            Dim prijato As String = resPing.ZpravaOdpoved.Prijato.ToShortDateString & "  " & resPing.ZpravaOdpoved.Prijato.ToLongTimeString
            Return prijato                  '27.3.2022 15:46:28
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Get_Test_EOCKO_Result")
            Return Nothing
        Finally
            ' Runs on every path, including early returns before the client exists. A faulted
            ' channel cannot be closed gracefully, so it is aborted. Close itself can throw, in
            ' which case Abort releases the channel.
            If client IsNot Nothing Then
                If client.State = CommunicationState.Faulted Then
                    client.Abort()
                Else
                    Try
                        client.Close()
                    Catch
                        client.Abort()
                    End Try
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' On success, Answer.tmp gets NOERRORS on the first line and the reply time on the second. On
    ''' failure, Get_Test_EOCKO_Result has already written the error, so nothing more is written
    ''' here. This Catch covers only the writing step, and it shows a message box only when HlaAll
    ''' is set.
    ''' </summary>
    Public Shared Sub Test_EOCKO(ByVal inSCertifikatem As Boolean)
        Try
            File_Kill(GCestaTemp & "Answer.tmp")
            Dim testResult As String = Get_Test_EOCKO_Result(inSCertifikatem)
            If IsNothing(testResult) = False Then
                Using writer As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                    writer.WriteLine("NOERRORS")
                    writer.WriteLine(testResult)
                End Using
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
