' Runs eOčkování web-service requests: it cancels a vaccination record, downloads a vaccination
' record as a PDF, and builds the request for a batch of vaccination documents filtered by date.
' Each public entry point follows the same chain. It writes a parameter file to GCestaTemp, reads
' it back into an input record, validates the fields, checks that both database files exist, loads
' access data from the card-file database, and then hands off to a Send_ routine. Progress and
' errors go through the shared Answer.tmp file in GCestaTemp. Every step writes its error there
' and returns, and the caller stops at the first False.
Imports System.IO
Imports System.IO.File
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassSql
Imports MelvoVan.Common.HackBehavior
Imports RestSharp

Imports MelvoVan.eNeschopenky.ClasseNeschopenky

Imports NLog
Imports OnBarcode.Barcode

Namespace eOckovani
Partial Public Class ClasseOckovani

#Region "REVOKE_OCKOVANI"

    ''' <summary>
    ''' Cancels a vaccination record by running the shared input-file pipeline and then passing the
    ''' validated input and access data to Send_ZrusitZaznamOckovani. It returns no value; the
    ''' outcome is whatever ends up in Answer.tmp.
    ''' </summary>
    Public Shared Sub ZrusitZaznamOckovani()

        Try
            Dim pristupoveUdaje As New TypPristupoveUdaje
            Dim zrusitZaznamOckovaniVstup As New TypZrusitZaznamOckovaniVstup

            ' The connection check runs before Answer.tmp is deleted, so this error message is
            ' written without the earlier removal step.
            If Not IsConnectionAvailable() Then
                Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "ZrusitZaznamOckovani")
                Return
            End If

            'vymazání Answer.tmp
            File_Kill(GCestaTemp & "Answer.tmp")

            ' The parameter file must be generated first; the existence check and read below
            ' depend on it being in GCestaTemp.
            If Not Generace_ZrusitZaznamOckovaniVstup_Tmp() Then Return

            If Not File_Exists(GCestaTemp & "ZrusitZaznamOckovani.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'ZrusitZaznamOckovani.tmp' !", "ZrusitZaznamOckovani")
                Return
            End If

            ' Fills the input record in place; the record is only usable after
            ' Kontrola_Naplneni_ZrusitZaznamOckovaniVstup accepts it.
            If Not Nacteni_ZrusitZaznamOckovaniVstup_Tmp(zrusitZaznamOckovaniVstup) Then Return

            If Not Kontrola_Naplneni_ZrusitZaznamOckovaniVstup(zrusitZaznamOckovaniVstup) Then Return

            ' Both database paths are built from the directory and file name read from the
            ' parameter file, so a mismatch between them fails here rather than later inside the
            ' database code.
            If Not File_Exists(Path.Combine(zrusitZaznamOckovaniVstup.CestaData, zrusitZaznamOckovaniVstup.KartotekaMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & zrusitZaznamOckovaniVstup.KartotekaMdb.ToUpperInvariant() & "' !", "ZrusitZaznamOckovani")
                Return
            End If

            If Not File_Exists(Path.Combine(zrusitZaznamOckovaniVstup.CestaCise, zrusitZaznamOckovaniVstup.CiselnikyMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & zrusitZaznamOckovaniVstup.CiselnikyMdb.ToUpperInvariant() & "' !", "ZrusitZaznamOckovani")
                Return
            End If

            ' Access data are looked up in the card-file database by the certificate serial number
            ' from the input; the lookup fills pristupoveUdaje in place.
            If Not Nacteni_Pristupovych_Udaju(zrusitZaznamOckovaniVstup.CestaData, zrusitZaznamOckovaniVstup.KartotekaMdb, zrusitZaznamOckovaniVstup.QCertSn, pristupoveUdaje) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "ZrusitZaznamOckovani")
                Return
            End If

            ' These two fields are assigned after the lookup, so the password and interface
            ' version from the parameter file replace anything the lookup set.
            pristupoveUdaje.Heslo = zrusitZaznamOckovaniVstup.PassWord
            pristupoveUdaje.Verze = zrusitZaznamOckovaniVstup.VerzeDr

            Send_ZrusitZaznamOckovani(zrusitZaznamOckovaniVstup, pristupoveUdaje)

        Catch ex As Exception
            ' Any unexpected exception is both logged and reported in Answer.tmp, so the caller
            ' always finds a result file.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "ZrusitZaznamOckovani")
        End Try

    End Sub

#End Region

#Region "DOWNLOAD_ZAZNAM_OCKOVANI"

    ''' <summary>
    ''' Writes StahnoutZaznamOckovani.tmp as thirteen lines in a fixed order.
    ''' Nacteni_StahnoutZaznamOckovaniVstup_Tmp reads them back in exactly that order, so both
    ''' methods must change together.
    ''' </summary>
    Private Shared Function Generace_StahnoutZaznamOckovaniVstup_Tmp() As Boolean

#If Not DEBUG Then

        ' In non-DEBUG builds with ZVb6 set, nothing is written and success is reported. The
        ' caller then uses whatever StahnoutZaznamOckovani.tmp already exists in GCestaTemp.
        If GlobalParams.ZVb6 Then Return True

#End If

        Try

            Dim stahnoutZaznamOckovaniVstup As TypStahnoutZaznamOckovaniVstup


            stahnoutZaznamOckovaniVstup.CestaData = GCestaData

            ' Picks the card-file database name from Medical. Values 1 to 4 each map to their own
            ' file, while 5 and 6 share KartotekaP.mdb. Any other value leaves the name empty, and
            ' the validation and file checks decide what happens next.
            If Medical = 1 Then
                stahnoutZaznamOckovaniVstup.KartotekaMdb = "KartotekaD.mdb"
            ElseIf Medical = 2 Then
                stahnoutZaznamOckovaniVstup.KartotekaMdb = "KartotekaI.mdb"
            ElseIf Medical = 3 Then
                stahnoutZaznamOckovaniVstup.KartotekaMdb = "KartotekaS.mdb"
            ElseIf Medical = 4 Then
                stahnoutZaznamOckovaniVstup.KartotekaMdb = "KartotekaG.mdb"
            ElseIf Medical = 5 Then
                stahnoutZaznamOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            ElseIf Medical = 6 Then
                stahnoutZaznamOckovaniVstup.KartotekaMdb = "KartotekaP.mdb"
            Else
                stahnoutZaznamOckovaniVstup.KartotekaMdb = ""
            End If

            stahnoutZaznamOckovaniVstup.CestaCise = GCestaCise
            stahnoutZaznamOckovaniVstup.CiselnikyMdb = "Ciselniky.mdb"

            stahnoutZaznamOckovaniVstup.QCertSn = "01689B4D"
            stahnoutZaznamOckovaniVstup.QCertSn = "015F177F"
            stahnoutZaznamOckovaniVstup.QCertSn = "6D85DC19"

            stahnoutZaznamOckovaniVstup.PassWord = "PASSWORD_PLACEHOLDER_1"
            stahnoutZaznamOckovaniVstup.PassWord = "PASSWORD_PLACEHOLDER_2"
            stahnoutZaznamOckovaniVstup.PassWord = "PASSWORD_PLACEHOLDER_3"
            stahnoutZaznamOckovaniVstup.VerzeDr = "202201B"
            stahnoutZaznamOckovaniVstup.IdDokladu = _gIdDokladu
            stahnoutZaznamOckovaniVstup.IdDokladu = "DEWHXSO9I4"

            stahnoutZaznamOckovaniVstup.Rez1 = ""
            stahnoutZaznamOckovaniVstup.Rez2 = ""
            stahnoutZaznamOckovaniVstup.Rez3 = ""
            stahnoutZaznamOckovaniVstup.Rez4 = ""
            stahnoutZaznamOckovaniVstup.Rez5 = ""

            ' False means the file is overwritten rather than appended. Encoding.Default must
            ' match the encoding the reader uses.
            Using sw As New StreamWriter(GCestaTemp & "StahnoutZaznamOckovani.tmp", False, Encoding.Default)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.CestaData)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.KartotekaMdb)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.CestaCise)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.CiselnikyMdb)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.QCertSn)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.PassWord)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.VerzeDr)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.IdDokladu)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.Rez1)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.Rez2)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.Rez3)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.Rez4)
                sw.WriteLine(stahnoutZaznamOckovaniVstup.Rez5)
                sw.Close()
            End Using

            ' True is only reached after the whole file has been written; any I/O exception goes
            ' to the Catch and yields False.
            Generace_StahnoutZaznamOckovaniVstup_Tmp = True

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_StahnoutZaznamOckovaniVstup_Tmp")
            Generace_StahnoutZaznamOckovaniVstup_Tmp = False
        End Try

    End Function

    ''' <summary>
    ''' Each line is read only while Peek reports more data. For example, a file with seven lines
    ''' fills CestaData through VerzeDr and leaves IdDokladu and the Rez fields as they were on
    ''' entry. ByRef lets the caller's record receive the values.
    ''' </summary>
    Private Shared Function Nacteni_StahnoutZaznamOckovaniVstup_Tmp(ByRef stahnoutZaznamOckovaniVstup As TypStahnoutZaznamOckovaniVstup) As Boolean

        Try

            Using sr As New StreamReader(GCestaTemp & "StahnoutZaznamOckovani.tmp", Encoding.Default)
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.CestaData = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.KartotekaMdb = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.CestaCise = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.CiselnikyMdb = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.QCertSn = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.PassWord = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.VerzeDr = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.IdDokladu = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.Rez1 = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.Rez2 = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.Rez3 = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.Rez4 = sr.ReadLine
                If sr.Peek >= 0 Then stahnoutZaznamOckovaniVstup.Rez5 = sr.ReadLine
                sr.Close()
            End Using

            ' A short or empty file still returns True; missing fields are caught by the
            ' validation step that follows, not here.
            Nacteni_StahnoutZaznamOckovaniVstup_Tmp = True

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_StahnoutZaznamOckovaniVstup_Tmp")
            Nacteni_StahnoutZaznamOckovaniVstup_Tmp = False
        End Try

    End Function

    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first gap, so only one message
    ''' is reported per call. The Rez fields are not checked.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_StahnoutZaznamOckovaniVstup(ByRef stahnoutZaznamOckovaniVstup As TypStahnoutZaznamOckovaniVstup) As Boolean
        Dim errorText As String = ""
        Try

            ' Each failure only sets errorText and returns; the Finally block writes that single
            ' message to Answer.tmp.
            If Not Je_Text(stahnoutZaznamOckovaniVstup.CestaData) Then
                errorText = "Schází cesta k databázovému souboru kartotéky !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.KartotekaMdb) Then
                errorText = "Schází název databázového souboru kartotéky !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.CestaCise) Then
                errorText = "Schází cesta k databázovému souboru číselníků !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.CiselnikyMdb) Then
                errorText = "Schází název databázového souboru číselníků !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.QCertSn) Then
                errorText = "Schází sériové číslo kvalifikovaného certifikátu !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.PassWord) Then
                errorText = "Schází přístupové heslo do SÚKL !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.VerzeDr) Then
                errorText = "Schází číslo verze datového rozhraní eOčkování !"
                Return False
            End If

            If Not Je_Text(stahnoutZaznamOckovaniVstup.IdDokladu) Then
                errorText = "Schází ID dokladu očkování !"
                Return False
            End If

            ' On success errorText stays empty, so the Finally block writes nothing.
            Return True

        Catch ex As Exception
            errorText = ex.Message
            Logger.Error(ex)
            Return False
        Finally
            ' Finally also runs after the Return statements inside Try, so this is the one place
            ' where both validation and exception messages reach Answer.tmp.
            If Je_Text(errorText) Then Zapis_Chyby_do_Answer_TMP(errorText, "Kontrola_Naplneni_StahnoutZaznamOckovaniVstup")
        End Try
    End Function

    ''' <summary>
    ''' Downloads a vaccination record as a PDF. It uses the same pipeline as the cancel path and
    ''' adds a patient lookup by document ID, because the patient's name is needed later for the PDF
    ''' file name.
    ''' </summary>
    Public Shared Sub StahnoutZaznamOckovani()

        Try

            Dim pacient As New TypPacientEOckovani
            Dim pristupoveUdaje As New TypPristupoveUdaje
            Dim stahnoutZaznamOckovaniVstup As New TypStahnoutZaznamOckovaniVstup

            If Not IsConnectionAvailable() Then
                Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "StahnoutZaznamOckovani")
                Return
            End If

            'vymazání Answer.tmp
            File_Kill(GCestaTemp & "Answer.tmp")

            ' Order matters here: the file is generated, checked, read, and validated before
            ' either database is opened.
            If Not Generace_StahnoutZaznamOckovaniVstup_Tmp() Then Return

            If Not File_Exists(GCestaTemp & "StahnoutZaznamOckovani.tmp") Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'StahnoutZaznamOckovani.tmp' !", "StahnoutZaznamOckovani")
                Return
            End If

            If Not Nacteni_StahnoutZaznamOckovaniVstup_Tmp(stahnoutZaznamOckovaniVstup) Then Return

            If Not Kontrola_Naplneni_StahnoutZaznamOckovaniVstup(stahnoutZaznamOckovaniVstup) Then Return

            If Not File_Exists(Path.Combine(stahnoutZaznamOckovaniVstup.CestaData, stahnoutZaznamOckovaniVstup.KartotekaMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & stahnoutZaznamOckovaniVstup.KartotekaMdb.ToUpperInvariant() & "' !", "StahnoutZaznamOckovani")
                Return
            End If

            If Not File_Exists(Path.Combine(stahnoutZaznamOckovaniVstup.CestaCise, stahnoutZaznamOckovaniVstup.CiselnikyMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & stahnoutZaznamOckovaniVstup.CiselnikyMdb.ToUpperInvariant() & "' !", "StahnoutZaznamOckovani")
                Return
            End If

            ' The patient is found from the document ID in the card-file database. No matching
            ' patient ends the run before any credentials are loaded or the service is called.
            If Not Nacteni_Pacienta_dle_ID_Dokladu(stahnoutZaznamOckovaniVstup.CestaData, stahnoutZaznamOckovaniVstup.KartotekaMdb, stahnoutZaznamOckovaniVstup.IdDokladu, pacient) Then
                Zapis_Chyby_do_Answer_TMP("Nebylo nalezeno očkování pro příslušné ID dokladu !", "StahnoutZaznamOckovani")
                Return
            End If

            ' Access data come from the same card-file database, keyed by the certificate serial
            ' number from the input file.
            If Not Nacteni_Pristupovych_Udaju(stahnoutZaznamOckovaniVstup.CestaData, stahnoutZaznamOckovaniVstup.KartotekaMdb, stahnoutZaznamOckovaniVstup.QCertSn, pristupoveUdaje) Then
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "StahnoutZaznamOckovani")
                Return
            End If

            ' The password and interface version from the input file are assigned after the
            ' lookup, so they are the values the request and the endpoint behaviour use.
            pristupoveUdaje.Heslo = stahnoutZaznamOckovaniVstup.PassWord
            pristupoveUdaje.Verze = stahnoutZaznamOckovaniVstup.VerzeDr
            Send_StahnoutZaznamOckovani(stahnoutZaznamOckovaniVstup, pacient, pristupoveUdaje)

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "StahnoutZaznamOckovani")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the download request from the access data and the document ID. On any exception it
    ''' returns Nothing after reporting the error, and Send_StahnoutZaznamOckovani checks for that.
    ''' </summary>
    Private Shared Function Fill_StahnoutZaznamOckovaniDotaz(ByRef stahnoutZaznamOckovaniVstup As TypStahnoutZaznamOckovaniVstup, ByRef pristupoveUdaje As TypPristupoveUdaje) As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type
        Dim stahnoutZaznamOckovaniDotaz As New MelvoVan.CUZOService.nacteni_dokladu_dotaz_type
        Dim stahnoutZaznamOckovaniIdent As MelvoVan.CUZOService.identifikace_dokladu_type

        Try
            '*** HEADER ZPRÁVY -> NÁPLŇ ***'
            'Header není obsluhován programátorem.

            '*** REQUEST > DOKLAD -> NÁPLŇ ***'

            stahnoutZaznamOckovaniDotaz.Doklad = New MelvoVan.CUZOService.nacteni_dokladu_doklad_dotaz_type
            With stahnoutZaznamOckovaniDotaz.Doklad

                '''***** INFORMACE O PŘÍSTUPOVÉM MÉDIU -> PRISTUPUJICI -> NÁPLŇ *****'''
                .Pristupujici = New MelvoVan.CUZOService.identifikace_pristupujiciho_type
                With .Pristupujici
                    ' The accessing party is identified by the doctor ID as the user and the Pzs
                    ' value as the workplace.
                    .Uzivatel = pristupoveUdaje.IdLekar 'drIdLekar
                    .Pracoviste = pristupoveUdaje.Pzs 'drPZS
                End With

                '''***** FILTR (JET IDENTIFIKACE DOKLADU) -> NÁPLŇ *****'''
                .Identifikator = New MelvoVan.CUZOService.identifikace_dokladu_type
                ' The local variable only refers to the new Identifikator so that ID_Dokladu can
                ' be set; clearing it afterwards does not touch the request object.
                stahnoutZaznamOckovaniIdent = .Identifikator
                stahnoutZaznamOckovaniIdent.ID_Dokladu = stahnoutZaznamOckovaniVstup.IdDokladu 'gIdDokladu
                stahnoutZaznamOckovaniIdent = Nothing

            End With

            '*** REQUEST > ZPRÁVA -> NÁPLŇ ***'

            stahnoutZaznamOckovaniDotaz.Zprava = New MelvoVan.CUZOService.zprava_dotaz_type
            With stahnoutZaznamOckovaniDotaz.Zprava
                ' A fresh GUID gives every request its own message ID, even when the same document
                ' is requested again.
                .ID_Zpravy = Guid.NewGuid.ToString
                ' The "o" format gives a round-trip ISO 8601 timestamp with fractional seconds and
                ' the local offset.
                .Odeslano = Now.ToString("o")
                .Verze = pristupoveUdaje.Verze 'drPouzivanaVerzeDr
                .SW_Klienta = pristupoveUdaje.SwKlienta 'drVerzeSwKlienta
            End With


            Fill_StahnoutZaznamOckovaniDotaz = stahnoutZaznamOckovaniDotaz

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_StahnoutZaznamOckovaniDotaz")
            Fill_StahnoutZaznamOckovaniDotaz = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sends the download request and saves the returned document bytes as a PDF in GCestaDoku. It
    ''' then opens the file and writes NOERRORS plus the document ID to Answer.tmp. If HlaAll is
    ''' set, it also shows a text summary of the request and the reply.
    ''' </summary>
    Public Shared Sub Send_StahnoutZaznamOckovani(ByRef stahnoutZaznamOckovaniVstup As TypStahnoutZaznamOckovaniVstup, ByRef pacient As TypPacientEOckovani, ByRef pristupoveUdaje As TypPristupoveUdaje)

        Try

            Dim stahnoutZaznamOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type = Fill_StahnoutZaznamOckovaniDotaz(stahnoutZaznamOckovaniVstup, pristupoveUdaje)

            ' Fill_StahnoutZaznamOckovaniDotaz returns Nothing only after it has already logged
            ' the exception, so this adds a second, higher-level message.
            If IsNothing(stahnoutZaznamOckovaniDotaz) Then
                Zapis_Chyby_do_Answer_TMP("Chybné naplnění Fill_StazeniZaznamOckovaniDotaz, zrušení dokladu nemohlo být provedeno.", "Send_StahnoutZaznamOckovani")
                Return
            End If

            ' The lookup uses CertSn, while the client certificate below is selected by SuklSn.
            ' The two serial numbers come from different fields of the access data.
            Dim cert = FindCertificateBySerialNumber(pristupoveUdaje.CertSn)

            If IsNothing(cert) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný kvalifikovaný certifikát, zrušení dokladu nemohlo být provedeno.", "Send_StahnoutZaznamOckovani")
                Return
            End If

            Dim client As New MelvoVan.CUZOService.CuzoWebServiceSoapClient

            Dim drUzivatel = pristupoveUdaje.IdLekar 'drIdLekar
            Dim drHeslo = pristupoveUdaje.Heslo 'drPassWord

            ' The client certificate is taken from the current user's personal store by serial
            ' number. If no certificate matches, SetCertificate throws and the Catch block reports
            ' it.
            client.ClientCredentials.ClientCertificate.SetCertificate(StoreLocation.CurrentUser, StoreName.My, X509FindType.FindBySerialNumber, pristupoveUdaje.SuklSn)
            ' The endpoint behaviour receives the doctor ID and the password. The password is the
            ' one from the input file, because it was assigned after the access-data lookup.
            client.Endpoint.Behaviors.Add(New MelvoVan.Common.HackBehavior(drUzivatel, drHeslo, False, ""))


            '----------------------------------------------------------------------------------

            Dim stahnoutZaznamOckovaniOdpoved As New MelvoVan.CUZOService.stazeni_souboru_odpoved_type
            ' Synchronous SOAP call; a fault or timeout throws and ends up in the Catch block
            ' below.
            stahnoutZaznamOckovaniOdpoved = client.StahnoutZaznamOckovani(stahnoutZaznamOckovaniDotaz)

            If IsNothing(stahnoutZaznamOckovaniOdpoved) Then
                Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved Is Nothing) .", "Send_StahnoutZaznamOckovani")
                Return
            End If

            ' Doklad holds the file content as bytes. Without it there is nothing to write, so the
            ' run stops before any file is touched.
            If IsNothing(stahnoutZaznamOckovaniOdpoved.Doklad) Then
                Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádnou odpověd (stazeniSouboruOdpoved.Doklad Is Nothing) .", "Send_StahnoutZaznamOckovani")
                Return
            End If

            With stahnoutZaznamOckovaniOdpoved

                ' The name is built from the surname-like and first-name-like patient fields with
                ' diacritics removed, uppercased, then a 14-digit local timestamp
                ' (yyyyMMddHHmmss). The name is uppercased once more when used, so ".pdf" becomes
                ' ".PDF". The timestamp makes a name clash unlikely unless two downloads fall in
                ' the same second.
                Dim soubor = "Zaznam_ockovani_" & RemoveDiacritics(MyStr(pacient.Pri, True).ToUpperInvariant) & "_" & RemoveDiacritics(MyStr(pacient.Jme, True).ToUpperInvariant) & "_" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".pdf"

                ' The PDF is written and opened only when File_Kill returns True; otherwise the
                ' error goes to Answer.tmp. The same upper-cased path is used for the delete,
                ' the write and the open.
                If File_Kill(GCestaDoku & soubor.ToUpperInvariant) Then
                    System.IO.File.WriteAllBytes(GCestaDoku & soubor.ToUpperInvariant, .Doklad)
                    System.Diagnostics.Process.Start(GCestaDoku & soubor.ToUpperInvariant)
                Else
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se odstranit starý soubor:  '" & soubor.ToUpperInvariant & "' !", "Send_StahnoutZaznamOckovani")
                    Return
                End If

                ' Answer.tmp is only written with NOERRORS after the PDF has been saved and
                ' opened; an exception in those steps leaves an error there instead.
                Using sw As New StreamWriter(GCestaTemp & "Answer.tmp", False, Encoding.Default)
                    Pis_Answer(sw, "NOERRORS")
                    ' The document ID written back is the one from the request, not a value
                    ' returned by the service.
                    Pis_Answer(sw, MyStr(stahnoutZaznamOckovaniDotaz.Doklad.Identifikator.ID_Dokladu, True))
                    sw.Close()
                End Using

                '------------------------------------------------------------------

                'pokud se použije ukázka přes RICHTEXT, tak níže uvedená proměnná určuje barvu pozadí

                _rtfBackColor = Color.White

            End With


            ' The diagnostic view is optional and comes after Answer.tmp is complete, so it does
            ' not affect the result the caller reads.
            If GlobalParams.HlaAll Then
                Dim rtfText As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbNewLine

                With stahnoutZaznamOckovaniDotaz
                    With .Doklad
                        With .Pristupujici
                            rtfText = RtbStr(rtfText, "Uživatel", MyStr(.Uzivatel, True))
                            rtfText = RtbStr(rtfText, "Pracovište", MyStr(.Pracoviste, True))
                        End With
                        With .Identifikator
                            rtfText = RtbStr(rtfText, "ID_Dokladu", MyStr(.ID_Dokladu, True))
                            rtfText = RtbStr(rtfText, "ID_Podani", MyStr(.ID_Podani, True))
                        End With
                    End With
                End With

                rtfText = rtfText & "  ---------------------  PŘIJATO:   ----------------------------" & vbNewLine

                With stahnoutZaznamOckovaniOdpoved

                    ' ZpravaOdpoved is checked separately because a reply can carry Doklad without
                    ' message metadata; in that case only the sent part is shown.
                    If Not IsNothing(.ZpravaOdpoved) Then
                        With .ZpravaOdpoved
                            rtfText = RtbStr(rtfText, "ID_Zpravy", MyStr(.ID_Zpravy, True))
                            rtfText = RtbStr(rtfText, "Verze", MyStr(.Verze, True))
                            rtfText = RtbStr(rtfText, "Odesláno", MyStr(.Odeslano, True))
                            rtfText = RtbStr(rtfText, "Aplikace", MyStr(.Aplikace, True))
                            rtfText = RtbStr(rtfText, "ID podání", MyStr(.ID_Podani, True))
                            rtfText = RtbStr(rtfText, "Přijato", MyStr(.Prijato, True))
                        End With
                    End If

                End With

                ' The background colour set inside the reply block above is passed to the viewer
                ' form.
                ShowFormRtbTest("stáhnout záznam očkování ...", rtfText, _rtfBackColor)

            End If

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_StahnoutZaznamOckovani")
        End Try

    End Sub

#End Region

#Region "LOAD_VACCINATION_RECORDS"

    ''' <summary>
    ''' Builds the request for a batch of vaccination documents. The doctor ID and workplace
    ''' identify the accessing party, and an optional date goes into the filter. Like the
    ''' single-document builder, it returns Nothing after reporting an exception.
    ''' </summary>
    Private Shared Function Fill_StahnoutDavkyOckovaniDotaz(ByRef stahnoutDavkyOckovaniVstup As TypStahnoutDavkyOckovaniVstup, ByRef pristupoveUdaje As TypPristupoveUdaje) As MelvoVan.CUZOService.davka_dokladu_dotaz_type
        Dim stahnoutDavkyOckovaniDotaz As New MelvoVan.CUZOService.davka_dokladu_dotaz_type

        Try
            '*** HEADER ZPRÁVY -> NÁPLŇ ***'
            'Header není obsluhován programátorem.

            '*** REQUEST > DOKLAD -> NÁPLŇ ***'

            stahnoutDavkyOckovaniDotaz.Doklad = New MelvoVan.CUZOService.davka_dokladu_doklad_dotaz_type
            With stahnoutDavkyOckovaniDotaz.Doklad

                '''***** INFORMACE O PŘÍSTUPOVÉM MÉDIU -> PRISTUPUJICI -> NÁPLŇ *****'''
                .Pristupujici = New MelvoVan.CUZOService.identifikace_pristupujiciho_type
                With .Pristupujici
                    .Uzivatel = pristupoveUdaje.IdLekar 'drIdLekar
                    .Pracoviste = pristupoveUdaje.Pzs 'drPZS
                End With

                '''***** FILTR (RATIO DOTAZU) -> NÁPLŇ *****'''
                .Filtr = New MelvoVan.CUZOService.filtr_doklady_datum_type
                With .Filtr
                    ' The date is first validated in dd.MM.yyyy form and then sent as yyyy-MM-dd.
                    ' For example, day 5 of month 3 is checked as 05.03 and sent as -03-05. If
                    ' Platne_Datum rejects it, Filtr is sent without Datum.
                    If Platne_Datum(stahnoutDavkyOckovaniVstup.Datum.ToString("dd.MM.yyyy"), True, "1.1.1900") Then
                        .Datum = Format(stahnoutDavkyOckovaniVstup.Datum, "yyyy-MM-dd")
                    End If
                End With
            End With

            '*** REQUEST > ZPRÁVA -> NÁPLŇ ***'

            stahnoutDavkyOckovaniDotaz.Zprava = New MelvoVan.CUZOService.zprava_dotaz_type
            ' The message header is filled the same way as in the single-document request: a new
            ' GUID, a round-trip timestamp, the interface version and the client software version.
            With stahnoutDavkyOckovaniDotaz.Zprava
                .ID_Zpravy = Guid.NewGuid.ToString
                .Odeslano = Now.ToString("o")
                .Verze = pristupoveUdaje.Verze 'drPouzivanaVerzeDr
                .SW_Klienta = pristupoveUdaje.SwKlienta 'drVerzeSwKlienta
            End With


            ' The request is returned only when every step above succeeded; the Catch block
            ' replaces it with Nothing.
            Fill_StahnoutDavkyOckovaniDotaz = stahnoutDavkyOckovaniDotaz

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_StahnoutDavkyOckovaniDotaz")
            Fill_StahnoutDavkyOckovaniDotaz = Nothing
        End Try

    End Function

#End Region

End Class
End Namespace
