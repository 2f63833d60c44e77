' Downloads a patient's record of administered vaccinations from the central store as a PDF
' through the CUZO SOAP service, saves it to the document folder and opens it.
' StahnoutVypisProvedenehoOckovani is the entry point. It removes the old Answer.tmp, writes the
' input temp file and reads it back, checks the required fields and both database files, and loads
' the patient and access data from the local card database. It then hands these to
' Send_StahnoutVypisProvedenehoOckovani, which builds the query, calls the service and writes the
' file. Every step reports its result through Answer.tmp in the temp folder: an error text on
' failure, or NOERRORS once the PDF has been saved. Fill_NacteniOckovaniDotaz builds a separate
' document-load query from a document ID and the same access data.
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.CUZOService

Namespace eOckovani
Partial Public Class ClasseOckovani

    '''<summary>
    ''' Proces načtení:             Výpis provedeného očkování
    ''' Popis procesu:              Umožňuje načítat 'Výpis provedeného očkování' z Centrální úložny.
    ''' Funkce:                     StahnoutVypisProvedenehoOckovani()
    ''' Příjem z BC:                StahnoutVypisProvedenehoOckovaniVstup
    ''' Návratový kód do BC:        Answer.tmp
    ''' Poslední modifikace:        03.06.2024
    ''' </summary>

    Public Shared Sub Send_StahnoutVypisProvedenehoOckovani(ByRef stahnoutVypisProvedenehoOckovaniVstup As TypStahnoutVypisProvedenehoOckovaniVstup,
                                                  ByRef pacient As TypPacientEOckovani,
                                                  ByRef pristupoveUdaje As TypPristupoveUdaje)
        ' Any exception below, including one thrown by the service call after the client has been
        ' closed or aborted, ends in the final Catch, which logs it and writes its message to
        ' Answer.tmp.
        Try

            ' The query is built from the input record, the patient and the access data. A Nothing
            ' result means the builder failed, so nothing is sent.
            Dim vypisZaznamuOckovaniVstup As vypis_provedeneho_ockovani_dotaz_type = Fill_StahnoutVypisProvedenehoOckovaniDotaz(stahnoutVypisProvedenehoOckovaniVstup, pacient, pristupoveUdaje)
            If IsNothing(vypisZaznamuOckovaniVstup) Then
                Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_StazeniZaznamOckovaniDotaz, zrušení dokladu nemohlo být provedeno.", "Send_StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            ' This only checks that a certificate with the qualified-certificate serial number
            ' exists. The certificate actually attached to the client is the one selected by
            ' SuklSn below.
            Dim selectedCert As X509Certificate2 = Common.ClassFce.FindCertificateBySerialNumber(pristupoveUdaje.CertSn)
            If IsNothing(selectedCert) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, zrušení dokladu nemohlo být provedeno.", "Send_StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            Dim cuzoSoapClient As New CuzoWebServiceSoapClient

            Dim cUser As String = pristupoveUdaje.IdLekar
            Dim cPsw As String = pristupoveUdaje.Heslo

            ' The client certificate is looked up by serial number in the current user's personal
            ' store. If it is not there, WCF raises an error, which reaches the outer Catch.
            cuzoSoapClient.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
            ' This endpoint behavior is built from the doctor ID and the password, so the
            ' credentials travel with every request on this client.
            cuzoSoapClient.Endpoint.Behaviors.Add(New HackBehavior(cUser, cPsw, False, ""))

            Dim stazeni_souboru_odpoved_type As New stazeni_souboru_odpoved_type
            ' The call is wrapped so the channel is always released, even when the call throws. A
            ' faulted channel must be aborted, because Close on it would throw. A Close that still
            ' fails falls back to Abort.
            Try
                stazeni_souboru_odpoved_type = cuzoSoapClient.StahnoutVypisProvedenehoOckovani(vypisZaznamuOckovaniVstup)
            Finally
                If cuzoSoapClient.State = CommunicationState.Faulted Then
                    cuzoSoapClient.Abort()
                Else
                    Try
                        cuzoSoapClient.Close()
                    Catch
                        cuzoSoapClient.Abort()
                    End Try
                End If
            End Try
            ' There are two separate checks: the whole response missing and the PDF bytes missing.
            ' Each writes its own message, so Answer.tmp shows which one happened.
            If IsNothing(stazeni_souboru_odpoved_type) Then
                Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved Is Nothing) .", "Send_StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            If IsNothing(stazeni_souboru_odpoved_type.Doklad) Then
                Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved.Doklad Is Nothing) .", "Send_StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            With stazeni_souboru_odpoved_type

                ' The name joins the uppercased surname and first name with a 14-digit timestamp,
                ' down to the second. For example, Pri "Abc" and Jme "De" give
                ' VYPIS_OCKOVANI_ABC_DE_ followed by the digits and .PDF, because the whole name
                ' is uppercased again wherever it is used.
                Dim cSouborVystup As String = "Vypis_ockovani_" & RemoveDiacritics(MyStr(pacient.Pri, True).ToUpperInvariant) & "_" & RemoveDiacritics(MyStr(pacient.Jme, True).ToUpperInvariant) & "_" & Date.Now.ToString("yyyyMMddHHmmss") & ".pdf"
                ' The PDF is written and opened only when the old file of that name could be
                ' removed. If removal fails, nothing is saved or shown, and the error goes to
                ' Answer.tmp.
                If File_Kill(GCestaDoku & cSouborVystup.ToUpperInvariant) Then
                    ' Doklad holds the raw PDF bytes from the service, and they are written
                    ' unchanged.
                    System.IO.File.WriteAllBytes(GCestaDoku & cSouborVystup.ToUpperInvariant, .Doklad)

                    Dim HlaFile As String = GCestaDoku & cSouborVystup.ToUpperInvariant
                    ' Process.Start with a file path opens the PDF in the program associated with
                    ' .pdf files. This method does not wait for that program.
                    Dim proc As Process = Process.Start(HlaFile)
                Else
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se odstranit starý soubor:  '" & cSouborVystup.ToUpperInvariant & "' !", "Send_StahnoutVypisProvedenehoOckovani")
                    Exit Sub
                End If

                ' NOERRORS is written only after the PDF has been saved. The file is overwritten,
                ' not appended to, so it holds this one result.
                Using sw As StreamWriter = New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                    Pis_Answer(sw, "NOERRORS")
                    sw.Close()
                End Using
                ' This background colour is passed to the diagnostic form shown below.
                _rtfBackColor = Color.White

            End With

            ' When HlaAll is set, the fields that were sent and the header of the reply are
            ' gathered into one text. That text is shown in a form after the result has already
            ' been written.
            If GlobalParams.HlaAll Then

                Dim HlaText1 As String

                HlaText1 = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                If Not IsNothing(vypisZaznamuOckovaniVstup) Then
                    With vypisZaznamuOckovaniVstup

                        ' Each nested part of the query is checked for Nothing before it is read,
                        ' so a partly filled query still produces a listing of what is present.
                        If Not IsNothing(.Doklad) Then
                            With .Doklad
                                If Not IsNothing(.Pristupujici) Then
                                    With .Pristupujici
                                        HlaText1 = RtbStr(HlaText1, "Uživatel", MyStr(.Uzivatel))
                                        HlaText1 = RtbStr(HlaText1, "Pracovište", MyStr(.Pracoviste))
                                    End With
                                End If

                                If Not IsNothing(.Pacient) Then
                                    With .Pacient
                                        If Not IsNothing(.Totoznost) Then
                                            With .Totoznost
                                                If Not IsNothing(.Jmeno) Then
                                                    With .Jmeno
                                                        HlaText1 = RtbStr(HlaText1, "Jména", MyStr(.Jmena))
                                                        HlaText1 = RtbStr(HlaText1, "Příjmení", MyStr(.Prijmeni))
                                                    End With
                                                End If
                                                If Not IsNothing(.Adresa) Then
                                                    With .Adresa
                                                        HlaText1 = RtbStr(HlaText1, "CisloEvidencni", MyStr(.CisloEvidencni))
                                                        HlaText1 = RtbStr(HlaText1, "CisloOrientacni", MyStr(.CisloOrientacni))
                                                        HlaText1 = RtbStr(HlaText1, "CisloPopisne", MyStr(.CisloPopisne))
                                                        HlaText1 = RtbStr(HlaText1, "NazevCastiObce", MyStr(.NazevCastiObce))
                                                        HlaText1 = RtbStr(HlaText1, "NazevObce", MyStr(.NazevObce))
                                                        HlaText1 = RtbStr(HlaText1, "NazevOkresu", MyStr(.NazevOkresu))
                                                        HlaText1 = RtbStr(HlaText1, "NazevUlice", MyStr(.NazevUlice))
                                                        HlaText1 = RtbStr(HlaText1, "PSC", MyStr(.PSC))
                                                    End With
                                                End If
                                                HlaText1 = RtbStr(HlaText1, "DatumNarozeni", MyStr(.DatumNarozeni))
                                                HlaText1 = RtbStr(HlaText1, "DatumNarozeniSpecified", MyStr(.DatumNarozeniSpecified))
                                                HlaText1 = RtbStr(HlaText1, "CisloDokladu", MyStr(.CisloDokladu))
                                                HlaText1 = RtbStr(HlaText1, "DruhDokladu", MyStr(.DruhDokladu))
                                                HlaText1 = RtbStr(HlaText1, "ROB", MyStr(.ROB))
                                                HlaText1 = RtbStr(HlaText1, "ROBSpecified", MyStr(.ROBSpecified))
                                            End With
                                        End If
                                        HlaText1 = RtbStr(HlaText1, "Očkovací průkaz", MyStr(.OckovaciPrukaz))
                                    End With
                                End If

                                If Not IsNothing(.Filtr) Then
                                    With .Filtr
                                        HlaText1 = RtbStr(HlaText1, "DatumOd", MyStr(.DatumOd))
                                        HlaText1 = RtbStr(HlaText1, "DatumOdSpecified", MyStr(.DatumOdSpecified))
                                        HlaText1 = RtbStr(HlaText1, "DatumDo", MyStr(.DatumDo))
                                        HlaText1 = RtbStr(HlaText1, "DatumDoSpecified", MyStr(.DatumDoSpecified))
                                        HlaText1 = RtbStr(HlaText1, "ID_Dokladu", MyStr(.ID_Dokladu))
                                        HlaText1 = RtbStr(HlaText1, "NemocKod", MyStr(.NemocKod))
                                    End With
                                End If

                            End With
                        End If

                    End With
                End If

                ' Only the message header of the reply is listed here, not the PDF content.
                HlaText1 = HlaText1 & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                With stazeni_souboru_odpoved_type

                    If Not IsNothing(.ZpravaOdpoved) Then
                        With .ZpravaOdpoved
                            HlaText1 = RtbStr(HlaText1, "ID_Zpravy", MyStr(.ID_Zpravy))
                            HlaText1 = RtbStr(HlaText1, "Verze", MyStr(.Verze))
                            HlaText1 = RtbStr(HlaText1, "Odesláno", MyStr(.Odeslano))
                            HlaText1 = RtbStr(HlaText1, "Aplikace", MyStr(.Aplikace))
                            HlaText1 = RtbStr(HlaText1, "ID podání", MyStr(.ID_Podani))
                            HlaText1 = RtbStr(HlaText1, "Přijato", MyStr(.Prijato))
                        End With
                    End If

                End With

                ShowFormRtbTest("stáhnout výpis provedeného očkování ...", HlaText1, _rtfBackColor)
            End If

        Catch ex As Exception
            logger.[Error](ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_StahnoutVypisProvedenehoOckovani")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the input file StahnoutVypisProvedenehoOckovani.tmp, one field per line.
    ''' Nacteni_StahnoutVypisProvedenehoOckovaniVstup_Tmp reads the lines back in the same order, so
    ''' the two lists must change together.
    ''' </summary>
    Private Shared Function Generace_StahnoutVypisProvedenehoOckovaniVstup_Tmp() As Boolean

        Try
            ' When ZVb6 is set, nothing is written and the method reports success. The caller must
            ' then already have placed the temp file, and the File_Exists check in
            ' StahnoutVypisProvedenehoOckovani catches its absence.
            If GlobalParams.ZVb6 Then Return True

            Dim stahnoutVypisProvedenehoOckovaniVstup As New TypStahnoutVypisProvedenehoOckovaniVstup

            stahnoutVypisProvedenehoOckovaniVstup.CestaData = GCestaData
            ' The card database file name is chosen by Medical. Values 5 and 6 both map to
            ' KartotekaP.mdb, and any value outside 1 to 6 leaves the name empty.
            If Medical = 1 Then
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = "KartotekaD.mdb"
            ElseIf Medical = 2 Then
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = "KartotekaI.mdb"
            ElseIf Medical = 3 Then
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = "KartotekaS.mdb"
            ElseIf Medical = 4 Then
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = "KartotekaG.mdb"
            ElseIf Medical = 5 Then
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            ElseIf Medical = 6 Then
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            Else
                stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = ""
            End If

            stahnoutVypisProvedenehoOckovaniVstup.CestaCise = GCestaCise
            stahnoutVypisProvedenehoOckovaniVstup.CiselnikyMdb = "Ciselniky.mdb"
            ' Several fields here are assigned more than once. Only the last assignment of each
            ' reaches the file.
            stahnoutVypisProvedenehoOckovaniVstup.IdPacKar = "3400"
            stahnoutVypisProvedenehoOckovaniVstup.IdPacKar = "5974"
            stahnoutVypisProvedenehoOckovaniVstup.IdPacKar = "4"
            stahnoutVypisProvedenehoOckovaniVstup.IdPacKar = "3064"
            stahnoutVypisProvedenehoOckovaniVstup.QCertSn = "01689B4D"
            stahnoutVypisProvedenehoOckovaniVstup.QCertSn = "015F177F"
            stahnoutVypisProvedenehoOckovaniVstup.QCertSn = "6D85DC19"
            stahnoutVypisProvedenehoOckovaniVstup.PassWord = "<password>"
            stahnoutVypisProvedenehoOckovaniVstup.PassWord = "<password>"
            stahnoutVypisProvedenehoOckovaniVstup.PassWord = "<password>"
            stahnoutVypisProvedenehoOckovaniVstup.VerzeDr = "202201B"
            stahnoutVypisProvedenehoOckovaniVstup.CisloDokladu = "210481518"
            stahnoutVypisProvedenehoOckovaniVstup.DruhDokladu = "ID"
            stahnoutVypisProvedenehoOckovaniVstup.CisloDokladu = ""
            stahnoutVypisProvedenehoOckovaniVstup.DruhDokladu = ""
            stahnoutVypisProvedenehoOckovaniVstup.IdDokladu = ""
            ' Convert.ToDateTime parses this text using the current culture's date format.
            stahnoutVypisProvedenehoOckovaniVstup.DatumOd = Convert.ToDateTime("1.1.1990")
            ' DatumDo is stored as text in day.month.year form.
            stahnoutVypisProvedenehoOckovaniVstup.DatumDo = Format(Now, "dd.MM.yyyy")
            stahnoutVypisProvedenehoOckovaniVstup.NemocKod = ""
            stahnoutVypisProvedenehoOckovaniVstup.Rez1 = ""
            stahnoutVypisProvedenehoOckovaniVstup.Rez2 = ""
            stahnoutVypisProvedenehoOckovaniVstup.Rez3 = ""
            stahnoutVypisProvedenehoOckovaniVstup.Rez4 = ""
            stahnoutVypisProvedenehoOckovaniVstup.Rez5 = ""

            ' Encoding.Default is the system ANSI code page, and the reader below uses the same
            ' encoding so accented characters come back unchanged.
            Using sw As StreamWriter = New StreamWriter(GCestaTemp & "StahnoutVypisProvedenehoOckovani.tmp", False, System.Text.Encoding.Default)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.CestaData)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.CestaCise)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.CiselnikyMdb)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.IdPacKar)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.QCertSn)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.PassWord)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.VerzeDr)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.CisloDokladu)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.DruhDokladu)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.IdDokladu)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.DatumOd)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.DatumDo)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.NemocKod)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.Rez1)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.Rez2)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.Rez3)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.Rez4)
                sw.WriteLine(stahnoutVypisProvedenehoOckovaniVstup.Rez5)
                sw.Close()
            End Using

            ' Returns False only when an exception occurred, after writing its message to
            ' Answer.tmp.
            Return True

        Catch ex As Exception
            logger.[Error](ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_StahnoutVypisProvedenehoOckovaniVstup_Tmp")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The record is filled in place through ByRef. The caller then sees the fields as read from
    ''' the file.
    ''' </summary>
    Private Shared Function Nacteni_StahnoutVypisProvedenehoOckovaniVstup_Tmp(ByRef stahnoutVypisProvedenehoOckovaniVstup As TypStahnoutVypisProvedenehoOckovaniVstup) As Boolean
        Try
            Using sr As StreamReader = New StreamReader(GCestaTemp & "StahnoutVypisProvedenehoOckovani.tmp", System.Text.Encoding.Default)
                ' Each field is read only while the file has characters left. If the file is
                ' short, the remaining fields keep the values they had before. For example, a file
                ' of five lines leaves QCertSn and every later field unchanged.
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.CestaData = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.CestaCise = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.CiselnikyMdb = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.IdPacKar = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.QCertSn = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.PassWord = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.VerzeDr = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.CisloDokladu = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.DruhDokladu = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.IdDokladu = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.DatumOd = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.DatumDo = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.NemocKod = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.Rez1 = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.Rez2 = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.Rez3 = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.Rez4 = sr.ReadLine()
                If sr.Peek >= 0 Then stahnoutVypisProvedenehoOckovaniVstup.Rez5 = sr.ReadLine()
                sr.Close()
            End Using

            Return True

        Catch ex As Exception
            logger.[Error](ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_StahnoutVypisProvedenehoOckovaniVstup_Tmp")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first missing one, so only that
    ''' one message is reported. IdPacKar, the document fields, the dates and NemocKod are not
    ''' checked here.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_StahnoutVypisProvedenehoOckovaniVstup(ByRef stahnoutVypisProvedenehoOckovaniVstup As TypStahnoutVypisProvedenehoOckovaniVstup) As Boolean
        Dim HlaErr As String = ""
        Try

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.CestaData) Then
                HlaErr = "Schází cesta k databázovému souboru kartotéky !"
                Return False
            End If

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb) Then
                HlaErr = "Schází název databázového souboru kartotéky !"
                Return False
            End If

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.CestaCise) Then
                HlaErr = "Schází cesta k databázovému souboru číselníků !"
                Return False
            End If

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.CiselnikyMdb) Then
                HlaErr = "Schází název databázového souboru číselníků !"
                Return False
            End If

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.QCertSn) Then
                HlaErr = "Schází sériové číslo kvalifikovaného certifikátu !"
                Return False
            End If

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.PassWord) Then
                HlaErr = "Schází přístupové heslo do SÚKL !"
                Return False
            End If

            If Not Je_Text(stahnoutVypisProvedenehoOckovaniVstup.VerzeDr) Then
                HlaErr = "Schází číslo verze datového rozhraní eOčkování !"
                Return False
            End If

            ' On success HlaErr stays empty, so the Finally block writes nothing.
            Return True

        Catch ex As Exception
            HlaErr = ex.Message
            logger.[Error](ex)
            Return False
        Finally
            ' The Finally block runs after each Return False above, so every failure, whether a
            ' missing field or an exception, ends with exactly one message in Answer.tmp.
            If Je_Text(HlaErr) Then
                Zapis_Chyby_do_Answer_TMP(HlaErr, "Kontrola_Naplneni_StahnoutVypisProvedenehoOckovaniVstup")
            End If
        End Try
    End Function

    '''<summary>
    ''' Proces načtení:             Výpis provedeného očkování
    ''' Popis procesu:              Umožňuje načítat 'VýpisProvedenehoOckovani' z Centrální úložny.
    ''' Funkce:                     StahnoutVypisProvedenehoOckovani()
    ''' Příjem z BC:                StahnoutVypisProvedenehoOckovaniVstup
    ''' Návratový kód do BC:        Answer.tmp
    ''' Poslední modifikace:        03.06.2024
    ''' </summary>

    Public Shared Sub StahnoutVypisProvedenehoOckovani()
        ' The steps run in a fixed order, and each one ends the run after writing its own message.
        ' Nothing reaches the service until the temp file has been read, the fields checked, both
        ' database files found and the patient and access data loaded.
        Try

            Dim pacientEOckovani As New TypPacientEOckovani
            Dim pristupoveUdaje As New TypPristupoveUdaje
            Dim stahnoutVypisProvedenehoOckovaniVstup As New TypStahnoutVypisProvedenehoOckovaniVstup

            If Not IsConnectionAvailable() Then
                Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If
            ' The previous Answer.tmp is removed so the file left at the end reflects only this
            ' run.
            File_Kill(GCestaTemp & "Answer.tmp")

            If Not Generace_StahnoutVypisProvedenehoOckovaniVstup_Tmp() Then
                Exit Sub
            End If

            ' This check matters mainly when ZVb6 skips generation and the file must come from
            ' outside.
            If Not File_Exists(GCestaTemp & "StahnoutVypisProvedenehoOckovani.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'StahnoutVypisProvedenehoOckovani.tmp' !", "StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            If Not Nacteni_StahnoutVypisProvedenehoOckovaniVstup_Tmp(stahnoutVypisProvedenehoOckovaniVstup) Then
                Exit Sub
            End If

            If Not Kontrola_Naplneni_StahnoutVypisProvedenehoOckovaniVstup(stahnoutVypisProvedenehoOckovaniVstup) Then
                Exit Sub
            End If

            ' Path.Combine joins the folder and file name from the input, so a folder with or
            ' without a trailing separator both work.
            If Not File_Exists(Path.Combine(stahnoutVypisProvedenehoOckovaniVstup.CestaData, stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb.ToUpperInvariant & "' !", "StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            If Not File_Exists(Path.Combine(stahnoutVypisProvedenehoOckovaniVstup.CestaCise, stahnoutVypisProvedenehoOckovaniVstup.CiselnikyMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & stahnoutVypisProvedenehoOckovaniVstup.CiselnikyMdb.ToUpperInvariant & "' !", "StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            'načtení pacienta z lokální kartotéky
            If Not Nacteni_Pacienta_Mdb(stahnoutVypisProvedenehoOckovaniVstup.CestaData, stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb, stahnoutVypisProvedenehoOckovaniVstup.IdPacKar, pacientEOckovani) Then
                Zapis_Chyby_do_Answer_TMP("Pacient nebyl nalezen ve Vaší kartotéce !", "ZalozitZaznamOckovani")
                Exit Sub
            End If

            'Tady se načtou přístupové údaje do pristupoveUdaje
            If Not Nacteni_Pristupovych_Udaju(stahnoutVypisProvedenehoOckovaniVstup.CestaData, stahnoutVypisProvedenehoOckovaniVstup.KartotekaMdb, stahnoutVypisProvedenehoOckovaniVstup.QCertSn, pristupoveUdaje) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "StahnoutVypisProvedenehoOckovani")
                Exit Sub
            End If

            ' These assignments come after loading, so the password and interface version from the
            ' input file override whatever the access data held.
            pristupoveUdaje.Heslo = stahnoutVypisProvedenehoOckovaniVstup.PassWord
            pristupoveUdaje.Verze = stahnoutVypisProvedenehoOckovaniVstup.VerzeDr
            Send_StahnoutVypisProvedenehoOckovani(stahnoutVypisProvedenehoOckovaniVstup, pacientEOckovani, pristupoveUdaje)

        Catch ex As Exception
            logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "StahnoutVypisProvedenehoOckovani")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a document-load query with the accessing doctor and workplace, the document ID to
    ''' load, and a message header. It returns Nothing after logging and writing to Answer.tmp if
    ''' anything throws, so callers must check the result before sending.
    ''' </summary>
    Private Shared Function Fill_NacteniOckovaniDotaz(ByRef nacistZaznamOckovaniVstup As TypNacistZaznamOckovaniVstup,
                                       ByRef pristupoveUdaje As TypPristupoveUdaje) As nacteni_dokladu_dotaz_type
        Dim nacteniOckovaniDotaz = New nacteni_dokladu_dotaz_type()
        Try

            nacteniOckovaniDotaz.Doklad = New nacteni_dokladu_doklad_dotaz_type()
            With nacteniOckovaniDotaz.Doklad

                .Pristupujici = New identifikace_pristupujiciho_type()
                With .Pristupujici
                    .Uzivatel = pristupoveUdaje.IdLekar
                    .Pracoviste = pristupoveUdaje.Pzs
                End With
                .Identifikator = New identifikace_dokladu_type()
                With .Identifikator
                    .ID_Dokladu = nacistZaznamOckovaniVstup.IdDokladu
                End With

            End With

            nacteniOckovaniDotaz.Zprava = New zprava_dotaz_type()
            With nacteniOckovaniDotaz.Zprava
                ' Each query gets a fresh GUID as its message ID, so no two messages share one.
                .ID_Zpravy = Guid.NewGuid().ToString()
                ' The "o" format is the round-trip ISO 8601 form with fractional seconds and the
                ' local time-zone offset.
                .Odeslano = Now.ToString("o")
                .Verze = pristupoveUdaje.Verze
                .SW_Klienta = pristupoveUdaje.SwKlienta
            End With

            Return nacteniOckovaniDotaz

        Catch ex As Exception
            logger.[Error](ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_NacteniOckovaniDotaz")
            Return Nothing
        End Try
    End Function

End Class
End Namespace
