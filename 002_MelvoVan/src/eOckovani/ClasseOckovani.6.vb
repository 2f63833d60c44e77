' Validates, assembles and sends requests to the SÚKL eOčkování web service for creating and
' cancelling vaccination records, reporting every outcome through the shared Answer.tmp file in
' the temp folder. Each service follows the same order. A tmp input file is either generated here
' or left to come from VB6. It is then read back into a Typ…Vstup record and checked field by
' field. Local database files are confirmed to exist before the SOAP call. Failures at any step
' are written with Zapis_Chyby_do_Answer_TMP and stop the sequence, so the caller judges the
' result only by what Answer.tmp contains.
Imports System.IO
Imports System.Xml.Serialization
Imports MelvoVan.eReceptyCR
Imports System.Security.Cryptography.X509Certificates
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.eNeschopenky
Imports System.ServiceModel
Imports MelvoVan.Common
Imports MelvoVan.eNeschopenky.eNeschopenky
Imports MsgBox = MelvoVan.eZpravy.MsgBox

Namespace eOckovani
    Partial Public Class ClasseOckovani

        '#####################################################################################################################
        ' Služba zalozeni_zaznamu_ockovani
        '#####################################################################################################################
        Private Shared Function Kontrola_Naplneni_ZalozitZaznamOckovaniVstup(ByRef zalozitZaznamOckovaniVstup As TypZalozitZaznamOckovaniVstup) As Boolean
            ' Holds the first validation failure; the Finally block writes it to Answer.tmp, so
            ' each Return False below only has to set the text.
            Dim message As String = ""
            Try

                ' The checks run in a fixed order and return on the first miss, so only one
                ' missing field is reported per run, even when several are empty.
                If Not Je_Text(zalozitZaznamOckovaniVstup.CestaData) Then
                    message = "Schází cesta k databázovému souboru kartotéky !"
                    Return False
                End If
                If Not Je_Text(zalozitZaznamOckovaniVstup.KartotekaMdb) Then
                    message = "Schází název databázového souboru kartotéky !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.CestaCise) Then
                    message = "Schází cesta k databázovému souboru číselníků !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.CiselnikyMdb) Then
                    message = "Schází název databázového souboru číselníků !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.IdPacKar) Then
                    message = "Schází ID pacienta !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.QCertSn) Then
                    message = "Schází sériové číslo kvalifikovaného certifikátu !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.PassWord) Then
                    message = "Schází přístupové heslo do SÚKL !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.VerzeDr) Then
                    message = "Schází číslo verze datového rozhraní eOčkování !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.Kod) Then
                    message = "Schází kód očkovací látky !"
                    Return False
                End If

                If Not Je_Text(zalozitZaznamOckovaniVstup.Sarze) Then
                    message = "Schází číslo šarže očkovací vakcíny !"
                    Return False
                End If

                ' On success message stays empty, so the Finally block writes nothing and any
                ' existing Answer.tmp is left as it is.
                Return True

            Catch ex As Exception
                message = ex.Message
                Logger.Error(ex)
                Return False
            Finally
                ' Finally runs after the Return value has already been decided. The error is
                ' therefore recorded whether the method exits through a failed check or through
                ' the Catch.
                If Je_Text(message) Then
                    Zapis_Chyby_do_Answer_TMP(message, NameOf(Kontrola_Naplneni_ZalozitZaznamOckovaniVstup))
                End If

            End Try
        End Function

        ''' <summary>
        ''' Entry point for creating a vaccination record. Each step must succeed before the next
        ''' one runs, and any failure ends the sub after its error has been written to Answer.tmp.
        ''' The steps are: the connection check, generating and reading the tmp input, validation,
        ''' checking the database files, loading the patient and access data, and finally sending.
        ''' </summary>
        Public Shared Sub ZalozitZaznamOckovani()
            Try
                Dim pacientEOckovani As New TypPacientEOckovani
                Dim pristupoveUdaje As New TypPristupoveUdaje
                Dim zalozitZaznamOckovaniVstup As New TypZalozitZaznamOckovaniVstup

                Const strPrgName = "ZalozitZaznamOckovani"

                ' This check runs before Answer.tmp is deleted, so the no-connection error is
                ' written into whatever Answer.tmp already holds.
                If Not IsConnectionAvailable() Then
                    Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", strPrgName)
                    Exit Sub
                End If

                ' Removes any Answer.tmp left from an earlier call, so the file the caller reads
                ' afterwards comes only from this run.
                File_Kill(GCestaTemp & "Answer.tmp")

                'Nacteni aktualniho obsahu vstupniho souboru z VB6
                If Not Generace_ZalozitZaznamOckovaniVstup_Tmp() Then Exit Sub

                ' Generation may return True without writing anything, for example when the input
                ' comes from VB6. The file's existence is therefore checked separately before it
                ' is read.
                If Not File_Exists(GCestaTemp & "ZalozitZaznamOckovani.tmp") Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'ZalozitZaznamOckovani.tmp' !", strPrgName)
                    Exit Sub
                End If

                'Nacteni vstupnich udaju z docasne vygenerovaneho ZalozitZaznamOckovani.tmp z VB6
                If Not Nacteni_ZalozitZaznamOckovaniVstup_Tmp(zalozitZaznamOckovaniVstup) Then Exit Sub

                'Kontrola naplneni vstupnich udaju ZalozitZaznamOckovani
                If Not Kontrola_Naplneni_ZalozitZaznamOckovaniVstup(zalozitZaznamOckovaniVstup) Then Exit Sub

                'Kontrola existence potrebnych DB souboru
                If Not File_Exists(Path.Combine(zalozitZaznamOckovaniVstup.CestaData, zalozitZaznamOckovaniVstup.KartotekaMdb)) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & zalozitZaznamOckovaniVstup.KartotekaMdb.ToUpperInvariant & "' !", strPrgName)
                    Exit Sub
                End If

                If Not File_Exists(Path.Combine(zalozitZaznamOckovaniVstup.CestaCise, zalozitZaznamOckovaniVstup.CiselnikyMdb)) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & zalozitZaznamOckovaniVstup.CiselnikyMdb.ToUpperInvariant & "' !", strPrgName)
                    Exit Sub
                End If

                'Nacteni pacienta z lokalni databaze
                If Not Nacteni_Pacienta_Mdb(zalozitZaznamOckovaniVstup.CestaData, zalozitZaznamOckovaniVstup.KartotekaMdb,
                                     zalozitZaznamOckovaniVstup.IdPacKar, pacientEOckovani) Then
                    ' A patient lookup failure is reported as a missing patient, whatever the
                    ' cause inside Nacteni_Pacienta_Mdb.
                    Zapis_Chyby_do_Answer_TMP("Pacient nebyl nalezen ve Vaší kartotéce !", strPrgName)
                    Exit Sub
                End If

                'Nacteni udaju potrebnych k prihlaseni k WS SUKL
                If Not Nacteni_Pristupovych_Udaju(zalozitZaznamOckovaniVstup.CestaData, zalozitZaznamOckovaniVstup.KartotekaMdb, zalozitZaznamOckovaniVstup.QCertSn, pristupoveUdaje) Then
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", strPrgName)
                    Exit Sub
                Else
                    ' The password and interface version always come from the input file and
                    ' overwrite anything Nacteni_Pristupovych_Udaju may have filled in. The send
                    ' step relies on both being set.
                    pristupoveUdaje.Heslo = zalozitZaznamOckovaniVstup.PassWord
                    pristupoveUdaje.Verze = zalozitZaznamOckovaniVstup.VerzeDr
                End If

                ' Its Boolean result is ignored here, because Send_ZalozitZaznamOckovani reports
                ' its own outcome through Answer.tmp.
                Send_ZalozitZaznamOckovani(zalozitZaznamOckovaniVstup, pacientEOckovani, pristupoveUdaje)

            Catch ex As Exception
                ' Catches anything thrown by the steps above and turns it into an Answer.tmp
                ' entry, so an exception never escapes to the caller.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(ZalozitZaznamOckovani))
            End Try

        End Sub

        '#####################################################################################################################
        ' Služba zruseni_dokladu
        '#####################################################################################################################
        Private Shared Function Fill_ZruseniOckovaniDotaz(ByRef zrusitZaznamOckovaniVstup As TypZrusitZaznamOckovaniVstup,
                                                          ByRef pristupoveUdaje As TypPristupoveUdaje) As CUZOService.zruseni_dokladu_dotaz_type

            ' Builds the cancellation request from the input and access data. It returns Nothing
            ' if filling the request throws, and Send_ZrusitZaznamOckovani treats Nothing as a
            ' failure.
            Dim zdHelper As New CUZOService.zruseni_dokladu_dotaz_type

            Try
                ' Doklad and Zprava must be created before their fields are set through With.
                ' Leaving either one unset would cause a NullReferenceException, which the Catch
                ' below would report.
                zdHelper.Doklad = New CUZOService.zruseni_dokladu_doklad_dotaz_type1

                With zdHelper.Doklad
                    .Uzivatel = pristupoveUdaje.IdLekar
                    .Pracoviste = pristupoveUdaje.Pzs
                    ' The cancellation date uses the local clock at build time, formatted as a
                    ' date only, for example 2-digit month and day such as 2024-03-05 style.
                    .DatumZruseni = Format(Now, "yyyy-MM-dd")
                    .DuvodZruseni = zrusitZaznamOckovaniVstup.DuvodZruseni
                    .ID_Dokladu = zrusitZaznamOckovaniVstup.IdDokladu
                End With

                zdHelper.Zprava = New CUZOService.zprava_dotaz_type

                With zdHelper.Zprava
                    ' A fresh GUID is made on every call, so two requests built for the same
                    ' document still have different message IDs.
                    .ID_Zpravy = Guid.NewGuid().ToString()
                    ' The "o" round-trip format writes the local time as ISO 8601 with fractional
                    ' seconds and the UTC offset.
                    .Odeslano = Now.ToString("o")
                    .Verze = pristupoveUdaje.Verze
                    .SW_Klienta = pristupoveUdaje.SwKlienta
                End With

                ' AutorizacniID is not filled here, so the HlaAll display shows whatever default
                ' the generated type gives it.
                Return zdHelper

            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Fill_ZruseniOckovaniDotaz))
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Sends the cancellation over SOAP and records the result in Answer.tmp. It returns True
        ''' only when SÚKL sends back a response with no Chyba collection. When that happens, the
        ''' record is also deleted from the local kartotéka database.
        ''' </summary>
        Public Shared Function Send_ZrusitZaznamOckovani(ByRef zrusitZaznamOckovaniVstup As TypZrusitZaznamOckovaniVstup,
                                                         ByRef pristupoveUdaje As TypPristupoveUdaje) As Boolean
            Dim okBackColor As Boolean = True
            Dim cuzowsh As CUZOService.CuzoWebServiceSoapClient = Nothing

            Try
                Dim zuHelper As CUZOService.zruseni_dokladu_dotaz_type = Fill_ZruseniOckovaniDotaz(zrusitZaznamOckovaniVstup, pristupoveUdaje)
                ' Fill_ZruseniOckovaniDotaz has already written its own exception text by this
                ' point. This adds a second line saying the cancellation was not sent.
                If IsNothing(zuHelper) Then
                    Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_ZruseniOckovaniDotaz, zrušení dokladu nemohlo být provedeno.", NameOf(Send_ZrusitZaznamOckovani))
                    Return False
                End If
                ' Only checks that a certificate with CertSn can be found. The client certificate
                ' actually attached below is looked up separately by SuklSn, and HackBehavior
                ' receives CertSn.
                Dim sukl226 = FindCertificateBySerialNumber(pristupoveUdaje.CertSn)
                If IsNothing(sukl226) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, zrušení dokladu nemohlo být provedeno.", NameOf(Send_ZrusitZaznamOckovani))
                    Return False
                End If

                cuzowsh = New CUZOService.CuzoWebServiceSoapClient
                Dim idUser As String = pristupoveUdaje.IdLekar
                Dim Heslo As String = pristupoveUdaje.Heslo
                ' SetCertificate searches the current user's personal store by serial number. If
                ' it finds no match it throws, and the Catch below turns that into an Answer.tmp
                ' entry.
                cuzowsh.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
                ' Adds the login ID, password and CertSn to the endpoint through HackBehavior.
                ' This has to happen before the first service call, because behaviors cannot be
                ' added once the channel has opened.
                cuzowsh.Endpoint.Behaviors.Add(New HackBehavior(idUser, Heslo, True, pristupoveUdaje.CertSn))

                Dim zruseni_dokladuOdpoved As New CUZOService.zruseni_dokladu_odpoved_type
                zruseni_dokladuOdpoved = cuzowsh.ZrusitZaznamOckovani(zuHelper)

                ' A null response is treated as a failure, just like an error list, and nothing is
                ' deleted locally.
                If IsNothing(zruseni_dokladuOdpoved) Then
                    Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (zruseniDokladuOdpoved Is Nothing) .", NameOf(Send_ZrusitZaznamOckovani))
                    Return False
                End If

                ' Any non-null Chyba collection, even an empty one, counts as a rejection. In that
                ' case Answer.tmp gets the method name as its first line, followed by four lines
                ' for each error.
                If Not IsNothing(zruseni_dokladuOdpoved.Chyba) Then
                    Using WR As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                        ' Answer.tmp is opened with append False, so it is overwritten. The caller
                        ' reads the method name first and then groups of four lines: code, group,
                        ' description, recommendation.
                        Pis_Answer(WR, NameOf(Send_ZrusitZaznamOckovani))
                        For Each chyba In zruseni_dokladuOdpoved.Chyba
                            If Not IsNothing(chyba) Then
                                With chyba
                                    ' A missing field still writes an empty line through
                                    ' MyStr(""), so every error keeps exactly four lines and the
                                    ' caller's line counting stays aligned. For example, two
                                    ' errors with no Doporuceni still give 1 + 8 lines.
                                    If Not IsNothing(.Kod) Then
                                        Pis_Answer(WR, MyStr(.Kod, True))
                                    Else
                                        Pis_Answer(WR, MyStr("", True))
                                    End If
                                    If Not IsNothing(.Skupina) Then
                                        Pis_Answer(WR, MyStr(.Skupina, True))
                                    Else
                                        Pis_Answer(WR, MyStr("", True))
                                    End If
                                    If Not IsNothing(.Popis) Then
                                        Pis_Answer(WR, MyStr(.Popis, True))
                                    Else
                                        Pis_Answer(WR, MyStr("", True))
                                    End If
                                    If Not IsNothing(.Doporuceni) Then
                                        Pis_Answer(WR, MyStr(.Doporuceni, True))
                                    Else
                                        Pis_Answer(WR, MyStr("", True))
                                    End If
                                End With
                            End If
                        Next
                        ' The explicit Close is followed by the Using disposal, which is harmless
                        ' on a writer that is already closed.
                        WR.Close()
                    End Using
                    ' Only the return value is marked as failed here. _rtfBackColor keeps its
                    ' previous value for the HlaAll display.
                    okBackColor = False
                Else
                    ' Success format: the line NOERRORS, then the cancelled document ID taken from
                    ' the request that was sent, not from the response.
                    Using WR As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                        Pis_Answer(WR, "NOERRORS")
                        Pis_Answer(WR, MyStr(zuHelper.Doklad.ID_Dokladu, True))
                        WR.Close()
                    End Using
                    ' The local record is deleted only after SÚKL has accepted the cancellation.
                    ' Its ID is the same string just written to Answer.tmp.
                    DeleteZaznamOckovaniMdb(zrusitZaznamOckovaniVstup.CestaData, zrusitZaznamOckovaniVstup.KartotekaMdb, MyStr(zuHelper.Doklad.ID_Dokladu, True))
                    _rtfBackColor = Drawing.Color.White
                End If

                '-------------------------------
                'Zobrazuje vsechny parametry teto aplikace
                If GlobalParams.HlaAll Then
                    ' When HlaAll is set, the request sent and the response received are shown in
                    ' one text passed to ShowFormRtbTest. This covers the success path and the
                    ' rejection path alike.
                    Dim txt As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine
                    With zuHelper
                        With .Doklad
                            txt = RtbStr(txt, "Uživatel", .Uzivatel)
                            txt = RtbStr(txt, "Pracovište", .Pracoviste)
                            txt = RtbStr(txt, "Autorizační ID", .AutorizacniID)
                            txt = RtbStr(txt, "Datum zrušení", .DatumZruseni)
                            txt = RtbStr(txt, "Důvod zrušení", .DuvodZruseni)
                            txt = RtbStr(txt, "ID dokladu", .ID_Dokladu)
                        End With
                        With .Zprava
                            txt = RtbStr(txt, "ID_Zpravy", .ID_Zpravy)
                            txt = RtbStr(txt, "Odeslání", .Odeslano)
                            txt = RtbStr(txt, "Verze", .Verze)
                            txt = RtbStr(txt, "SW_Klienta", .SW_Klienta)
                        End With
                    End With
                    txt &= "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine
                    With zruseni_dokladuOdpoved
                        ' Response parts may be null, so each is checked before its fields are
                        ' read. Otherwise the display itself could throw and turn a completed call
                        ' into a False result through the Catch.
                        If Not IsNothing(.Doklad) Then
                            With .Doklad
                                txt = RtbStr(txt, "ID_Dokladu", MyStr(.ID_Dokladu, True))
                                txt = RtbStr(txt, "Datum zrušení", MyStr(.DatumZruseni, True))
                            End With
                        End If
                        If Not IsNothing(.Chyba) Then
                            For Each chyba In zruseni_dokladuOdpoved.Chyba
                                If Not IsNothing(chyba) Then
                                    With chyba
                                        txt = RtbStr(txt, "Chyba kód", MyStr(.Kod, True))
                                        txt = RtbStr(txt, "Chyba skupina", MyStr(.Skupina, True))
                                        txt = RtbStr(txt, "Chyba popis", MyStr(.Popis, True))
                                        txt = RtbStr(txt, "Chyba doporučení", MyStr(.Doporuceni, True))
                                    End With
                                End If
                            Next
                        Else
                            ' Writes the literal text Nothing so the display shows that no error
                            ' list came back.
                            txt = RtbStr(txt, "Chyba", "Nothing")
                        End If
                        If Not IsNothing(.ZpravaOdpoved) Then
                            With .ZpravaOdpoved
                                txt = RtbStr(txt, "Verze", .Verze)
                                txt = RtbStr(txt, "ID_Zpravy", .ID_Zpravy)
                                txt = RtbStr(txt, "Odeslano", .Odeslano)
                                txt = RtbStr(txt, "Aplikace", .Aplikace)
                                txt = RtbStr(txt, "ID_Podani", .ID_Podani)
                                txt = RtbStr(txt, "Prijato", .Prijato)
                            End With
                        End If
                    End With
                    ' On rejection the colour shown is whatever _rtfBackColor held before, because
                    ' only the success branch sets it to white.
                    ShowFormRtbTest("zrušit záznam očkování ...", txt, _rtfBackColor)
                End If
                ' Assigning to the function name sets the return value without leaving the method.
                ' The Finally still runs afterwards to close the client.
                Send_ZrusitZaznamOckovani = okBackColor

            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Send_ZrusitZaznamOckovani))
                Return False
            Finally
                ' A faulted WCF channel cannot be closed cleanly, so it is aborted. Close can also
                ' throw on a channel that faults while closing, and the fallback Abort makes sure
                ' the client is torn down either way.
                If cuzowsh IsNot Nothing Then
                    If cuzowsh.State = CommunicationState.Faulted Then
                        cuzowsh.Abort()
                    Else
                        Try
                            cuzowsh.Close()
                        Catch
                            cuzowsh.Abort()
                        End Try
                    End If
                End If
            End Try

        End Function

        '#####################################################################################################################

        Private Shared Function Generace_ZrusitZaznamOckovaniVstup_Tmp() As Boolean
            Try
                ' With ZVb6 set, the tmp file is expected to be written outside this method, so
                ' nothing is generated and the step counts as successful.
                If GlobalParams.ZVb6 Then
                    Return True
                End If

                ' Every field that Nacteni_ZrusitZaznamOckovaniVstup reads is assigned below
                ' before being written. None of them is written unset.
                Dim zrusitZaznamOckovaniVstup As TypZrusitZaznamOckovaniVstup

                zrusitZaznamOckovaniVstup.CestaData = GCestaData

                Dim kartotekaMdb As String
                ' Medical selects the kartotéka file. Values 5 and 6 both map to KartotekaP.mdb.
                If Medical = 1 Then
                    kartotekaMdb = "KartotekaD.mdb"
                ElseIf Medical = 2 Then
                    kartotekaMdb = "KartotekaI.mdb"
                ElseIf Medical = 3 Then
                    kartotekaMdb = "KartotekaS.mdb"
                ElseIf Medical = 4 Then
                    kartotekaMdb = "KartotekaG.mdb"
                ElseIf Medical = 5 Then
                    kartotekaMdb = "KartotekaP.mdb"
                ElseIf Medical = 6 Then
                    kartotekaMdb = "KartotekaP.mdb"
                Else
                    ' Any other Medical value leaves the file name empty.
                    ' Kontrola_Naplneni_ZrusitZaznamOckovaniVstup later rejects that as a missing
                    ' kartotéka name.
                    kartotekaMdb = ""
                End If

                Dim ciselnikyMdb As String = "Ciselniky.mdb"

                zrusitZaznamOckovaniVstup.KartotekaMdb = kartotekaMdb
                zrusitZaznamOckovaniVstup.CestaCise = GCestaCise
                zrusitZaznamOckovaniVstup.CiselnikyMdb = ciselnikyMdb
                ' Each field is assigned several times in a row, and only the last assignment
                ' reaches the file.
                zrusitZaznamOckovaniVstup.QCertSn = "<QCERT_SN_1>"
                zrusitZaznamOckovaniVstup.QCertSn = "<QCERT_SN_2>"
                zrusitZaznamOckovaniVstup.QCertSn = "<QCERT_SN_3>"
                zrusitZaznamOckovaniVstup.PassWord = "<PASSWORD_1>"
                zrusitZaznamOckovaniVstup.PassWord = "<PASSWORD_2>"
                zrusitZaznamOckovaniVstup.PassWord = "<PASSWORD_3>"
                zrusitZaznamOckovaniVstup.VerzeDr = "202201B"
                zrusitZaznamOckovaniVstup.IdDokladu = _gIdDokladu
                zrusitZaznamOckovaniVstup.DuvodZruseni = "omyl"
                zrusitZaznamOckovaniVstup.Rez1 = ""
                zrusitZaznamOckovaniVstup.Rez2 = ""
                zrusitZaznamOckovaniVstup.Rez3 = ""
                zrusitZaznamOckovaniVstup.Rez4 = ""
                zrusitZaznamOckovaniVstup.Rez5 = ""

                ' Writes one value per line in a fixed order of 14 lines.
                ' Nacteni_ZrusitZaznamOckovaniVstup_Tmp reads them back by position, so both
                ' methods must change together. Encoding.Default is used on both sides so the text
                ' reads back the same.
                Using swW As New StreamWriter(GCestaTemp & "ZrusitZaznamOckovani.tmp", False, System.Text.Encoding.Default)

                    swW.WriteLine(zrusitZaznamOckovaniVstup.CestaData)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.KartotekaMdb)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.CestaCise)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.CiselnikyMdb)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.QCertSn)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.PassWord)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.VerzeDr)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.IdDokladu)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.DuvodZruseni)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.Rez1)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.Rez2)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.Rez3)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.Rez4)
                    swW.WriteLine(zrusitZaznamOckovaniVstup.Rez5)

                    swW.Close()

                End Using

                ' Returns True once the file is written. The caller still checks separately that
                ' the file exists.
                Return True

            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Generace_ZrusitZaznamOckovaniVstup_Tmp))
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads ZrusitZaznamOckovani.tmp back by position into the record passed by reference, in
        ''' the order Generace_ZrusitZaznamOckovaniVstup_Tmp writes it. A missing file throws and is
        ''' reported, and the method returns False.
        ''' </summary>
        Private Shared Function Nacteni_ZrusitZaznamOckovaniVstup_Tmp(ByRef zrusitZaznamOckovaniVstup As TypZrusitZaznamOckovaniVstup) As Boolean
            'Nacteni cis a dat
            Try
                ' Opens the file with the same Encoding.Default used to write it. A different
                ' encoding would garble the Czech text in fields such as DuvodZruseni.
                Using sr As StreamReader = New StreamReader(GCestaTemp & "ZrusitZaznamOckovani.tmp", System.Text.Encoding.Default)

                    ' Each line is read only while data remains. A shorter file leaves the later
                    ' fields with the values they had when passed in, and the validation step then
                    ' catches any that are required.
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.CestaData = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.KartotekaMdb = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.CestaCise = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.CiselnikyMdb = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.QCertSn = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.PassWord = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.VerzeDr = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.IdDokladu = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.DuvodZruseni = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.Rez1 = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.Rez2 = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.Rez3 = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.Rez4 = sr.ReadLine
                    If sr.Peek >= 0 Then zrusitZaznamOckovaniVstup.Rez5 = sr.ReadLine

                    ' Close before End Using is redundant but harmless, because disposing an
                    ' already closed reader does nothing more.
                    sr.Close()

                End Using

                ' Success here means only that the file could be read. Whether the required fields
                ' are present is checked by Kontrola_Naplneni_ZrusitZaznamOckovaniVstup.
                Return True

            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, NameOf(Nacteni_ZrusitZaznamOckovaniVstup_Tmp))
                Return False
            End Try
        End Function

        Private Shared Function Kontrola_Naplneni_ZrusitZaznamOckovaniVstup(ByRef zrusitZaznamOckovaniVstup As TypZrusitZaznamOckovaniVstup) As Boolean
            ' Works the same way as the create check: the first missing field sets message, and
            ' the Finally block writes it to Answer.tmp.
            Dim message As String = ""
            Try

                ' Patient and vaccine fields are not needed for a cancellation. Instead, IdDokladu
                ' and DuvodZruseni are required, because Fill_ZruseniOckovaniDotaz copies both
                ' into the request.
                If Not Je_Text(zrusitZaznamOckovaniVstup.CestaData) Then
                    message = "Schází cesta k databázovému souboru kartotéky !"
                    Return False
                End If
                If Not Je_Text(zrusitZaznamOckovaniVstup.KartotekaMdb) Then
                    message = "Schází název databázového souboru kartotéky !"
                    Return False
                End If

                If Not Je_Text(zrusitZaznamOckovaniVstup.CestaCise) Then
                    message = "Schází cesta k databázovému souboru číselníků !"
                    Return False
                End If

                If Not Je_Text(zrusitZaznamOckovaniVstup.CiselnikyMdb) Then
                    message = "Schází název databázového souboru číselníků !"
                    Return False
                End If

                If Not Je_Text(zrusitZaznamOckovaniVstup.QCertSn) Then
                    message = "Schází sériové číslo kvalifikovaného certifikátu !"
                    Return False
                End If

                If Not Je_Text(zrusitZaznamOckovaniVstup.PassWord) Then
                    message = "Schází přístupové heslo do SÚKL !"
                    Return False
                End If

                If Not Je_Text(zrusitZaznamOckovaniVstup.VerzeDr) Then
                    message = "Schází číslo verze datového rozhraní eOčkování !"
                    Return False
                End If

                ' The document ID is also used after a successful cancellation to find the local
                ' record to delete. Without it, nothing could be matched locally.
                If Not Je_Text(zrusitZaznamOckovaniVstup.IdDokladu) Then
                    message = "Schází ID dokladu očkování !"
                    Return False
                End If

                If Not Je_Text(zrusitZaznamOckovaniVstup.DuvodZruseni) Then
                    message = "Schází schází důvod zrušení dokladu očkování !"
                    Return False
                End If

                ' Reaching this line means all nine required fields passed Je_Text, and message is
                ' still empty.
                Return True

            Catch ex As Exception
                message = ex.Message
                Logger.Error(ex)
                Return False
            Finally
                ' Runs on every exit path. It writes only when a check or an exception has set
                ' message.
                If Je_Text(message) Then
                    Zapis_Chyby_do_Answer_TMP(message, NameOf(Kontrola_Naplneni_ZrusitZaznamOckovaniVstup))
                End If
            End Try
        End Function


    End Class
End Namespace
