Imports System.IO
Imports System.Data.OleDb
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Isin.Api
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.Entity

Namespace Isin.eOckovani
''' <summary>
''' Opener of the ISIN window (job Isin_Okno, input Temp\IsinOkno.tmp) and the ISIN calls that the
''' forms make outside their own pieces: the patient's drug requests and the deletion of a dose.
''' </summary>
Public Class ClassIsin
    ''' <summary>
    ''' One shared NLog logger for the class; every catch block below logs through it before
    ''' reporting.
    ''' </summary>
    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Patient handed to FormIsin. The ISIN names (CisloPojistence, Jmeno, ...) win over the
    ''' card-index names (Rc, Jme, ...) where both hold text.
    ''' </summary>
    Public Structure TypPacientIsin
        ''' <summary>
        ''' Empty when the input file has no ISIN Id; Lekove_Zadanky then looks the patient up by
        ''' name and number.
        ''' </summary>
        Dim IdPacIsin As String
        ''' <summary>
        ''' Nacteni_IsinOkno_Tmp fills only the card-index names (Rc, Dna, Jme, Pri, ...), so on the
        ''' Isin_Okno path the ISIN names stay Nothing and the fallbacks in Lekove_Zadanky take the
        ''' card-index values.
        ''' </summary>
        Dim CisloPojistence As String
        Dim Rc As String
        ''' <summary>
        ''' The input file carries the birth date only as text in Dna; this Date is not set by
        ''' Nacteni_IsinOkno_Tmp and keeps its default value.
        ''' </summary>
        Dim DatumNarozeni As Date
        Dim Dna As String
        Dim Jmeno As String
        Dim Jme As String
        Dim Prijmeni As String
        Dim Pri As String
        Dim ZdravotniPojistovnaKod As String
        Dim Poj As String
        Dim PobytMesto As String
        Dim Mis As String
        Dim PobytPsc As String
        Dim Psc As String
        Dim KontaktniMobilniTelefon As String
        Dim TelM As String
        Dim KontaktniPevnaLinka As String
        Dim TelP As String
        Dim KontaktniEmail As String
        Dim Email As String
        Dim ZemeObcanstviKod As String
        Dim Poznamka As String
        ''' <summary>
        ''' Both flags are True only when their input line is exactly "1"; any other text, including
        ''' "0" or empty, gives False.
        ''' </summary>
        Dim NotifikovatEmail As Boolean
        Dim NotifikovatSms As Boolean
    End Structure

    ''' <summary>
    ''' Doctor (health worker) and workplace handed to FormIsin.
    ''' </summary>
    Public Structure TypLekar
        ''' <summary>
        ''' Nrzp and Pcz must both hold text (Kontrola_Naplneni_IsinOkno) and are sent as the worker
        ''' and workplace in every ISIN request here.
        ''' </summary>
        Dim Nrzp As String
        Dim Pcz As String
        Dim Rc As String
        Dim Jme As String
        Dim Pri As String
        Dim TitP As String
        Dim TitZ As String
        Dim Ico As String
        Dim Icp1 As String
        Dim Nazev As String
        Dim Tel As String
        Dim Email As String
    End Structure

    ''' <summary>
    ''' Same fields as TypSmazatDavkuVstup, without the dose number.
    ''' </summary>
    Public Structure TypNacistDavkyPacientaVstup
        Dim CestaData As String
        Dim KartotekaMdb As String
        Dim QCertSn As String
        Dim SuklSn As String
        Dim Nrzp As String
        Dim Pcz As String
    End Structure

    ''' <summary>
    ''' Send_Smazat_Davku reads CisloDavky and Pcz for the ISIN call, and CestaData with
    ''' KartotekaMdb to build the card-index connection.
    ''' </summary>
    Public Structure TypSmazatDavkuVstup
        Dim CestaData As String
        Dim KartotekaMdb As String
        Dim QCertSn As String
        Dim SuklSn As String
        Dim Nrzp As String
        Dim Pcz As String
        Dim CisloDavky As String
    End Structure

    ''' <summary>
    ''' Both the writer and the reader put this name straight after GCestaTemp, so GCestaTemp must
    ''' end with a path separator.
    ''' </summary>
    Private Const IsinOknoTmp As String = "IsinOkno.tmp"

#Region "ISIN okno"
    ''' <summary>
    ''' Writes the sample input (only without ZVb6): databases, environment, certificate, ztotožněn,
    ''' patient (15 lines) and doctor (12 lines).
    ''' </summary>
    Private Shared Function Generace_IsinOkno_Tmp() As Boolean
        Try
            ' With ZVb6 set, the caller supplies the file, so it is left untouched and counted as
            ' success.
            If GlobalParams.ZVb6 Then Return True
            ' Overwrites any earlier file, in the ANSI default encoding that Nacteni_IsinOkno_Tmp
            ' also reads with.
            Using sw As New StreamWriter(GCestaTemp & IsinOknoTmp, False, System.Text.Encoding.Default)
                sw.WriteLine(GCestaData)                    ' 1 cesta ke kartotéce
                sw.WriteLine("Kartoteka.mdb")               ' 2 kartotéka
                sw.WriteLine(GCestaCise)                    ' 3 cesta k číselníkům
                sw.WriteLine("Ciselniky.mdb")               ' 4 číselníky
                sw.WriteLine("PublicTest")                  ' 5 prostředí ISIN (IsinEndpoint)
                sw.WriteLine("<ISIN_CERT_SN>")              ' 6 SN certifikátu
                sw.WriteLine("0")                           ' 7 ztotožněn 0/1
                ' These 15 values become r(7) to r(21) when read; the first is empty, so the
                ' sample patient has no ISIN Id and is looked up by name.
                For Each radek In {"", "8001011234", "01.01.1980", "Jan", "Novák", "111", "Praha", "11000",
                                   "555010101", "", "jan.novak@example.cz", "CZ", "", "0", "0"}
                    sw.WriteLine(radek)                     ' 8-22 pacient
                Next
                ' These 12 values become r(22) to r(33), the doctor fields in the order of
                ' TypLekar.
                For Each radek In {"123456789", "001", "7001011234", "Petr", "Lékař", "MUDr.", "",
                                   "12345678", "12345678", "Ordinace praktického lékaře", "555010102", "ordinace@example.cz"}
                    sw.WriteLine(radek)                     ' 23-34 lékař
                Next
            End Using
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_IsinOkno_Tmp")
            Return False
        End Try
    End Function

    Private Shared Function Nacteni_IsinOkno_Tmp(ByRef outPacient As TypPacientIsin, ByRef outLekar As TypLekar, ByRef outZtotoznen As Boolean) As Boolean
        Try
            ' A short file is padded with empty lines up to 34, so a missing tail gives empty
            ' fields rather than an index error. For example, a 7-line file leaves patient and
            ' doctor empty, and Kontrola_Naplneni_IsinOkno then rejects the missing NRZP.
            Dim r As New List(Of String)(File.ReadAllLines(GCestaTemp & IsinOknoTmp, System.Text.Encoding.Default))
            While r.Count < 34 : r.Add("") : End While
            ' The four database lines go straight into the shared globals, which
            ' Kontrola_Naplneni_IsinOkno and the file checks in Isin_Okno read next.
            GCestaData = r(0) : GKartotekaMdb = r(1) : GCestaCise = r(2) : GCiselnikyMdb = r(3)
            Dim prostredi As IsinEndpoint
            ' Parsing ignores case, so "publictest" also gives PublicTest, and a numeric line
            ' parses too. On failure Prostredi keeps its previous value, and only None is rejected
            ' later.
            If [Enum].TryParse(MyStr(r(4)), True, prostredi) Then IsinEngine.Prostredi = prostredi
            IsinEngine.CertificateSerialNumber = MyStr(r(5))
            ' Identified only when the line is exactly "1".
            outZtotoznen = (MyStr(r(6)) = "1")
            With outPacient
                .IdPacIsin = MyStr(r(7)) : .Rc = MyStr(r(8)) : .Dna = MyStr(r(9)) : .Jme = MyStr(r(10)) : .Pri = MyStr(r(11))
                .Poj = MyStr(r(12)) : .Mis = MyStr(r(13)) : .Psc = MyStr(r(14)) : .TelM = MyStr(r(15)) : .TelP = MyStr(r(16))
                .Email = MyStr(r(17)) : .ZemeObcanstviKod = MyStr(r(18)) : .Poznamka = MyStr(r(19))
                .NotifikovatEmail = (MyStr(r(20)) = "1") : .NotifikovatSms = (MyStr(r(21)) = "1")
            End With
            With outLekar
                .Nrzp = MyStr(r(22)) : .Pcz = MyStr(r(23)) : .Rc = MyStr(r(24)) : .Jme = MyStr(r(25)) : .Pri = MyStr(r(26))
                .TitP = MyStr(r(27)) : .TitZ = MyStr(r(28)) : .Ico = MyStr(r(29)) : .Icp1 = MyStr(r(30)) : .Nazev = MyStr(r(31))
                .Tel = MyStr(r(32)) : .Email = MyStr(r(33))
            End With
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_IsinOkno_Tmp")
            Return False
        End Try
    End Function

    Private Shared Function Kontrola_Naplneni_IsinOkno(ByRef inLekar As TypLekar) As Boolean
        ' The checks run in order and stop at the first gap, so only one message is reported; with
        ' no database paths and no NRZP, only the card-index message is written.
        Dim errs As String = ""
        If Not Je_Text(GCestaData) OrElse Not Je_Text(GKartotekaMdb) Then
            errs = "Schází cesta nebo název databázového souboru kartotéky !"
        ElseIf Not Je_Text(GCestaCise) OrElse Not Je_Text(GCiselnikyMdb) Then
            errs = "Schází cesta nebo název databázového souboru číselníků !"
        ElseIf IsinEngine.Prostredi = IsinEndpoint.None Then
            errs = "Schází prostředí ISIN !"
        ElseIf Not Je_Text(inLekar.Nrzp) OrElse Not Je_Text(inLekar.Pcz) Then
            errs = "Schází číslo NRZP nebo PČZ lékaře !"
        End If
        ' The message goes to Answer.tmp; the caller sees False and stops.
        If Je_Text(errs) Then Zapis_Chyby_do_Answer_TMP(errs, "Kontrola_Naplneni_IsinOkno")
        Return Not Je_Text(errs)
    End Function

    ''' <summary>
    ''' Job Isin_Okno: reads IsinOkno.tmp, sets the ISIN environment and certificate and opens
    ''' FormIsin. Answer.tmp gets NOERRORS once the window closes.
    ''' </summary>
    Public Shared Sub Isin_Okno()
        Try
            ' Clears the previous answer, so Answer.tmp afterwards holds either this run's error
            ' or NOERRORS.
            File_Kill(GCestaTemp & "Answer.tmp")
            If Not Generace_IsinOkno_Tmp() Then Exit Sub
            If Not File_Exists(GCestaTemp & IsinOknoTmp) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  " & IsinOknoTmp.ToUpperInvariant & " !", "Isin_Okno")
                Exit Sub
            End If
            Dim pacient As New TypPacientIsin, lekar As New TypLekar, ztotoznen As Boolean
            If Not Nacteni_IsinOkno_Tmp(pacient, lekar, ztotoznen) Then Exit Sub
            If Not Kontrola_Naplneni_IsinOkno(lekar) Then Exit Sub
            ' The database paths are joined with Path.Combine, so unlike GCestaTemp they need no
            ' trailing separator.
            If Not File_Exists(Path.Combine(GCestaData, GKartotekaMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  " & GKartotekaMdb.ToUpperInvariant & " !", "Isin_Okno")
                Exit Sub
            End If
            If Not File_Exists(Path.Combine(GCestaCise, GCiselnikyMdb)) Then
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  " & GCiselnikyMdb.ToUpperInvariant & " !", "Isin_Okno")
                Exit Sub
            End If
            ' The window runs as the main window, not as a dialog: its panel buttons carry a
            ' DialogResult that would close a dialog.
            Using frm As New FormIsin(pacient, lekar, ztotoznen)
                ' Application.Run blocks until the form closes; it throws if a message loop is
                ' already running on this thread, which the catch below would report.
                Application.Run(frm)
            End Using
            ' NOERRORS is written whenever the window closed without an exception, whatever
            ' happened inside it.
            Using sw As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                Pis_Answer(sw, "NOERRORS")
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Isin_Okno")
        End Try
    End Sub
#End Region

#Region "Lékové žádanky"
    ''' <summary>
    ''' Shows the drug requests of the patient that ISIN holds.
    ''' </summary>
    Public Shared Sub Lekove_Zadanky(ByVal pacient As TypPacientIsin, ByVal lekar As TypLekar)
        Try
            ' Without the ISIN Id the patient is identified by name, surname and insurance number.
            Dim idPacienta As String = pacient.IdPacIsin
            If Not Je_Text(idPacienta) Then
                ' The ISIN names win when they hold text; otherwise the card-index names Jme, Pri
                ' and Rc are sent.
                Dim nalez = ApiPacienti.VyhledatPacientaDleJmenoPrijmeniRc1(New Pacienti.VyhledatPacientaDleJmenoPrijmeniRcRequest1 With {
                    .PracovnikNrzpCislo = lekar.Nrzp, .Pcz = lekar.Pcz, .Jmeno = If(Je_Text(pacient.Jmeno), pacient.Jmeno, pacient.Jme),
                    .Prijmeni = If(Je_Text(pacient.Prijmeni), pacient.Prijmeni, pacient.Pri),
                    .RodneCislo = If(Je_Text(pacient.CisloPojistence), pacient.CisloPojistence, pacient.Rc)})
                ' The null-conditional chain yields Nothing when the search returns no response or
                ' no patient, and that falls into the error below.
                idPacienta = nalez?.Pacient?.Id
            End If
            If Not Je_Text(idPacienta) Then
                ErrFrm("Pacient není ztotožněn v systému ISIN !", "", "", "lékové žádanky", "Z&pět", True)
                Exit Sub
            End If
            Dim request As New LekoveZadanky.NactiZadankyPacientaRequest With {
                .PracovnikNrzpCislo = lekar.Nrzp, .Pcz = lekar.Pcz, .PacientId = idPacienta}
            Dim response = ApiLekoveZadanky.NactiZadankyPacienta(request)
            If IsNothing(response) Then
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "lékové žádanky", "Z&pět", True)
                Exit Sub
            End If
            ' Only the first error message is shown, and no list follows it.
            If Not IsNothing(response.Errors) AndAlso response.Errors.Count > 0 Then
                ErrFrm(response.Errors(0).Message, "", "", "lékové žádanky", "Z&pět", True)
                Exit Sub
            End If
            ' The response is itself the collection of requests iterated below; zero items gives
            ' an information message instead of an empty window.
            If response.Count = 0 Then
                MsgFrm("Pacient nemá vystavenou žádnou lékovou žádanku.", "", "", "lékové žádanky", "&OK", True)
                Exit Sub
            End If
            ' The title uses the card-index names Pri and Jme, even where ISIN names exist.
            Using frm As New FormRtb("ISIN - lékové žádanky pacienta " & MyStr(pacient.Pri) & " " & MyStr(pacient.Jme))
                frm.FormInit()
                Dim i As Integer = 0
                For Each z As LekoveZadanky.LekovaZadanka In response
                    i += 1
                    Dim s As String = ""
                    ' Each request is built by RtbStr into one text block with a sequence number,
                    ' then appended with CRLF.
                    s = RtbStr(s, i & ". žádanka", z.Id)
                    s = RtbStr(s, "Lék", z.LekKod)
                    s = RtbStr(s, "Stav", z.Stav)
                    s = RtbStr(s, "Akce", z.Akce)
                    s = RtbStr(s, "Datum indikace", z.IndikaceDatum.ToString("dd.MM.yyyy"))
                    s = RtbStr(s, "Platnost do", z.PlatnostDo.ToString("dd.MM.yyyy"))
                    ' A Date compared with Nothing is its default value, so the application date
                    ' is printed only when set; the indication and validity dates are always
                    ' printed, even at their default.
                    If z.AplikaceDatum <> Nothing Then s = RtbStr(s, "Datum aplikace", z.AplikaceDatum.ToString("dd.MM.yyyy"))
                    frm.Rtb.AppendText(s & vbCrLf)
                Next
                ' Puts the caret back to the start of the text after the appends moved it to the
                ' end.
                frm.Rtb.SelectionStart = 0
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            ' Errors are always logged but shown only with HlaAll.
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Lekove_Zadanky")
        End Try
    End Sub
#End Region

#Region "Smazání dávky"
    ''' <summary>
    ''' Deletes the dose in ISIN, then its row in ISINDAVKY of the given card index. True when ISIN
    ''' deleted it; its errors are shown.
    ''' </summary>
    Public Shared Function Send_Smazat_Davku(ByVal vstup As TypSmazatDavkuVstup) As Boolean
        Try
            ' ISIN is asked first; the local row is touched only after ISIN reports no errors.
            Dim response = ApiVakcinace.SmazatDavku2(New Vakcinace.SmazatDavkuRequest2 With {.Id = vstup.CisloDavky, .Pcz = vstup.Pcz})
            If IsNothing(response) Then
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "zrušení očkování", "Z&pět", True)
                Return False
            End If
            If Not IsNothing(response.Errors) AndAlso response.Errors.Count > 0 Then
                ErrFrm(response.Errors(0).Message, "", "", "zrušení očkování", "Z&pět", True)
                Return False
            End If
            ' A failed local delete is only logged, and the function still returns True, because
            ' ISIN has already deleted the dose.
            Try
                Using conn As New OleDbConnection(CombineConnStr(vstup.CestaData, vstup.KartotekaMdb))
                    conn.Open()
                    ' OleDb binds parameters by position, not by name, so any extra parameter must
                    ' be added in the order of its placeholder.
                    Execute_SqlBez(conn, "DELETE FROM ISINDAVKY WHERE ID_DAV=@id_dav", New OleDbParameter("@id_dav", vstup.CisloDavky))
                End Using
            Catch ex As Exception
                Logger.Error(ex)
            End Try
            Return True
        Catch ex As Exception
            ' Any exception in the ISIN part returns False, and the local row stays in place.
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Send_Smazat_Davku")
            Return False
        End Try
    End Function
#End Region

End Class
End Namespace
