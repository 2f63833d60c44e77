Imports System.IO
Imports System.ServiceModel
Imports MelvoVan.Common
Imports MelvoVan.CUEPService
Imports MelvoVan.Extensions
Imports System.Text
Imports System.Security.Cryptography.X509Certificates


Namespace ePoukazy
Partial Public Class ClassEPoukazy

    ''' <summary>
    ''' Entry point for loading a voucher: it gathers the query values through the NacistPoukaz.tmp
    ''' handoff file, then passes them to Nacist_Poukaz. Any failure is logged and reported through
    ''' Zapis_Chyby_do_Answer_TMP instead of being thrown to the caller.
    ''' </summary>
    Public Shared Sub Send_Nacist_Poukaz(Optional test As Boolean = False)
        Dim oPoukazDotaz As TypPoukazDotaz = New TypPoukazDotaz()

        Try

            If Not Directory_Exists(gCestaTemp) Then
                Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & gCestaTemp & " !", "Send_Nacist_Poukaz")
                Exit Sub
            End If

            ' Deleting Answer.tmp first means any Answer.tmp found later was written by this run,
            ' either as an error or as a result, and not left over from an earlier call.
            File_Kill(gCestaTemp & "Answer.tmp")

            ' When GlobalParams.ZVb6 is set, NacistPoukaz.tmp must already have been written by
            ' another caller. Otherwise the file is produced here and then read back below, so
            ' both modes feed the request through the same file.
            If Not GlobalParams.ZVb6 Then

                Using outputFile As New StreamWriter(gCestaTemp & "NacistPoukaz.tmp", False, Encoding.Default)

                    ' The fields of oPoukazDotaz go to Naplneni_IO_Udaju together with the test
                    ' flag. The lines written below are whatever those fields hold after this
                    ' call.
                    Naplneni_IO_Udaju(oPoukazDotaz.IdDokladu, oPoukazDotaz.Uzivatel, oPoukazDotaz.PassWord, oPoukazDotaz.SuklSn, oPoukazDotaz.KodPracoviste, oPoukazDotaz.VerzeDr, oPoukazDotaz.SwKlienta, test, False)

                    outputFile.WriteLine(oPoukazDotaz.IdDokladu)
                    outputFile.WriteLine(oPoukazDotaz.Uzivatel)
                    outputFile.WriteLine(oPoukazDotaz.PassWord)
                    outputFile.WriteLine(oPoukazDotaz.SuklSn)
                    outputFile.WriteLine(oPoukazDotaz.KodPracoviste)
                    outputFile.WriteLine(oPoukazDotaz.VerzeDr)
                    outputFile.WriteLine(oPoukazDotaz.SwKlienta)
                    outputFile.Close()

                End Using

            End If

            ' In ZVb6 mode this is the only check that the external caller actually supplied the
            ' input file. The error goes to Answer.tmp and no request is sent.
            If Not File_Exists(gCestaTemp & "NacistPoukaz.tmp") Then

                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'NacistPoukaz.tmp',  se vstupními údaji !", "Send_Nacist_Poukaz")
                Exit Sub

            Else

                Using dataOutputFile As New StreamReader(gCestaTemp & "NacistPoukaz.tmp", Encoding.Default)

                    ' Each Peek guard stops reading at end of file. A file with only three lines
                    ' fills IdDokladu, Uzivatel and PassWord, and every later field keeps the
                    ' value it already had.
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.IdDokladu = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Uzivatel = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.PassWord = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.SuklSn = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.KodPracoviste = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.VerzeDr = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.SwKlienta = dataOutputFile.ReadLine

                End Using

            End If

            Nacist_Poukaz(oPoukazDotaz)

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Nacist_Poukaz")
        End Try

    End Sub

    ''' <summary>
    ''' Sends a single request to create a fully issued dispensing record. It builds the SOAP
    ''' message from poukazDotaz and checks for the qualified certificate. It then sets up the
    ''' client with a user name, password, client certificate and HackBehavior, calls ZalozitVydej,
    ''' and writes the result to Answer.tmp. If GlobalParams.HlaAll is set, it also shows a
    ''' diagnostic dump.
    ''' </summary>
    Private Shared Sub Zalozit_Vydej(ByRef poukazDotaz As TypZalozitVydej)
        Dim myService As CuepWebServiceSoapClient = Nothing


        Try
            'Naplnim dotaz z načtených parametrů
            Dim mojeZpravaDotaz As New zalozeni_vydeje_epo_dotaz_type
            With mojeZpravaDotaz
                .Doklad = New zalozeni_vydeje_epo_doklad_dotaz_type
                With .Doklad
                    ' DatumVydeje arrives as text. Convert.ToDateTime parses it with the current
                    ' culture, which accepts the round-trip "o" strings produced by
                    ' Send_Zalozit_Vydej.
                    .DatumVydeje = Convert.ToDateTime(poukazDotaz.DatumVydeje)
                    .DatumVydeje = Format$(.DatumVydeje, "yyyy-MM-dd")
                    .Vydavajici = New ulozeni_vydavajici_type
                    With .Vydavajici
                        .Uzivatel = poukazDotaz.UserName
                        .ICZ = poukazDotaz.Icz
                        .Telefon = poukazDotaz.Telefon
                        .Vydejna = poukazDotaz.KodPracoviste
                    End With

                    ' The item array always holds exactly one element, so each call reports one
                    ' device line with the quantity and code from poukazDotaz.
                    ReDim .VZPL(0)
                    .VZPL(0) = New ulozeni_vydany_zp_epo_type
                    With .VZPL(0)
                        ' Convert.ToDecimal uses the current culture, so a quantity like "1,5" or
                        ' "1.5" only parses if its separator matches that culture. A failed parse
                        ' ends in the Catch block.
                        .Mnozstvi = Convert.ToDecimal(poukazDotaz.Mnozstvi)
                        .Kod = poukazDotaz.Kod
                        ' The source ID is fixed at 1 for the single item. Each response item
                        ' carries its own ID_ZP_Zdroj, and that value is what gets written per
                        ' item to Answer.tmp.
                        .ID_ZP_Zdroj = 1
                        .ID_ZP_EPO = poukazDotaz.IdZpEpo
                    End With
                    .ID_Dokladu_EPO = poukazDotaz.IdDokladu
                    ' The voucher state is always set to PLNE_VYDANY, so this path never reports a
                    ' partial issue.
                    .StavPoukazu = stav_elektronickeho_poukazu.PLNE_VYDANY
                End With
                .Zprava = New zprava_dotaz_type
                With .Zprava
                    ' A fresh GUID per call gives every message its own ID, so a retry is never
                    ' sent as a duplicate of an earlier message.
                    .ID_Zpravy = System.Guid.NewGuid.ToString
                    .Verze = poukazDotaz.Zprava.VerzeDr
                    ' The "o" format is ISO 8601 round-trip text, including fractional seconds and
                    ' the local offset.
                    .Odeslano = Now.ToString("o")
                    .SW_Klienta = poukazDotaz.Zprava.SwKlienta
                End With
            End With
            'A mám přednastaveno, teď dám volání webu
            'Čtečka certifikátu
            Dim collection As X509Certificate2
            ' The certificate named by QCertSn must be found before any client is created. If it
            ' is missing, the method exits with an error in Answer.tmp; because that exit is
            ' inside Try, the Finally block still runs with myService still Nothing.
            collection = FindCertificateBySerialNumber(poukazDotaz.QCertSn)
            If IsNothing(collection) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný certifikát, ePoukaz nemohl být vytvořen ...", "Zalozit_Vydej")
                Exit Sub
            End If

            myService = New CuepWebServiceSoapClient
            Dim UserString As String = ""
            Dim PassString As String = ""
            UserString = poukazDotaz.UserName
            PassString = poukazDotaz.PassWord

            myService.ClientCredentials.UserName.UserName = UserString
            myService.ClientCredentials.UserName.Password = PassString

            ' The transport certificate is looked up by the SuklSn serial number in the current
            ' user's personal store. If no certificate matches, SetCertificate throws, and control
            ' goes to the Catch block.
            myService.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser,
            StoreName.My,
            X509FindType.FindBySerialNumber,
            poukazDotaz.SuklSn)

            ' Endpoint behaviors must be added before the first call opens the channel. Here the
            ' flag is True and QCertSn is passed, while Stahnout_Pruvodku passes False and an
            ' empty string.
            myService.Endpoint.Behaviors.Add(New HackBehavior(UserString, PassString, True, poukazDotaz.QCertSn))

            Dim mojeZpravaOdpoved As New ulozeni_dokladu_odpoved_type
            ' A SOAP fault or transport error thrown here skips both the dump and the answer file.
            ' It is reported through the Catch block instead.
            mojeZpravaOdpoved = myService.ZalozitVydej(mojeZpravaDotaz)
            ' With HlaAll set, everything sent and everything received is appended to one text
            ' through RtbStr and shown in a window. Answer.tmp is still written afterwards.
            If GlobalParams.HlaAll Then
                Dim sTmpZ As String
                sTmpZ = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                sTmpZ = RtbStr(sTmpZ, "IdDokladu", poukazDotaz.IdDokladu.ToSql)
                sTmpZ = RtbStr(sTmpZ, "UserName", poukazDotaz.UserName.ToSql)
                sTmpZ = RtbStr(sTmpZ, "PassWord", poukazDotaz.PassWord.ToSql)
                sTmpZ = RtbStr(sTmpZ, "QCertSn", poukazDotaz.QCertSn.ToSql)
                sTmpZ = RtbStr(sTmpZ, "SuklSn", poukazDotaz.SuklSn.ToSql)
                sTmpZ = RtbStr(sTmpZ, "KodPracoviste", poukazDotaz.KodPracoviste.ToSql)
                sTmpZ = RtbStr(sTmpZ, "Icz", poukazDotaz.Icz.ToSql)
                sTmpZ = RtbStr(sTmpZ, "Telefon", poukazDotaz.Telefon.ToSql)
                sTmpZ = RtbStr(sTmpZ, "DatumVydeje", poukazDotaz.DatumVydeje.ToSql)
                sTmpZ = RtbStr(sTmpZ, "Mnozstvi", poukazDotaz.Mnozstvi.ToSql)
                sTmpZ = RtbStr(sTmpZ, "Kod", poukazDotaz.Kod.ToSql)
                sTmpZ = RtbStr(sTmpZ, "IdZpEpo", poukazDotaz.IdZpEpo.ToSql)
                With mojeZpravaDotaz.Zprava
                    sTmpZ = RtbStr(sTmpZ, "ID zprávy", .ID_Zpravy.ToSql)
                    sTmpZ = RtbStr(sTmpZ, "Verze", .Verze.ToSql)
                    sTmpZ = RtbStr(sTmpZ, "Odesláno", .Odeslano)
                    sTmpZ = RtbStr(sTmpZ, "SW klienta", .SW_Klienta.ToSql)
                End With
                sTmpZ = sTmpZ & "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                With mojeZpravaOdpoved
                    With .Doklad
                        sTmpZ = RtbStr(sTmpZ, "ID_Dokladu", .ID_Dokladu.ToUpperInvariant)
                        ' The item count comes from LINQ Count over ZPL. The per-item pairs then
                        ' follow in the order the response returned them.
                        sTmpZ = RtbStr(sTmpZ, "Počet ZP", MyStr(.ZPL.Count(), True))
                        For Each o As ulozeni_zp_odpoved_type In .ZPL
                            With o
                                sTmpZ = RtbStr(sTmpZ, "ID_ZP_Zdroj", .ID_ZP_Zdroj)
                                sTmpZ = RtbStr(sTmpZ, "ID_ZP", .ID_ZP)
                            End With
                        Next
                    End With
                    With .ZpravaOdpoved
                        sTmpZ = RtbStr(sTmpZ, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant)
                        sTmpZ = RtbStr(sTmpZ, "Verze", .Verze)
                        sTmpZ = RtbStr(sTmpZ, "Odesláno", .Odeslano)
                        sTmpZ = RtbStr(sTmpZ, "Aplikace", .Aplikace)
                        sTmpZ = RtbStr(sTmpZ, "ID_Podani", .ID_Podani.ToUpperInvariant)
                        sTmpZ = RtbStr(sTmpZ, "Přijato", .Prijato)
                    End With
                End With
                ShowFormRtbTest("založit výdej  ...", sTmpZ, System.Drawing.SystemColors.Window)
            End If
            'Uložím data do Answer.tmp
            Using outputFile As New StreamWriter(gCestaTemp & "Answer.tmp", False, Encoding.Default)
                ' Answer.tmp layout: NOERRORS, the document ID, the item count N, then N pairs of
                ' ID_ZP_Zdroj and ID_ZP, then six message fields. With one item that is 1+1+1+2+6
                ' = 11 lines, and a reader needs N to know where the pairs end.
                Pis_Answer(outputFile, "NOERRORS")
                With mojeZpravaOdpoved
                    With .Doklad
                        Pis_Answer(outputFile, .ID_Dokladu.ToSql)
                        Pis_Answer(outputFile, MyStr(.ZPL.Count(), True))
                        For Each o As ulozeni_zp_odpoved_type In .ZPL
                            With o
                                Pis_Answer(outputFile, MyStr(.ID_ZP_Zdroj, True))
                                Pis_Answer(outputFile, .ID_ZP.ToSql)
                            End With
                        Next
                    End With
                    With .ZpravaOdpoved
                        Pis_Answer(outputFile, .ID_Zpravy.ToUpperInvariant)
                        Pis_Answer(outputFile, .Verze)
                        ' Both timestamps are written as dd.MM.yyyy HH:mm:ss, unlike the
                        ' diagnostic dump, which passes the raw values to RtbStr.
                        Pis_Answer(outputFile, .Odeslano.ToString("dd.MM.yyyy HH:mm:ss"))
                        Pis_Answer(outputFile, .Aplikace)
                        Pis_Answer(outputFile, .ID_Podani.ToUpperInvariant)
                        Pis_Answer(outputFile, .Prijato.ToString("dd.MM.yyyy HH:mm:ss"))
                    End With
                End With
                outputFile.Close()
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zalozit_Vydej")
        Finally
            ' ZavritKlienta runs on every exit path: success, the early exit at the certificate
            ' check, and exceptions.
            ZavritKlienta(myService)
        End Try

    End Sub

    ''' <summary>
    ''' Entry point for creating a dispensing record: it gathers the fourteen input values through
    ''' ZalozitVydej.tmp and passes them to Zalozit_Vydej. Errors are logged and written to
    ''' Answer.tmp.
    ''' </summary>
    Public Shared Sub Send_Zalozit_Vydej(Optional test As Boolean = False)


        Dim oPoukazDotaz As TypZalozitVydej = New TypZalozitVydej()

        Try

            If Not Directory_Exists(gCestaTemp) Then
                Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & gCestaTemp & " !", "Send_Zalozit_Vydej")
                Exit Sub
            End If

            ' Removing Answer.tmp first means the caller sees only this run's error or result.
            File_Kill(gCestaTemp & "Answer.tmp")

            If Not GlobalParams.ZVb6 Then

                ' Outside ZVb6 mode, the test flag picks one of two fixed value sets. Both sets
                ' are still written to the file and read back like external input.
                If test Then
                    oPoukazDotaz.QCertSn = "TEST-QCERT-SERIAL-PLACEHOLDER"
                    oPoukazDotaz.SuklSn = "TEST-SUKL-CERT-SERIAL-PLACEHOLDER"

                    oPoukazDotaz.UserName = "TEST-USER-ID-PLACEHOLDER"
                    oPoukazDotaz.PassWord = "TEST-PASSWORD-PLACEHOLDER"

                    oPoukazDotaz.Icz = "00000000"
                    oPoukazDotaz.KodPracoviste = "00000911485"
                    oPoukazDotaz.Telefon = "+420111222333"

                    oPoukazDotaz.IdDokladu = "IKCR9ESBV"
                    ' Each set stamps the current time in "o" format. Zalozit_Vydej later parses
                    ' this text back into a date.
                    oPoukazDotaz.DatumVydeje = Now.ToString("o")
                    oPoukazDotaz.Mnozstvi = "1"
                    oPoukazDotaz.Kod = "5001514"
                    oPoukazDotaz.IdZpEpo = "E9D08698-B3C3-4080-B2DF-F39A651BAE9A"
                Else
                    oPoukazDotaz.QCertSn = "QCERT-SERIAL-PLACEHOLDER"
                    oPoukazDotaz.SuklSn = "SUKL-CERT-SERIAL-PLACEHOLDER"

                    oPoukazDotaz.UserName = "USER-ID-PLACEHOLDER"
                    oPoukazDotaz.PassWord = ""

                    oPoukazDotaz.Icz = "12345678"
                    oPoukazDotaz.KodPracoviste = "00000000001"
                    oPoukazDotaz.Telefon = "+420444555666"

                    oPoukazDotaz.IdDokladu = "P9FWFEJSH"
                    oPoukazDotaz.DatumVydeje = Now.ToString("o")
                    oPoukazDotaz.Mnozstvi = "1"
                    oPoukazDotaz.Kod = "5001514"
                    oPoukazDotaz.IdZpEpo = "BFBFFCF8-9D95-4267-9033-7238C0F1396B"
                End If

                ' The message version and client software text are the same for both value sets.
                With oPoukazDotaz.Zprava
                    .VerzeDr = "202311A"
                    .SwKlienta = "QuadeDexsro"
                End With

                Using outputFile As New StreamWriter(gCestaTemp & "ZalozitVydej.tmp", False, Encoding.Default)

                    outputFile.WriteLine(oPoukazDotaz.IdDokladu)
                    outputFile.WriteLine(oPoukazDotaz.UserName)
                    outputFile.WriteLine(oPoukazDotaz.PassWord)
                    outputFile.WriteLine(oPoukazDotaz.QCertSn)
                    outputFile.WriteLine(oPoukazDotaz.SuklSn)
                    outputFile.WriteLine(oPoukazDotaz.KodPracoviste)
                    outputFile.WriteLine(oPoukazDotaz.Icz)
                    outputFile.WriteLine(oPoukazDotaz.Telefon)
                    outputFile.WriteLine(oPoukazDotaz.DatumVydeje)
                    outputFile.WriteLine(oPoukazDotaz.Mnozstvi)
                    outputFile.WriteLine(oPoukazDotaz.Kod)
                    outputFile.WriteLine(oPoukazDotaz.IdZpEpo)
                    outputFile.WriteLine(oPoukazDotaz.Zprava.VerzeDr)
                    outputFile.WriteLine(oPoukazDotaz.Zprava.SwKlienta)
                    outputFile.Close()

                End Using

            End If

            ' In ZVb6 mode the file comes from another caller. A missing file is reported to
            ' Answer.tmp and no request is made.
            If Not File_Exists(gCestaTemp & "ZalozitVydej.tmp") Then

                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'ZalozitVydej.tmp',  se vstupními údaji !", "Send_Zalozit_Vydej")
                Exit Sub

            Else

                Using dataOutputFile As New StreamReader(gCestaTemp & "ZalozitVydej.tmp", Encoding.Default)

                    ' Reading stops quietly at end of file. A shorter file leaves the later fields
                    ' with whatever values they had before, for example the fixed values set
                    ' above.
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.IdDokladu = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.UserName = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.PassWord = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.QCertSn = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.SuklSn = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.KodPracoviste = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Icz = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Telefon = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.DatumVydeje = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Mnozstvi = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Kod = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.IdZpEpo = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Zprava.VerzeDr = dataOutputFile.ReadLine
                    If dataOutputFile.Peek() >= 0 Then oPoukazDotaz.Zprava.SwKlienta = dataOutputFile.ReadLine

                End Using

            End If

            ' All values now come from the file, so Zalozit_Vydej sees the same data whether the
            ' file was written here or supplied externally.
            Zalozit_Vydej(oPoukazDotaz)

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Zalozit_Vydej")
        End Try


    End Sub


    ''' <summary>
    ''' Downloads the accompanying PDF for the document named by IdDokladu. It sends the document
    ''' ID, user and workplace, authenticates with a user name, password and the SuklSn client
    ''' certificate, saves the returned bytes under gCestaDoku and opens the file. Success is shown
    ''' by the opened PDF, not written to Answer.tmp. Errors still go to Answer.tmp.
    ''' </summary>
    Private Shared Sub Stahnout_Pruvodku(ByRef poukazDotaz As TypPoukazDotaz)
        Dim myService As CuepWebServiceSoapClient = Nothing


        Try
            'Naplnim dotaz z načtených parametrů
            Dim mojeZpravaDotaz As New nacteni_dokladu_dotaz_type
            With mojeZpravaDotaz
                .Doklad = New nacteni_dokladu_doklad_dotaz_type
                With .Doklad
                    ' Only ID_Dokladu is filled in the identifier. ID_Podani keeps its default,
                    ' and the diagnostic dump prints it as it is.
                    .Identifikator = New identifikace_dokladu_type
                    With .Identifikator
                        .ID_Dokladu = poukazDotaz.IdDokladu
                    End With
                    .Pristupujici = New identifikace_pristupujiciho_type
                    With .Pristupujici
                        .Uzivatel = poukazDotaz.Uzivatel
                        .Pracoviste = poukazDotaz.KodPracoviste
                    End With
                End With
                .Zprava = New zprava_dotaz_type
                With .Zprava
                    .ID_Zpravy = System.Guid.NewGuid.ToString
                    .Verze = poukazDotaz.VerzeDr
                    .Odeslano = Now.ToString("o")
                    .SW_Klienta = poukazDotaz.SwKlienta
                End With
            End With
            'A mám přednastaveno, teď dám volání webu
            myService = New CuepWebServiceSoapClient
            Dim UserString As String = ""
            Dim PassString As String = ""
            UserString = poukazDotaz.Uzivatel
            PassString = poukazDotaz.PassWord

            myService.ClientCredentials.UserName.UserName = UserString
            myService.ClientCredentials.UserName.Password = PassString

            myService.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser,
            StoreName.My,
            X509FindType.FindBySerialNumber,
            poukazDotaz.SuklSn)

            ' Unlike Zalozit_Vydej, no qualified certificate is looked up here. HackBehavior gets
            ' False and an empty serial number.
            myService.Endpoint.Behaviors.Add(New HackBehavior(UserString, PassString, False, ""))

            Dim mojeZpravaOdpoved As New stazeni_souboru_odpoved_type
            mojeZpravaOdpoved = myService.StahnoutPruvodku(mojeZpravaDotaz)

            ' The dump covers the sent request and the received message header only. The PDF bytes
            ' are not shown.
            If GlobalParams.HlaAll Then
                Dim sTmpZ As String
                sTmpZ = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                With mojeZpravaDotaz
                    With .Doklad
                        With .Identifikator
                            sTmpZ = RtbStr(sTmpZ, "ID dokladu", .ID_Dokladu)
                            sTmpZ = RtbStr(sTmpZ, "ID podání", .ID_Podani)
                        End With
                        With .Pristupujici
                            sTmpZ = RtbStr(sTmpZ, "Uživatel", .Uzivatel)
                            sTmpZ = RtbStr(sTmpZ, "Pracoviště", .Pracoviste)
                        End With
                    End With
                    With .Zprava
                        sTmpZ = RtbStr(sTmpZ, "ID zprávy", .ID_Zpravy)
                        sTmpZ = RtbStr(sTmpZ, "Verze", .Verze)
                        sTmpZ = RtbStr(sTmpZ, "Odesláno", .Odeslano)
                        sTmpZ = RtbStr(sTmpZ, "SW klienta", .SW_Klienta)
                    End With
                End With
                sTmpZ = sTmpZ & "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                With mojeZpravaOdpoved
                    With .ZpravaOdpoved
                        sTmpZ = RtbStr(sTmpZ, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant)
                        sTmpZ = RtbStr(sTmpZ, "Verze", .Verze)
                        sTmpZ = RtbStr(sTmpZ, "Odesláno", .Odeslano)
                        sTmpZ = RtbStr(sTmpZ, "Aplikace", .Aplikace)
                        sTmpZ = RtbStr(sTmpZ, "ID_Podani", .ID_Podani.ToUpperInvariant)
                        sTmpZ = RtbStr(sTmpZ, "Přijato", .Prijato)
                    End With
                End With
                ShowFormRtbTest("stav stáhnout průvodku  ...", sTmpZ, System.Drawing.SystemColors.Window)
            End If
            Dim povstav As String
            ' The name is PRUVODKA_ followed by fourteen digits (yyyyMMddHHmmss) and .pdf. Two
            ' downloads only share a name if they happen in the same second.
            povstav = "PRUVODKA_" & Date.Now.ToString("yyyyMMddHHmmss") & ".pdf"   'přidám čas do názvu
            ' The PDF is written and opened only when File_Kill returns True. Otherwise an error
            ' form is shown, nothing is saved, and Answer.tmp is left untouched.
            If File_Kill(gCestaDoku & povstav.ToUpperInvariant) Then
                System.IO.File.WriteAllBytes(gCestaDoku & povstav, mojeZpravaOdpoved.Doklad)
                ' Process.Start with a file path opens it in the application associated with .pdf.
                Process.Start(gCestaDoku & povstav)
            Else
                ErrFrm("Nepodařilo se vymazat starý soubor PDF s průvodkou.", "", "", "Stahnout_Pruvodku", "Z&pět", True)
            End If
        Catch ex As Exception
            Logger.Error(ex)
            ' Exceptions from building the request, the call or the file write are reported
            ' through Answer.tmp, the same channel the other entry points use for errors.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Stahnout_Pruvodku")
        Finally
            ' The client is closed on every path, including when the call throws before any PDF is
            ' written.
            ZavritKlienta(myService)
        End Try
    End Sub


End Class
End Namespace
