Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.Text
Imports System.Xml
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.CUZOService
Imports ClassDekl = MelvoVan.Common.ClassDekl

Namespace eOckovani
    Partial Public Class ClasseOckovani
        Private Shared _gIdDokladu As String
        Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()
        ''' <summary>
        ''' Background colour for the debug window opened by Send_PripravitZaznamOckovani; it starts
        ''' as MistyRose and is switched to White when a reply arrives without errors.
        ''' </summary>
        Private Shared _rtfBackColor As Color = Color.MistyRose
        ''' <summary>
        ''' Builds the SOAP request that prepares a vaccination record from the input record, the
        ''' patient and the access data. The ByRef arguments are only read and never reassigned. On
        ''' any exception it logs, reports through Zapis_Chyby_do_Answer_TMP and returns Nothing,
        ''' which Send_PripravitZaznamOckovani checks before it sends anything.
        ''' </summary>
        Private Shared Function Fill_PripravaOckovaniDotaz(ByRef pripravitZaznamOckovaniVstup As TypPripravitZaznamOckovaniVstup, ByRef pacient As ClassDekl.TypPacientEOckovani, ByRef pristupoveUdaje As ClassDekl.TypPristupoveUdaje) As priprava_ockovani_dotaz_type
            Dim pripravaOckovaniDotaz As priprava_ockovani_dotaz_type = New priprava_ockovani_dotaz_type
            Try
                pripravaOckovaniDotaz.Doklad = New priprava_ockovani_doklad_dotaz_type
                With pripravaOckovaniDotaz.Doklad
                    .Pacient = New priprava_ztotozneni_pacient_type
                    With .Pacient
                        ' Sex is sent only for the codes "M" and "Z", and "Z" maps to pohlavi.F.
                        ' Any other value, or empty text, leaves PohlaviSpecified False, so the
                        ' XML serializer omits the element instead of sending the enum's default
                        ' value.
                        If Je_Text(pacient.Poh) Then
                            If pacient.Poh = "M" Then
                                .Pohlavi = pohlavi.M : .PohlaviSpecified = True
                            ElseIf pacient.Poh = "Z" Then
                                .Pohlavi = pohlavi.F : .PohlaviSpecified = True
                            Else
                                .PohlaviSpecified = False
                            End If
                        Else
                            .PohlaviSpecified = False
                        End If
                        .RC = pacient.Rc

                        .Totoznost = New totoznost_type
                        With .Totoznost
                            .Jmeno = New jmeno_osoby_type
                            With .Jmeno
                                .Jmena = pacient.Jme
                                .Prijmeni = pacient.Pri
                            End With
                            ' Birth date is always flagged as specified, so whatever pacient.Dna
                            ' holds is serialized, including a default Date.
                            .DatumNarozeni = pacient.Dna : .DatumNarozeniSpecified = True
                            .Adresa = New adresa_type
                            With .Adresa
                                .CisloPopisne = pacient.CisPop
                                .NazevObce = pacient.Mis
                                .NazevUlice = pacient.Uli
                                .PSC = pacient.Psc
                            End With
                            ' Identity mode follows the input. With a document number, the request
                            ' carries the number, its type and ROB = ECD. Without one, it sends
                            ' ROB = JPDN and leaves both document fields unset.
                            If Je_Text(pripravitZaznamOckovaniVstup.CisloDokladu) Then
                                .CisloDokladu = pripravitZaznamOckovaniVstup.CisloDokladu
                                .DruhDokladu = pripravitZaznamOckovaniVstup.DruhDokladu
                                .ROB = rob_ztotozneni.ECD : .ROBSpecified = True
                            Else
                                .ROB = rob_ztotozneni.JPDN : .ROBSpecified = True
                            End If
                        End With
                    End With
                    .Kod = pripravitZaznamOckovaniVstup.Kod
                    .Sarze = pripravitZaznamOckovaniVstup.Sarze
                    .Ockujici = New ulozeni_ockujici_type
                    With .Ockujici
                        .Uzivatel = pristupoveUdaje.IdLekar
                        ' ICZ is the only practitioner field left unset when it is empty; the
                        ' other fields are copied as they are, empty or not.
                        If Je_Text(pristupoveUdaje.Icz) Then .ICZ = pristupoveUdaje.Icz
                        .ICP = pristupoveUdaje.Icp
                        .PZS = pristupoveUdaje.Pzs
                        .Telefon = pristupoveUdaje.Telefon
                        .Email = pristupoveUdaje.Email
                        .Odbornost = pristupoveUdaje.Odbornost
                        .Oddeleni = pristupoveUdaje.Oddeleni
                    End With
                End With

                pripravaOckovaniDotaz.Zprava = New zprava_dotaz_type
                With pripravaOckovaniDotaz.Zprava
                    ' A fresh GUID on each call gives every request its own message ID, so a
                    ' repeated send counts as a new message.
                    .ID_Zpravy = Guid.NewGuid.ToString
                    ' The current local time is formatted in round-trip form and parsed back,
                    ' which yields the Date stored in Odeslano.
                    .Odeslano = CDate(Now.ToString("o"))

                    .Verze = pristupoveUdaje.Verze
                    .SW_Klienta = pristupoveUdaje.SwKlienta
                End With

                Return pripravaOckovaniDotaz
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_PripravaOckovaniDotaz")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Extracts readable text from an XML fragment, such as the Popis field of the response. It
        ''' checks whether the root element itself is a div with text. It then checks whether the
        ''' root is a p whose first div child has text, and returns that text. Otherwise the input
        ''' comes back unchanged, and the same happens when the string is not well-formed XML.
        ''' </summary>
        Private Shared Function XmlPopis(ByVal xmlStr As String) As String
            Try
                Dim xmlDQ As New XmlDocument
                Dim xmlNodes As XmlNodeList
                Dim xmlSR As New StringReader(xmlStr)
                xmlDQ.Load(xmlSR)

                ' Even when evaluated from the document element, "/" selects the document node.
                ' The "div" lookup below therefore matches only a root element named div.
                xmlNodes = xmlDQ.DocumentElement.SelectNodes("/")
                For Each xmlNode As XmlNode In xmlNodes
                    If xmlNode.SelectSingleNode("div") IsNot Nothing Then
                        If Je_Text(xmlNode.SelectSingleNode("div").InnerText) Then Return xmlNode.SelectSingleNode("div").InnerText
                    End If
                Next
                ' "/p" selects the root only if it is a p element, and the lookup then takes its
                ' first direct div child. Example: "<p><div>Text</div></p>" returns "Text".
                xmlNodes = xmlDQ.DocumentElement.SelectNodes("/p")
                For Each xmlNode As XmlNode In xmlNodes
                    If xmlNode.SelectSingleNode("div") IsNot Nothing Then
                        If Je_Text(xmlNode.SelectSingleNode("div").InnerText) Then Return xmlNode.SelectSingleNode("div").InnerText
                    End If
                Next
                Return xmlStr
            Catch ex As Exception
                Logger.Error(ex)
                ' The parse error appears in a message box only when GlobalParams.HlaAll is set;
                ' in every case the caller gets the raw string back.
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "XmlPopis")
                Return xmlStr
            End Try
        End Function
        ''' <summary>
        ''' Sends the prepare-vaccination request to the CUZO SOAP service and records the outcome
        ''' in Answer.tmp under ClassDekl.GCestaTemp. The steps run in a fixed order: build the
        ''' request, confirm the qualified certificate, configure the client, call the service,
        ''' write the answer, and optionally show a debug dump. Every Exit Sub and every exception
        ''' still passes through the Finally, which closes or aborts the client.
        ''' </summary>
        Private Shared Sub Send_PripravitZaznamOckovani(ByRef pripravitZaznamOckovaniVstup As TypPripravitZaznamOckovaniVstup, ByRef pacient As ClassDekl.TypPacientEOckovani, ByRef pristupoveUdaje As ClassDekl.TypPristupoveUdaje)
            ' Declared outside the Try so that the Finally can reach it. It stays Nothing when the
            ' method exits before the client is created.
            Dim cuzoWebServiceSoapClient As CuzoWebServiceSoapClient = Nothing
            Try
                Dim pripravaOckovaniDotaz As priprava_ockovani_dotaz_type = Fill_PripravaOckovaniDotaz(pripravitZaznamOckovaniVstup, pacient, pristupoveUdaje)
                If IsNothing(pripravaOckovaniDotaz) Then Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_PripravaOckovaniDotaz, příprava očkování nemohla být odeslána.", "Send_PripravitZaznamOckovani") : Exit Sub

                ' The certificate found by CertSn is only checked for presence. The certificate
                ' attached to the client is looked up separately, by SuklSn, in the current user's
                ' personal store.
                Dim cert2 As X509Certificate2 = FindCertificateBySerialNumber(pristupoveUdaje.CertSn)
                ' Without a qualified certificate nothing is sent, and no client is ever created.
                If IsNothing(cert2) Then Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, očkování nemohlo být odesláno.", "Send_PripravitZaznamOckovani") : Exit Sub
                cuzoWebServiceSoapClient = New CuzoWebServiceSoapClient
                Dim userName As String = pristupoveUdaje.IdLekar
                Dim password As String = pristupoveUdaje.Heslo
                cuzoWebServiceSoapClient.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
                ' The doctor ID and password are handed to the HackBehavior added to the endpoint.
                ' Endpoint behaviors have to be in place before the first call opens the channel,
                ' so this line must stay ahead of the service call.
                cuzoWebServiceSoapClient.Endpoint.Behaviors.Add(New HackBehavior(userName, password, False, ""))
                Dim pripravaOckovaniOdpoved As New priprava_ockovani_odpoved_type

                'Odesílám data
                pripravaOckovaniOdpoved = cuzoWebServiceSoapClient.PripravitZaznamOckovani(pripravaOckovaniDotaz)
                ' An empty reply is reported as an error, and both the Answer.tmp write and the
                ' debug dump are skipped.
                If IsNothing(pripravaOckovaniOdpoved) Then Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (pripravaOckovaniOdpoved Is Nothing) .", "Send_PripravitZaznamOckovani") : Exit Sub
                'Server odpověděl
                If Not IsNothing(pripravaOckovaniOdpoved.Chyba) Then
                    ' Answer.tmp is overwritten, not appended. Its first line is this method's
                    ' name, followed by four lines per non-null error: code, group, description
                    ' and recommendation. A missing part is written as MyStr of an empty string,
                    ' so each error still takes four lines. An empty Chyba array leaves only the
                    ' header line.
                    Using swa As New StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp",
                                                 False, System.Text.Encoding.Default)
                        Pis_Answer(swa, "Send_PripravitZaznamOckovani")
                        For Each ch As chyba_type In pripravaOckovaniOdpoved.Chyba
                            If Not IsNothing(ch) Then
                                With ch
                                    If Not IsNothing(.Kod) Then Pis_Answer(swa, MyStr(.Kod, True)) Else Pis_Answer(swa, MyStr("", True))
                                    If Not IsNothing(.Skupina) Then Pis_Answer(swa, MyStr(.Skupina, True)) Else Pis_Answer(swa, MyStr("", True))
                                    If Not IsNothing(.Popis) Then Pis_Answer(swa, MyStr(.Popis, True)) Else Pis_Answer(swa, MyStr("", True))
                                    If Not IsNothing(.Doporuceni) Then Pis_Answer(swa, MyStr(.Doporuceni, True)) Else Pis_Answer(swa, MyStr("", True))
                                End With
                            End If
                        Next
                        swa.Close()
                    End Using
                Else
                    ' With no errors, the file holds NOERRORS and then the receipt time from
                    ' ZpravaOdpoved.Prijato: short date and long time, separated by two spaces, in
                    ' the current culture's format. ZpravaOdpoved is read here without a Nothing
                    ' check, so a reply that lacks it raises an exception that is handled by the
                    ' Catch.
                    Using swa As New StreamWriter(ClassDekl.GCestaTemp & "Answer.tmp",
                                                 False, System.Text.Encoding.Default)
                        Pis_Answer(swa, "NOERRORS")
                        Pis_Answer(swa, pripravaOckovaniOdpoved.ZpravaOdpoved.Prijato.ToShortDateString & "  " & pripravaOckovaniOdpoved.ZpravaOdpoved.Prijato.ToLongTimeString)
                        swa.Close()
                    End Using
                    ' A white background marks a successful submission in the debug window.
                    _rtfBackColor = Color.White
                End If
                ' The debug dump runs only when GlobalParams.HlaAll is set, and only after
                ' Answer.tmp has been written, so it cannot change what the file holds. It lists
                ' each sent field and then each received field, and every nested part of the
                ' response is checked for Nothing before it is read.
                If GlobalParams.HlaAll Then
                    Dim odpovStr As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                    With pripravaOckovaniDotaz
                        With .Doklad
                            With .Pacient
                                odpovStr = RtbStr(odpovStr, "Pohlaví", .Pohlavi)
                                odpovStr = RtbStr(odpovStr, "Pohlaví spec.", .PohlaviSpecified)
                                ' Fill_PripravaOckovaniDotaz never sets OckovaciPrukaz, so this
                                ' line shows the field's default value.
                                odpovStr = RtbStr(odpovStr, "Očkovací průkaz", .OckovaciPrukaz)
                                odpovStr = RtbStr(odpovStr, "RČ", .RC)
                                With .Totoznost
                                    With .Jmeno
                                        odpovStr = RtbStr(odpovStr, "Jméno", .Jmena)
                                        odpovStr = RtbStr(odpovStr, "Příjmení", .Prijmeni)
                                    End With
                                    odpovStr = RtbStr(odpovStr, "Datum narození", .DatumNarozeni)
                                    odpovStr = RtbStr(odpovStr, "Datum narození specified", .DatumNarozeniSpecified)
                                    With .Adresa
                                        odpovStr = RtbStr(odpovStr, "ČP", .CisloPopisne)
                                        odpovStr = RtbStr(odpovStr, "Město", .NazevObce)
                                        odpovStr = RtbStr(odpovStr, "Ulice", .NazevUlice)
                                        odpovStr = RtbStr(odpovStr, "PSČ", .PSC)
                                    End With
                                    odpovStr = RtbStr(odpovStr, "Číslo dokladu", .CisloDokladu)
                                    odpovStr = RtbStr(odpovStr, "Druh dokladu", .DruhDokladu)
                                    odpovStr = RtbStr(odpovStr, "ROB", .ROB)
                                    odpovStr = RtbStr(odpovStr, "ROB specified", .ROBSpecified)
                                End With
                            End With
                            odpovStr = RtbStr(odpovStr, "Kód", .Kod)
                            odpovStr = RtbStr(odpovStr, "Šarze", .Sarze)
                            With .Ockujici
                                odpovStr = RtbStr(odpovStr, "ID lékaře", .Uzivatel)
                                odpovStr = RtbStr(odpovStr, "IČZ", .ICZ)
                                odpovStr = RtbStr(odpovStr, "IČP", .ICP)
                                odpovStr = RtbStr(odpovStr, "Kód pracoviště", .PZS)
                                odpovStr = RtbStr(odpovStr, "Telefon", .Telefon)
                                odpovStr = RtbStr(odpovStr, "Email", .Email)
                                odpovStr = RtbStr(odpovStr, "Odbornost", .Odbornost)
                                odpovStr = RtbStr(odpovStr, "Oddělení", .Oddeleni)
                            End With
                        End With
                        With .Zprava
                            odpovStr = RtbStr(odpovStr, "ID_Zpravy", .ID_Zpravy)
                            odpovStr = RtbStr(odpovStr, "Odeslání", .Odeslano)
                            odpovStr = RtbStr(odpovStr, "Verze", .Verze)
                            odpovStr = RtbStr(odpovStr, "SW_Klienta", .SW_Klienta)
                        End With
                    End With

                    odpovStr &= "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                    With pripravaOckovaniOdpoved
                        If Not IsNothing(.Doklad) Then
                            With .Doklad
                                odpovStr = RtbStr(odpovStr, "DatumAplikace", .DatumAplikace)
                                odpovStr = RtbStr(odpovStr, "ID_Pripravy", .ID_Pripravy)
                                odpovStr = RtbStr(odpovStr, "Kod", .Kod)
                                odpovStr = RtbStr(odpovStr, "OckovaciSchema", .OckovaciSchema)
                                If Not IsNothing(.Pacient) Then
                                    With .Pacient
                                        odpovStr = RtbStr(odpovStr, "CP", .CP)
                                        odpovStr = RtbStr(odpovStr, "Email", .Email)
                                        odpovStr = RtbStr(odpovStr, "OckovaciPrukaz", .OckovaciPrukaz)
                                        odpovStr = RtbStr(odpovStr, "Pohlavi", .Pohlavi)
                                        odpovStr = RtbStr(odpovStr, "PohlaviSpecified", .PohlaviSpecified)
                                        odpovStr = RtbStr(odpovStr, "Telefon", .Telefon)
                                        odpovStr = RtbStr(odpovStr, "ZP", .ZP)
                                        If Not IsNothing(.Totoznost) Then
                                            With .Totoznost
                                                If Not IsNothing(.Adresa) Then
                                                    With .Adresa
                                                        odpovStr = RtbStr(odpovStr, "CisloPopisne", .CisloPopisne)
                                                        odpovStr = RtbStr(odpovStr, "CisloEvidencni", .CisloEvidencni)
                                                        odpovStr = RtbStr(odpovStr, "CisloOrientacni", .CisloOrientacni)
                                                        odpovStr = RtbStr(odpovStr, "NazevObce", .NazevObce)
                                                        odpovStr = RtbStr(odpovStr, "NazevCastiObce", .NazevCastiObce)
                                                        odpovStr = RtbStr(odpovStr, "NazevOkresu", .NazevOkresu)
                                                        odpovStr = RtbStr(odpovStr, "NazevUlice", .NazevUlice)
                                                        odpovStr = RtbStr(odpovStr, "PSC", .PSC)
                                                    End With
                                                End If
                                                odpovStr = RtbStr(odpovStr, "CisloDokladu", .CisloDokladu)
                                                odpovStr = RtbStr(odpovStr, "DatumNarozeni", .DatumNarozeni)
                                                odpovStr = RtbStr(odpovStr, "DatumNarozeniSpecified", .DatumNarozeniSpecified)
                                                odpovStr = RtbStr(odpovStr, "DruhDokladu", .DruhDokladu)
                                                If Not IsNothing(.Jmeno) Then
                                                    With .Jmeno
                                                        odpovStr = RtbStr(odpovStr, "Jmena", .Jmena)
                                                        odpovStr = RtbStr(odpovStr, "Prijmeni", .Prijmeni)
                                                    End With
                                                End If
                                            End With
                                        End If
                                    End With
                                End If
                                ' Popis is passed through XmlPopis so that the dump shows its text
                                ' instead of raw markup.
                                If Not IsNothing(.Popis) Then odpovStr = RtbStr(odpovStr, "Popis", XmlPopis(.Popis))
                                odpovStr = RtbStr(odpovStr, "Sarze", .Sarze)
                            End With
                        End If
                        If Not IsNothing(.Chyba) Then
                            For Each ch As chyba_type In pripravaOckovaniOdpoved.Chyba
                                If Not IsNothing(ch) Then
                                    With ch
                                        odpovStr = RtbStr(odpovStr, "Chyba kód", MyStr(.Kod, True))
                                        odpovStr = RtbStr(odpovStr, "Chyba skupina", MyStr(.Skupina, True))
                                        odpovStr = RtbStr(odpovStr, "Chyba popis", MyStr(.Popis, True))
                                        odpovStr = RtbStr(odpovStr, "Chyba doporučení", MyStr(.Doporuceni, True))
                                    End With
                                End If
                            Next
                        Else
                            ' A missing Chyba array is shown explicitly as Nothing, which makes a
                            ' clean reply easy to spot in the dump.
                            odpovStr = RtbStr(odpovStr, "Chyba", "Nothing")
                        End If
                        If Not IsNothing(.ZpravaOdpoved) Then
                            With .ZpravaOdpoved
                                odpovStr = RtbStr(odpovStr, "Verze", .Verze)
                                odpovStr = RtbStr(odpovStr, "ID_Zpravy", .ID_Zpravy)
                                odpovStr = RtbStr(odpovStr, "Odeslano", .Odeslano)
                                odpovStr = RtbStr(odpovStr, "Aplikace", .Aplikace)
                                odpovStr = RtbStr(odpovStr, "ID_Podani", .ID_Podani)
                                odpovStr = RtbStr(odpovStr, "Prijato", .Prijato)
                            End With
                        End If
                    End With
                    ' Shows the assembled text in the colour chosen above: MistyRose unless the
                    ' reply carried no errors.
                    ShowFormRtbTest("připravit záznam očkování ...", odpovStr, _rtfBackColor)
                End If
            Catch ex As Exception
                Logger.Error(ex)
                ' Any exception, including a fault raised by the service call, is logged and
                ' passed to Zapis_Chyby_do_Answer_TMP.
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_PripravitZaznamOckovani")
            Finally
                ' Runs on every path, including each Exit Sub, so the channel is always released.
                ZavritKlienta(cuzoWebServiceSoapClient)
            End Try
        End Sub
        ''' <summary>
        ''' Releases a WCF client. A faulted channel is aborted, because Close throws on a faulted
        ''' channel. If Close fails for any other reason, the client is aborted too, so a failing
        ''' Close never reaches the caller. A Nothing argument is ignored, which covers the early
        ''' exits taken before the client exists.
        ''' </summary>
        Private Shared Sub ZavritKlienta(ByVal klient As CuzoWebServiceSoapClient)
            If klient Is Nothing Then Return
            Try
                If klient.State = CommunicationState.Faulted Then klient.Abort() Else klient.Close()
            Catch ex As Exception
                klient.Abort()
            End Try
        End Sub
        ''' <summary>
        ''' Writes a fixed set of sample values into PripravitZaznamOckovani.tmp under
        ''' ClassDekl.GCestaTemp, one value per line. The line order is the file's layout, so adding
        ''' or moving a field changes the format that any reader depends on. Returns True without
        ''' writing anything when GlobalParams.ZVb6 is set, and returns False after logging when
        ''' writing fails.
        ''' </summary>
        Private Shared Function Generace_PripravitZaznamOckovaniVstup_Tmp() As Boolean
            Try
                If GlobalParams.ZVb6 Then Return True
                Dim pripravitZaznamOckovani As TypPripravitZaznamOckovaniVstup

                pripravitZaznamOckovani.CestaData = ClassDekl.GCestaData
                ' The card-index database name follows ClassDekl.Medical: values 1 to 4 pick the
                ' D, I, S and G files, 5 and 6 both pick the P file, and any other value writes an
                ' empty line.
                If ClassDekl.Medical = 1 Then
                    pripravitZaznamOckovani.KartotekaMdb = "KartotekaD.mdb"
                ElseIf ClassDekl.Medical = 2 Then
                    pripravitZaznamOckovani.KartotekaMdb = "KartotekaI.mdb"
                ElseIf ClassDekl.Medical = 3 Then
                    pripravitZaznamOckovani.KartotekaMdb = "KartotekaS.mdb"
                ElseIf ClassDekl.Medical = 4 Then
                    pripravitZaznamOckovani.KartotekaMdb = "KartotekaG.mdb"
                ElseIf ClassDekl.Medical = 5 Then
                    pripravitZaznamOckovani.KartotekaMdb = "KartotekaP.mdb"
                ElseIf ClassDekl.Medical = 6 Then
                    pripravitZaznamOckovani.KartotekaMdb = "KartotekaP.mdb"
                Else
                    pripravitZaznamOckovani.KartotekaMdb = ""
                End If
                pripravitZaznamOckovani.CestaCise = ClassDekl.GCestaCise
                pripravitZaznamOckovani.CiselnikyMdb = "Ciselniky.mdb"

                ' Each of these fields is assigned several times in a row, and only the final
                ' assignment reaches the file.
                pripravitZaznamOckovani.IdPacKar = "3400" : pripravitZaznamOckovani.IdPacKar = "5974" : pripravitZaznamOckovani.IdPacKar = "4" : pripravitZaznamOckovani.IdPacKar = "3064"
                pripravitZaznamOckovani.QCertSn = "01689B4D" : pripravitZaznamOckovani.QCertSn = "015F177F" : pripravitZaznamOckovani.QCertSn = "6D85DC19"
                pripravitZaznamOckovani.PassWord = "<password>"
                pripravitZaznamOckovani.PassWord = "<password>"
                pripravitZaznamOckovani.PassWord = "<password>"
                pripravitZaznamOckovani.VerzeDr = "202201B"

                pripravitZaznamOckovani.CisloDokladu = ""
                pripravitZaznamOckovani.DruhDokladu = ""
                pripravitZaznamOckovani.Kod = "0215956"
                pripravitZaznamOckovani.Sarze = "eM2919"

                ' The five reserve fields are written as empty lines, so the file always has 17
                ' lines.
                pripravitZaznamOckovani.Rez1 = ""
                pripravitZaznamOckovani.Rez2 = ""
                pripravitZaznamOckovani.Rez3 = ""
                pripravitZaznamOckovani.Rez4 = ""
                pripravitZaznamOckovani.Rez5 = ""

                ' The file is overwritten each time, using Encoding.Default, the same encoding
                ' used for Answer.tmp. The file name is appended directly to GCestaTemp, so that
                ' path must end with a separator.
                Using swa As New StreamWriter(ClassDekl.GCestaTemp & "PripravitZaznamOckovani.tmp",
                                              False, System.Text.Encoding.Default)
                    swa.WriteLine(pripravitZaznamOckovani.CestaData)
                    swa.WriteLine(pripravitZaznamOckovani.KartotekaMdb)
                    swa.WriteLine(pripravitZaznamOckovani.CestaCise)
                    swa.WriteLine(pripravitZaznamOckovani.CiselnikyMdb)
                    swa.WriteLine(pripravitZaznamOckovani.IdPacKar)
                    swa.WriteLine(pripravitZaznamOckovani.QCertSn)
                    swa.WriteLine(pripravitZaznamOckovani.PassWord)
                    swa.WriteLine(pripravitZaznamOckovani.VerzeDr)
                    swa.WriteLine(pripravitZaznamOckovani.CisloDokladu)
                    swa.WriteLine(pripravitZaznamOckovani.DruhDokladu)
                    swa.WriteLine(pripravitZaznamOckovani.Kod)
                    swa.WriteLine(pripravitZaznamOckovani.Sarze)
                    swa.WriteLine(pripravitZaznamOckovani.Rez1)
                    swa.WriteLine(pripravitZaznamOckovani.Rez2)
                    swa.WriteLine(pripravitZaznamOckovani.Rez3)
                    swa.WriteLine(pripravitZaznamOckovani.Rez4)
                    swa.WriteLine(pripravitZaznamOckovani.Rez5)
                    swa.Close()
                End Using

                Return True
            Catch ex As Exception
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_PripravitZaznamOckovaniVstup_Tmp")
                ' False tells the caller that the file may be missing or only partly written.
                Return False
            End Try
        End Function
    End Class
End Namespace
