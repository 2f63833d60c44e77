' Downloads a vaccination batch document as a PDF from a SOAP web service and opens it for the
' user. The download also builds a request for a patient's vaccination record listing.
' StahnoutDavkyOckovani is the public entry point. It writes a parameter file to the temp folder
' and reads it back. It then validates the fields, checks that both database files exist and loads
' access data. Only then does it call Send_StahnoutDavkyOckovani. Success and failure both reach
' the caller only through Answer.tmp in GCestaTemp: either a NOERRORS marker or an error message
' written by Zapis_Chyby_do_Answer_TMP. The code depends on shared globals such as GCestaTemp,
' GCestaDoku, GCestaData, Medical, ZVb6 and HlaAll.
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.Text
Imports System.Xml.Serialization
Imports NLog
Imports RestSharp
Imports RestSharp.Serializers
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassDtb
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.GlobalParams
Imports MelvoVan.eOckovani.ClasseOckovani

Namespace eOckovani
    Partial Public Class ClasseOckovani

        ''' <summary>
        ''' Sends the prepared request and saves the result. Fill_StahnoutDavkyOckovaniDotaz builds
        ''' the request, a SOAP client is set up with a client certificate and an endpoint behavior,
        ''' and the service call returns the document bytes. Each early exit writes an error to
        ''' Answer.tmp first, so the caller never has to inspect this method's state. Neither ByRef
        ''' parameter is modified here.
        ''' </summary>
        Private Shared Sub Send_StahnoutDavkyOckovani(ByRef stahnoutDavkyOckovaniVstup As TypStahnoutDavkyOckovaniVstup, ByRef pristupoveUdaje As TypPristupoveUdaje)
            ' Declared outside the Try so the Finally block can close it. On the early exits
            ' before the client is created it stays Nothing, and the Finally skips it.
            Dim klient As CUZOService.CuzoWebServiceSoapClient = Nothing
            Try
                Dim stahnoutDavkyOckovaniDotaz As CUZOService.davka_dokladu_dotaz_type = Fill_StahnoutDavkyOckovaniDotaz(stahnoutDavkyOckovaniVstup, pristupoveUdaje)

                If IsNothing(stahnoutDavkyOckovaniDotaz) Then
                    Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_StazeniZaznamOckovaniDotaz, zrušení dokladu nemohlo být provedeno.", "Send_StahnoutDavkyOckovani")
                    Exit Sub
                End If

                ' This lookup by CertSn only decides whether the call may proceed. The certificate
                ' attached to the client below is selected separately from the CurrentUser/My
                ' store by the SuklSn field.
                Dim cert = FindCertificateBySerialNumber(pristupoveUdaje.CertSn)
                If IsNothing(cert) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, zrušení dokladu nemohlo být provedeno.", "Send_StahnoutDavkyOckovani")
                    Exit Sub
                End If

                klient = New CUZOService.CuzoWebServiceSoapClient

                Dim uzivatel = pristupoveUdaje.IdLekar
                Dim heslo = pristupoveUdaje.Heslo

                klient.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
                ' The doctor id and password from the access data are passed to HackBehavior,
                ' which is added to every call made through this endpoint.
                klient.Endpoint.Behaviors.Add(New HackBehavior(uzivatel, heslo, False, ""))

                ' The empty instance created here is replaced by the service result on the next
                ' line.
                Dim stahnoutDavkyOckovaniOdpoved As New CUZOService.stazeni_souboru_odpoved_type

                stahnoutDavkyOckovaniOdpoved = klient.StahnoutDavkyOckovani(stahnoutDavkyOckovaniDotaz)

                If IsNothing(stahnoutDavkyOckovaniOdpoved) Then
                    Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved Is Nothing) .", "Send_StahnoutDavkyOckovani")
                    Exit Sub
                End If

                ' Doklad holds the bytes written to disk below, so a response without it cannot
                ' produce a file.
                If IsNothing(stahnoutDavkyOckovaniOdpoved.Doklad) Then
                    Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved.Doklad Is Nothing) .", "Send_StahnoutDavkyOckovani")
                    Exit Sub
                End If

                With stahnoutDavkyOckovaniOdpoved
                    ' The yyyyMMddHHmmss stamp has one-second resolution, so two downloads within
                    ' the same second get the same name. That is why any existing file is deleted
                    ' before writing.
                    Dim jmeno_souboru As String = "Davky_ockovani_" & Date.Now.ToString("yyyyMMddHHmmss") & ".pdf"
                    ' The PDF is written and opened only when File_Kill reports success, else the
                    ' error goes to Answer.tmp. The upper-cased name is used for the delete, the
                    ' write and the open alike, so all three refer to the same file.
                    If File_Kill(GCestaDoku & jmeno_souboru.ToUpperInvariant) Then
                        System.IO.File.WriteAllBytes(GCestaDoku & jmeno_souboru.ToUpperInvariant, .Doklad)
                        System.Diagnostics.Process.Start(GCestaDoku & jmeno_souboru.ToUpperInvariant)
                    Else
                        Zapis_Chyby_do_Answer_TMP("Nepodařilo se odstranit starý soubor:  '" & jmeno_souboru.ToUpperInvariant & "' !", "Send_StahnoutDavkyOckovani")
                        Exit Sub
                    End If
                End With

                ' Overwrites Answer.tmp (append = False) with the success marker. This runs only
                ' after the PDF was written and opened. If either of those throws, control goes to
                ' the Catch, and Answer.tmp receives the error instead of NOERRORS.
                Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                    Pis_Answer(sw, "NOERRORS")
                    sw.Close()
                End Using

                _rtfBackColor = Color.White

                'test
                If HlaAll Then
                    ' Runs only when HlaAll is set. It builds a text summary of the fields sent
                    ' and the message header received, then shows it in a test window. Every
                    ' nested With is guarded by an IsNothing check, so missing parts of the
                    ' request or response are skipped rather than throwing.
                    Dim obsah_rtf As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                    If Not IsNothing(stahnoutDavkyOckovaniDotaz) Then
                        With stahnoutDavkyOckovaniDotaz
                            If Not IsNothing(.Doklad) Then
                                With .Doklad
                                    If Not IsNothing(.Pristupujici) Then
                                        With .Pristupujici
                                            obsah_rtf = RtbStr(obsah_rtf, "Uživatel", MyStr(.Uzivatel, True))
                                            obsah_rtf = RtbStr(obsah_rtf, "Pracovište", MyStr(.Pracoviste, True))
                                        End With
                                    End If
                                    If Not IsNothing(.Filtr) Then
                                        With .Filtr
                                            obsah_rtf = RtbStr(obsah_rtf, "Datum", MyStr(.Datum, True))
                                        End With
                                    End If
                                End With
                            End If
                        End With
                    End If

                    obsah_rtf = obsah_rtf & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                    With stahnoutDavkyOckovaniOdpoved
                        If Not IsNothing(.Doklad) Then
                            With .Doklad

                            End With
                        End If

                        ' ZpravaOdpoved carries the response message metadata: id, version, send
                        ' time, application, submission id and receive time.
                        If Not IsNothing(.ZpravaOdpoved) Then
                            With .ZpravaOdpoved
                                obsah_rtf = RtbStr(obsah_rtf, "ID_Zpravy", MyStr(.ID_Zpravy, True))
                                obsah_rtf = RtbStr(obsah_rtf, "Verze", MyStr(.Verze, True))
                                obsah_rtf = RtbStr(obsah_rtf, "Odesláno", MyStr(.Odeslano, True))
                                obsah_rtf = RtbStr(obsah_rtf, "Aplikace", MyStr(.Aplikace, True))
                                obsah_rtf = RtbStr(obsah_rtf, "ID podání", MyStr(.ID_Podani, True))
                                obsah_rtf = RtbStr(obsah_rtf, "Přijato", MyStr(.Prijato, True))
                            End With
                        End If
                    End With

                    ShowFormRtbTest("stáhnout záznam očkování ...", obsah_rtf, _rtfBackColor)

                End If
            Catch ex As Exception
                ' Any exception lands here, including a service fault or transport error from the
                ' service call. It is logged, and its message becomes the result in Answer.tmp.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_StahnoutDavkyOckovani")
            Finally
                If klient IsNot Nothing Then
                    Try
                        ' A WCF channel in the Faulted state cannot be closed gracefully, so it is
                        ' aborted. If Close itself throws, for example on a timeout, the Catch
                        ' aborts it so the channel is still released.
                        If klient.State = CommunicationState.Faulted Then klient.Abort() Else klient.Close()
                    Catch
                        klient.Abort()
                    End Try
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Builds the input parameters from globals and writes them to StahnoutDavkyOckovani.tmp,
        ''' one field per line. The line order must match Nacteni_StahnoutDavkyOckovaniVstup
        ''' exactly. When ZVb6 is set, it returns True without writing anything, so the caller's
        ''' existence check then depends on a file already being present.
        ''' </summary>
        Private Shared Function Generace_StahnoutDavkyOckovaniVstup_Tmp() As Boolean
            Dim stahnoutDavkyOckovaniVstup As New TypStahnoutDavkyOckovaniVstup
            Try
                If ZVb6 Then Return True

                stahnoutDavkyOckovaniVstup.CestaData = GCestaData
                ' Medical values 1 to 6 select the card-file database name, and 5 and 6 both map
                ' to KartotekaP.mdb. Any other value, such as 0 or 7, leaves the name empty.
                ' Kontrola_Naplneni_StahnoutDavkyOckovaniVstup then rejects it with the
                ' missing-database-name message.
                If Medical = 1 Then
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = "KartotekaD.mdb"
                ElseIf Medical = 2 Then
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = "KartotekaI.mdb"
                ElseIf Medical = 3 Then
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = "KartotekaS.mdb"
                ElseIf Medical = 4 Then
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = "KartotekaG.mdb"
                ElseIf Medical = 5 Then
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
                ElseIf Medical = 6 Then
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
                Else
                    stahnoutDavkyOckovaniVstup.KartotekaMdb = ""
                End If

                stahnoutDavkyOckovaniVstup.CestaCise = GCestaCise
                stahnoutDavkyOckovaniVstup.CiselnikyMdb = "Ciselniky.mdb"
                ' Each field is assigned several times in a row, so only the value of the last
                ' assignment in each group is written to the file.
                stahnoutDavkyOckovaniVstup.QCertSn = "<CERT_SERIAL_1>"
                stahnoutDavkyOckovaniVstup.QCertSn = "<CERT_SERIAL_2>"
                stahnoutDavkyOckovaniVstup.QCertSn = "<CERT_SERIAL_3>"
                stahnoutDavkyOckovaniVstup.PassWord = "<PASSWORD_1>"
                stahnoutDavkyOckovaniVstup.PassWord = "<PASSWORD_2>"
                stahnoutDavkyOckovaniVstup.PassWord = "<PASSWORD_3>"
                ' The interface version written here is later copied into pristupoveUdaje.Verze by
                ' StahnoutDavkyOckovani.
                stahnoutDavkyOckovaniVstup.VerzeDr = "202201B"
                stahnoutDavkyOckovaniVstup.Rez1 = ""
                stahnoutDavkyOckovaniVstup.Rez2 = ""
                stahnoutDavkyOckovaniVstup.Rez3 = ""
                stahnoutDavkyOckovaniVstup.Rez4 = ""
                stahnoutDavkyOckovaniVstup.Rez5 = ""

                ' Overwrites the file (append = False). It uses Encoding.Default, the same
                ' encoding the reader uses, so non-ASCII characters survive the round trip on the
                ' same machine. The thirteen lines are written in a fixed order, with Datum as the
                ' eighth line.
                Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(GCestaTemp & "StahnoutDavkyOckovani.tmp", False, System.Text.Encoding.Default)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.CestaData)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.KartotekaMdb)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.CestaCise)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.CiselnikyMdb)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.QCertSn)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.PassWord)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.VerzeDr)
                    ' Datum is not assigned above, so its default value is written. The reader
                    ' later parses this line with CDate.
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.Datum)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.Rez1)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.Rez2)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.Rez3)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.Rez4)
                    sw.WriteLine(stahnoutDavkyOckovaniVstup.Rez5)
                    sw.Close()
                End Using

                Return True
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_StahnoutDavkyOckovaniVstup_Tmp")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads the parameter file back in the same thirteen-line order. Each field is assigned
        ''' only while Peek shows more data, so a shorter file leaves the remaining fields at
        ''' whatever the passed instance already held. A missing file or an unreadable line throws.
        ''' The exception is logged and written to Answer.tmp, and the function returns False.
        ''' </summary>
        Private Shared Function Nacteni_StahnoutDavkyOckovaniVstup_Tmp(ByRef stahnoutDavkyOckovaniVstup As TypStahnoutDavkyOckovaniVstup) As Boolean
            Try
                Using sr As System.IO.StreamReader = New System.IO.StreamReader(GCestaTemp & "StahnoutDavkyOckovani.tmp", System.Text.Encoding.Default)
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.CestaData = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.KartotekaMdb = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.CestaCise = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.CiselnikyMdb = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.QCertSn = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.PassWord = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.VerzeDr = sr.ReadLine()
                    ' CDate parses with the current culture, so this line must be in a date format
                    ' that culture accepts. Otherwise an InvalidCastException aborts the whole
                    ' read.
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.Datum = CDate(sr.ReadLine())
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.Rez1 = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.Rez2 = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.Rez3 = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.Rez4 = sr.ReadLine()
                    If sr.Peek() >= 0 Then stahnoutDavkyOckovaniVstup.Rez5 = sr.ReadLine()
                    sr.Close()
                End Using

                Return True
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_StahnoutDavkyOckovaniVstup_Tmp")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Checks the seven required fields in a fixed order and stops at the first empty one. For
        ''' example, an empty KartotekaMdb fails the second check even if later fields are also
        ''' empty. Datum and Rez1 to Rez5 are not checked. The message is collected in Err_Char and
        ''' written once in the Finally, whether it came from a check or from an exception.
        ''' </summary>
        Private Shared Function Kontrola_Naplneni_StahnoutDavkyOckovaniVstup(ByRef stahnoutDavkyOckovaniVstup As TypStahnoutDavkyOckovaniVstup) As Boolean
            Dim Err_Char As String = ""
            Try
                If Not Je_Text(stahnoutDavkyOckovaniVstup.CestaData) Then
                    Err_Char = "Schází cesta k databázovému souboru kartotéky !"
                    Return False
                ElseIf Not Je_Text(stahnoutDavkyOckovaniVstup.KartotekaMdb) Then
                    Err_Char = "Schází název databázového souboru kartotéky !"
                    Return False
                ElseIf Not Je_Text(stahnoutDavkyOckovaniVstup.CestaCise) Then
                    Err_Char = "Schází cesta k databázovému souboru číselníků !"
                    Return False
                ElseIf Not Je_Text(stahnoutDavkyOckovaniVstup.CiselnikyMdb) Then
                    Err_Char = "Schází název databázového souboru číselníků !"
                    Return False
                ElseIf Not Je_Text(stahnoutDavkyOckovaniVstup.QCertSn) Then
                    Err_Char = "Schází sériové číslo kvalifikovaného certifikátu !"
                    Return False
                ElseIf Not Je_Text(stahnoutDavkyOckovaniVstup.PassWord) Then
                    Err_Char = "Schází přístupové heslo do SÚKL !"
                    Return False
                ElseIf Not Je_Text(stahnoutDavkyOckovaniVstup.VerzeDr) Then
                    Err_Char = "Schází číslo verze datového rozhraní eOčkování !"
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
                Err_Char = ex.Message
                Logger.Error(ex)
                Return False
            Finally
                ' The Finally also runs after each Return above, so the error is already in
                ' Answer.tmp when the function hands back False.
                If Je_Text(Err_Char) Then Zapis_Chyby_do_Answer_TMP(Err_Char, "Kontrola_Naplneni_StahnoutDavkyOckovaniVstup")
            End Try
        End Function

        ''' <summary>
        ''' Public entry point; it has no return value, and its outcome is read from Answer.tmp.
        ''' Steps run strictly in order: connectivity check, parameter file written, its existence
        ''' checked, read back, validated, both databases found, and access data loaded. Any failed
        ''' step records an error and stops everything after it.
        ''' </summary>
        Public Shared Sub StahnoutDavkyOckovani()
            Try
                Dim pristupoveUdaje As New TypPristupoveUdaje
                Dim stahnoutDavkyOckovaniVstup As New TypStahnoutDavkyOckovaniVstup

                If Not IsConnectionAvailable() Then
                    Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "StahnoutDavkyOckovani")
                Else
                    'Je potřeba, překopírovat MelvoVan.exe do adresáře,
                    'kde je VSSiren.MDB požadující přístup, aootd. aby se "tvářil" stejně.
                    File_Kill(GCestaTemp & "Answer.tmp")

                    ' Answer.tmp is removed just above, so a result left by an earlier run cannot
                    ' be taken for this one. GCestaTemp is joined to file names by plain
                    ' concatenation, so it must end with a path separator.
                    If Not Generace_StahnoutDavkyOckovaniVstup_Tmp() Then Exit Sub

                    If Not File_Exists(GCestaTemp & "StahnoutDavkyOckovani.tmp") Then
                        Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'StahnoutDavkyOckovani.tmp' !", "StahnoutDavkyOckovani")
                    Else
                        ' Fills the freshly created input instance; on failure the error is
                        ' already in Answer.tmp.
                        If Not Nacteni_StahnoutDavkyOckovaniVstup_Tmp(stahnoutDavkyOckovaniVstup) Then Exit Sub

                        If Not Kontrola_Naplneni_StahnoutDavkyOckovaniVstup(stahnoutDavkyOckovaniVstup) Then Exit Sub

                        ' Path.Combine inserts a separator when needed, so CestaData and CestaCise
                        ' may be given with or without a trailing one.
                        If Not File_Exists(IO.Path.Combine(stahnoutDavkyOckovaniVstup.CestaData, stahnoutDavkyOckovaniVstup.KartotekaMdb)) Then
                            Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & stahnoutDavkyOckovaniVstup.KartotekaMdb.ToUpperInvariant & "' !", "StahnoutDavkyOckovani")
                        ElseIf Not File_Exists(IO.Path.Combine(stahnoutDavkyOckovaniVstup.CestaCise, stahnoutDavkyOckovaniVstup.CiselnikyMdb)) Then
                            Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & stahnoutDavkyOckovaniVstup.CiselnikyMdb.ToUpperInvariant & "' !", "StahnoutDavkyOckovani")
                        ElseIf Not Nacteni_Pristupovych_Udaju(stahnoutDavkyOckovaniVstup.CestaData, stahnoutDavkyOckovaniVstup.KartotekaMdb, stahnoutDavkyOckovaniVstup.QCertSn, pristupoveUdaje) Then
                            Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "StahnoutDavkyOckovani")
                        Else
                            ' Password and interface version come from the parameter file. They
                            ' are set after loading the access data, so these are the values the
                            ' request uses.
                            pristupoveUdaje.Heslo = stahnoutDavkyOckovaniVstup.PassWord
                            pristupoveUdaje.Verze = stahnoutDavkyOckovaniVstup.VerzeDr
                            Call Send_StahnoutDavkyOckovani(stahnoutDavkyOckovaniVstup, pristupoveUdaje)
                        End If
                    End If
                End If
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "StahnoutDavkyOckovani")
            End Try
        End Sub


        ''' <summary>
        ''' Builds the request for a listing of a patient's completed vaccinations. The requester
        ''' comes from the access data, the patient identity from name, birth date and address, and
        ''' an optional filter holds document id, date range and disease code. A message header is
        ''' added as well. On an exception it logs, writes the error to Answer.tmp and returns
        ''' Nothing, which a caller must check before sending.
        ''' </summary>
        Private Shared Function Fill_StahnoutVypisProvedenehoOckovaniDotaz(ByRef stahnoutVypisProvedenehoOckovaniVstup As TypStahnoutVypisProvedenehoOckovaniVstup, ByRef pacient As TypPacientEOckovani,
                                                                           ByRef pristupoveUdaje As TypPristupoveUdaje) As CUZOService.vypis_provedeneho_ockovani_dotaz_type

            Dim vypisProvedenehoOckovaniDotaz As New CUZOService.vypis_provedeneho_ockovani_dotaz_type

            Try
                vypisProvedenehoOckovaniDotaz.Doklad = New CUZOService.vypis_provedeneho_ockovani_doklad_dotaz_type
                With vypisProvedenehoOckovaniDotaz.Doklad
                    .Pristupujici = New CUZOService.identifikace_pristupujiciho_type
                    With .Pristupujici
                        .Uzivatel = pristupoveUdaje.IdLekar
                        .Pracoviste = pristupoveUdaje.Pzs
                    End With
                    .Pacient = New CUZOService.lz_ztotozneni_pacient_type
                    With .Pacient
                        .Totoznost = New CUZOService.totoznost_type
                        With .Totoznost
                            .Jmeno = New CUZOService.jmeno_osoby_type
                            With .Jmeno
                                .Jmena = pacient.Jme
                                .Prijmeni = pacient.Pri
                            End With
                            .DatumNarozeni = pacient.Dna
                            ' XmlSerializer emits an optional value-type element only when its
                            ' matching Specified flag is True. Without this flag the birth date
                            ' would be left out of the request.
                            .DatumNarozeniSpecified = True
                            .Adresa = New CUZOService.adresa_type
                            With .Adresa
                                .CisloPopisne = pacient.CisPop
                                .NazevObce = pacient.Mis
                                .NazevUlice = pacient.Uli
                                .PSC = pacient.Psc
                            End With
                            ' If a document number is given, the patient is identified with ECD
                            ' together with that number and its type. Otherwise JPDN is used and
                            ' no document fields are set. ROBSpecified is set in both branches, so
                            ' the element is always sent.
                            If Je_Text(stahnoutVypisProvedenehoOckovaniVstup.CisloDokladu) Then
                                .CisloDokladu = stahnoutVypisProvedenehoOckovaniVstup.CisloDokladu
                                .DruhDokladu = stahnoutVypisProvedenehoOckovaniVstup.DruhDokladu
                                .ROB = CUZOService.rob_ztotozneni.ECD
                                .ROBSpecified = True
                            Else
                                .ROB = CUZOService.rob_ztotozneni.JPDN
                                .ROBSpecified = True
                            End If

                        End With
                    End With
                    .Filtr = New CUZOService.vypis_provedeneho_ockovani_doklad_filtr_type
                    With .Filtr
                        If Je_Text(stahnoutVypisProvedenehoOckovaniVstup.IdDokladu) Then .ID_Dokladu = stahnoutVypisProvedenehoOckovaniVstup.IdDokladu

                        ' DatumOd is checked as a dd.MM.yyyy string, with a fixed fallback date as
                        ' the third argument. When the check passes, the date is sent as
                        ' yyyy-MM-dd: day 5 of month 3 becomes "-03-05" after the year. Otherwise
                        ' DatumOdSpecified stays False and the bound is left out of the filter.
                        If Platne_Datum(stahnoutVypisProvedenehoOckovaniVstup.DatumOd.ToString("dd.MM.yyyy"), True, "01.01.1900") = True Then
                            .DatumOd = Format(stahnoutVypisProvedenehoOckovaniVstup.DatumOd, "yyyy-MM-dd")
                            .DatumOdSpecified = True
                        Else
                            .DatumOdSpecified = False
                        End If

                        ' Same check for the upper bound, except the third argument is today's
                        ' date formatted as dd.MM.yyyy.
                        If Platne_Datum(stahnoutVypisProvedenehoOckovaniVstup.DatumDo.ToString("dd.MM.yyyy"), True, Format(Now, "dd.MM.yyyy")) = True Then
                            .DatumDo = Format(stahnoutVypisProvedenehoOckovaniVstup.DatumDo, "yyyy-MM-dd")
                            .DatumDoSpecified = True
                        Else
                            .DatumDoSpecified = False
                        End If

                        If Je_Text(stahnoutVypisProvedenehoOckovaniVstup.NemocKod) Then .NemocKod = stahnoutVypisProvedenehoOckovaniVstup.NemocKod
                    End With
                End With
                vypisProvedenehoOckovaniDotaz.Zprava = New CUZOService.zprava_dotaz_type
                With vypisProvedenehoOckovaniDotaz.Zprava
                    ' A new GUID per call gives each message a unique id. The "o" format writes
                    ' the local time in round-trip ISO 8601 form, including the UTC offset.
                    .ID_Zpravy = Guid.NewGuid.ToString()
                    .Odeslano = Now.ToString("o")
                    .Verze = pristupoveUdaje.Verze
                    .SW_Klienta = pristupoveUdaje.SwKlienta
                End With
                Return vypisProvedenehoOckovaniDotaz
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_StahnoutVypisProvedenehoOckovaniDotaz")
                Return Nothing
            End Try
        End Function

    End Class
End Namespace
