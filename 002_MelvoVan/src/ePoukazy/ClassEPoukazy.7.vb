Imports NLog
Imports MelvoVan.Common
Imports System.ServiceModel
Imports MelvoVan.Extensions
Imports System.Security.Cryptography.X509Certificates

Namespace ePoukazy
Partial Public Class ClassEPoukazy


    ''' <summary>
    ''' Reads the status-query input and passes it to Stav_Poukazu. When GlobalParams.ZVb6 is False
    ''' it first generates StavPoukazu.tmp in the temp directory. Otherwise it relies on a file
    ''' already there. It then parses the seven lines into a TypPoukazDotaz. The test flag is only
    ''' forwarded to Naplneni_IO_Udaju. Any exception is logged and reported through
    ''' Zapis_Chyby_do_Answer_TMP rather than rethrown.
    ''' </summary>
    Public Shared Sub Send_Stav_Poukazu(Optional ByVal test As Boolean = False)
        Dim PoukazDotaz As New TypPoukazDotaz

        Try
            ' GCestaTemp is concatenated directly with file names, so it must end with a path
            ' separator. If the directory is missing, the error is reported and nothing else runs.
            If Not ClassFce.Directory_Exists(GCestaTemp) Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & GCestaTemp & " !", "Send_Stav_Poukazu")
                Exit Sub
            End If
            ' Deleting the previous Answer.tmp first means a caller reading it afterwards sees
            ' only this run's result, not a stale one.
            ClassFce.File_Kill(GCestaTemp & "Answer.tmp")

            ''''''''''''''''''''''''' načíst data do proměné a vypsat
            If GlobalParams.ZVb6 = False Then

                ' False overwrites any earlier input file. The system default encoding is used
                ' both here and in the reader below, so written and read text match.
                Using W As New IO.StreamWriter(GCestaTemp & "StavPoukazu.tmp", False, System.Text.Encoding.Default)


                    ' The query fields are passed to Naplneni_IO_Udaju. Whatever they hold after
                    ' the call is written one per line, in exactly the order the reader below
                    ' expects.
                    Naplneni_IO_Udaju(PoukazDotaz.IdDokladu, PoukazDotaz.Uzivatel, PoukazDotaz.PassWord, PoukazDotaz.SuklSn, PoukazDotaz.KodPracoviste, PoukazDotaz.VerzeDr, PoukazDotaz.SwKlienta, test, False)

                    W.WriteLine(PoukazDotaz.IdDokladu)
                    W.WriteLine(PoukazDotaz.Uzivatel)
                    W.WriteLine(PoukazDotaz.PassWord)
                    W.WriteLine(PoukazDotaz.SuklSn)
                    W.WriteLine(PoukazDotaz.KodPracoviste)
                    W.WriteLine(PoukazDotaz.VerzeDr)
                    W.WriteLine(PoukazDotaz.SwKlienta)
                    W.Close()

                End Using
            End If
            ''''''''''''''''''''''''''''''''''''''''''''
            If Not ClassFce.File_Exists(GCestaTemp & "StavPoukazu.tmp") Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'StavPoukazu.tmp',  se vstupními údaji !", "Send_Stav_Poukazu")
                Exit Sub
            End If

            ' Lines are read in the fixed order they were written: document ID, user, password,
            ' certificate serial, workplace code, version and client software. Each Peek check
            ' stops at end of file, so a short file leaves the remaining fields at their prior
            ' values instead of throwing.
            Using R As New IO.StreamReader(GCestaTemp & "StavPoukazu.tmp", System.Text.Encoding.Default)
                If R.Peek() >= 0 Then
                    PoukazDotaz.IdDokladu = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.Uzivatel = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.PassWord = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.SuklSn = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.KodPracoviste = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.VerzeDr = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.SwKlienta = R.ReadLine()
                End If
            End Using


            ' Stav is not read here; only the seven fields above are supplied to the query.
            Stav_Poukazu(PoukazDotaz)

        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Stav_Poukazu")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a state-change request for one document and sends it to the CUEP SOAP service with
    ''' the user's credentials and client certificate. It optionally shows what was sent and
    ''' received, then writes the reply to Answer.tmp. The query is only read, so ByRef returns
    ''' nothing to the caller.
    ''' </summary>
    Private Shared Sub Zmenit_Stav_Poukazu(ByRef poukazDotaz As TypPoukazDotaz)
        Dim Proxy As CUEPService.CuepWebServiceSoapClient = Nothing

        Try

            ' The request starts with only the document ID; the state and the accessing party are
            ' filled in on the following lines.
            Dim zmenaStavuPoukazuDotaz As New CUEPService.zmena_stavu_predpisu_dotaz_type With {
                .Doklad = New CUEPService.zmena_stavu_predpisu_doklad_type With {
                    .ID_Dokladu = poukazDotaz.IdDokladu
                }
            }

            With zmenaStavuPoukazuDotaz.Doklad
                ' The state arrives as a digit string; for example, an input line "3" gives
                ' PLNE_VYDANY. Any other value, including Nothing when the input file ended early,
                ' matches no case and leaves .Stav unassigned.
                Select Case poukazDotaz.Stav
                    Case "0"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.PREDEPSANY
                    Case "1"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANY
                    Case "2"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.CASTECNE_VYDANY
                    Case "3"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.PLNE_VYDANY
                    Case "4"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.NEDOKONCENY_VYDEJ
                    Case "5"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.CEKA_NA_PODKLADY
                    Case "6"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANE_PODKLADY
                    Case "7"
                        .Stav = CUEPService.stav_elektronickeho_poukazu.DODANE_PODKLADY
                End Select

                ' The accessing party is identified by the same user name that is used for the
                ' login, plus the workplace code.
                .Pristupujici = New CUEPService.identifikace_pristupujiciho_type With {
                .Uzivatel = poukazDotaz.Uzivatel,
                .Pracoviste = poukazDotaz.KodPracoviste
            }
            End With

            ' Naplnění zprávy
            zmenaStavuPoukazuDotaz.Zprava = New CUEPService.zprava_dotaz_type With {
                .ID_Zpravy = Guid.NewGuid.ToString(),
                .Verze = poukazDotaz.VerzeDr,
                .Odeslano = CDate(Now().ToString("o")),
                .SW_Klienta = poukazDotaz.SwKlienta
            }

            ' Volat proxy server
            Proxy = New CUEPService.CuepWebServiceSoapClient

            Dim username, password As String

            username = ""
            password = ""

            ' These credentials are applied twice: on ClientCredentials and again through
            ' HackBehavior below.
            username = poukazDotaz.Uzivatel
            password = poukazDotaz.PassWord

            ' Nastavit přihlašovací údaje 
            Proxy.ClientCredentials.UserName.UserName = username
            ' The certificate lookup that follows treats SuklSn as a serial number in the current
            ' user's personal store. SetCertificate throws when no certificate matches, and that
            ' lands in the Catch.
            Proxy.ClientCredentials.UserName.Password = password
            ' Nastavit certifikát klienta
            Proxy.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, poukazDotaz.SuklSn)
            ' Nastavit BasicAuthentication...Web Service to vyžaduje, stejně jako uživatelské jméno a heslo v hlavičce
            Proxy.Endpoint.Behaviors.Add(New HackBehavior(username, password, False, ""))

            ' The freshly created response object is immediately replaced by the service's reply.
            ' Close runs only after a successful call.
            Dim Odpoved As New CUEPService.ulozeni_dokladu_odpoved_type
            Odpoved = Proxy.ZmenitStavPoukazu(zmenaStavuPoukazuDotaz)
            Proxy.Close()

            ' When HlaAll is True, the sent and received values are gathered into one text and
            ' shown in a window before the answer file is written. Each RtbStr call takes the text
            ' so far and returns it extended.
            If GlobalParams.HlaAll = True Then
                Dim Message As String = "  ---------------------  ODESLÁNO:  ----------------------------" + vbCrLf

                With zmenaStavuPoukazuDotaz
                    With .Doklad
                        Message = ClassFce.RtbStr(Message, "ID dokladu", .ID_Dokladu.ToSql())
                        ' This chain mirrors the Select Case above in reverse. Its Else branch
                        ' labels any unmatched value as PREDEPSANY, so the displayed state can
                        ' differ from what was actually sent.
                        If (.Stav = CUEPService.stav_elektronickeho_poukazu.PREDEPSANY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "PREDEPSANY")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "PRIPRAVOVANY")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.CASTECNE_VYDANY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "CASTECNE_VYDANY")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.PLNE_VYDANY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "PLNE_VYDANY")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.NEDOKONCENY_VYDEJ) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "NEDOKONCENY_VYDEJ")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.CEKA_NA_PODKLADY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "CEKA_NA_PODKLADY")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.PRIPRAVOVANE_PODKLADY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "PRIPRAVOVANE_PODKLADY")
                        ElseIf (.Stav = CUEPService.stav_elektronickeho_poukazu.DODANE_PODKLADY) Then
                            Message = ClassFce.RtbStr(Message, "Stav", "DODANE_PODKLADY")
                        Else
                            Message = ClassFce.RtbStr(Message, "Stav", "PREDEPSANY")
                        End If

                        With .Pristupujici
                            Message = ClassFce.RtbStr(Message, "Uživatel", .Uzivatel.ToSql())
                            Message = ClassFce.RtbStr(Message, "Pracoviště", .Pracoviste.ToSql())
                        End With

                    End With

                    With .Zprava
                        Message = ClassFce.RtbStr(Message, "ID zprávy", .ID_Zpravy)
                        Message = ClassFce.RtbStr(Message, "Verze", .Verze)
                        Message = ClassFce.RtbStr(Message, "Odesláno", .Odeslano)
                        Message = ClassFce.RtbStr(Message, "SW klienta", .SW_Klienta)
                    End With

                End With


                Message = Message + "  ---------------------  PŘIJATO:   ----------------------------" + vbCrLf
                With Odpoved
                    With .Doklad
                        Message = ClassFce.RtbStr(Message, "ID dokladu", .ID_Dokladu.ToSql())

                        ' The reply may carry no ZPL list; in that case the loop is skipped.
                        If Not IsNothing(.ZPL) Then
                            For i As Integer = 0 To .ZPL.Count - 1
                                With .ZPL(i)
                                    Message = ClassFce.RtbStr(Message, "ID ZP", .ID_ZP.ToSql())
                                    Message = ClassFce.RtbStr(Message, "ID ZP Zdroj", .ID_ZP_Zdroj)
                                End With
                            Next
                        End If
                    End With

                    With .ZpravaOdpoved
                        ' Message and submission IDs are upper-cased both for display here and in
                        ' Answer.tmp, so the two outputs agree.
                        Message = ClassFce.RtbStr(Message, "ID_Zpravy", .ID_Zpravy.ToUpperInvariant())
                        Message = ClassFce.RtbStr(Message, "Verze", .Verze)
                        Message = ClassFce.RtbStr(Message, "Odesláno", .Odeslano)
                        Message = ClassFce.RtbStr(Message, "Aplikace", .Aplikace)
                        Message = ClassFce.RtbStr(Message, "ID_Podani", .ID_Podani.ToUpperInvariant())
                        Message = ClassFce.RtbStr(Message, "Přijato", .Prijato)
                    End With
                End With


                ClassFce.ShowFormRtbTest("změnit stav poukazu  ...", Message, Drawing.SystemColors.Window)
            End If

            ' On success, Answer.tmp starts with NOERRORS. It is followed by the message ID,
            ' version, sent date, application, submission ID and received date. Both dates use
            ' dd.MM.yyyy, so any time part is dropped. No document fields from the reply are
            ' written.
            Using W As New IO.StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                With Odpoved
                    ClassFce.Pis_Answer(W, "NOERRORS")

                    With .Doklad
                    End With

                    With .ZpravaOdpoved
                        ClassFce.Pis_Answer(W, .ID_Zpravy.ToUpperInvariant())
                        ClassFce.Pis_Answer(W, .Verze)
                        ClassFce.Pis_Answer(W, .Odeslano.ToString("dd.MM.yyyy"))
                        ClassFce.Pis_Answer(W, .Aplikace)
                        ClassFce.Pis_Answer(W, .ID_Podani.ToUpperInvariant())
                        ClassFce.Pis_Answer(W, .Prijato.ToString("dd.MM.yyyy"))
                    End With

                End With
                W.Close()
            End Using

        Catch ex As Exception
            ' Abort is used instead of Close because the channel may be faulted. Proxy is still
            ' Nothing if the exception happened before the client was created.
            If Proxy IsNot Nothing Then Proxy.Abort()
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zmenit_Stav_Poukazu")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same flow as Send_Stav_Poukazu, with three differences. It uses
    ''' ZmenitStavPoukazu.tmp, which has an eighth line holding the requested state. The parsed
    ''' query goes to Zmenit_Stav_Poukazu.
    ''' </summary>
    Public Shared Sub Send_Zmenit_Stav_Poukazu(Optional ByVal test As Boolean = False)
        Dim PoukazDotaz As New TypPoukazDotaz

        Try
            If Not ClassFce.Directory_Exists(GCestaTemp) Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Neexistuje adresář " & GCestaTemp & " !", "Send_Zmenit_Stav_Poukazu")
                Exit Sub
            End If
            ' Clearing Answer.tmp here matters because Zmenit_Stav_Poukazu only writes it on
            ' success or through its own error handler.
            ClassFce.File_Kill(GCestaTemp & "Answer.tmp")

            ''''''''''''''''''''''''' načíst data do proměné a vypsat
            If GlobalParams.ZVb6 = False Then

                Using W As New IO.StreamWriter(GCestaTemp & "ZmenitStavPoukazu.tmp", False, System.Text.Encoding.Default)


                    Naplneni_IO_Udaju(PoukazDotaz.IdDokladu, PoukazDotaz.Uzivatel, PoukazDotaz.PassWord, PoukazDotaz.SuklSn, PoukazDotaz.KodPracoviste, PoukazDotaz.VerzeDr, PoukazDotaz.SwKlienta, test, False)

                    W.WriteLine(PoukazDotaz.IdDokladu)
                    W.WriteLine(PoukazDotaz.Uzivatel)
                    W.WriteLine(PoukazDotaz.PassWord)
                    W.WriteLine(PoukazDotaz.SuklSn)
                    W.WriteLine(PoukazDotaz.KodPracoviste)
                    W.WriteLine(PoukazDotaz.VerzeDr)
                    W.WriteLine(PoukazDotaz.SwKlienta)
                    ' When this method generates the file itself, the requested state is always
                    ' "1". Zmenit_Stav_Poukazu maps that to PRIPRAVOVANY. Any other state requires
                    ' the file to be prepared beforehand, with ZVb6 True.
                    W.WriteLine("1")
                    W.Close()

                End Using
            End If
            ''''''''''''''''''''''''''''''''''''''''''''
            If Not ClassFce.File_Exists(GCestaTemp & "ZmenitStavPoukazu.tmp") Then
                ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'ZmenitStavPoukazu.tmp',  se vstupními údaji !", "Send_Zmenit_Stav_Poukazu")
                Exit Sub
            End If

            Using R As New IO.StreamReader(GCestaTemp & "ZmenitStavPoukazu.tmp", System.Text.Encoding.Default)
                If R.Peek() >= 0 Then
                    PoukazDotaz.IdDokladu = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.Uzivatel = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.PassWord = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.SuklSn = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.KodPracoviste = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.VerzeDr = R.ReadLine()
                End If
                If R.Peek() >= 0 Then
                    PoukazDotaz.SwKlienta = R.ReadLine()
                End If
                ' If the file has only seven lines, Stav keeps its prior value and may match none
                ' of the mapped digits.
                If R.Peek() >= 0 Then
                    PoukazDotaz.Stav = R.ReadLine()
                End If
            End Using

            ' Zmenit_Stav_Poukazu catches its own exceptions, so failures in the service call are
            ' reported there and do not reach this Catch.
            Zmenit_Stav_Poukazu(PoukazDotaz)

        Catch ex As Exception
            Logger.Error(ex)
            ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Zmenit_Stav_Poukazu")
        End Try
    End Sub

End Class
End Namespace
