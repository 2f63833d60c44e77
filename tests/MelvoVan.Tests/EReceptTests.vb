Imports System.Data
Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

''' <summary>
''' The e-prescription (CUER), slip, SMS and certificate jobs from the start, against the CUER and
''' SMS stand-ins, with the doctor's and the SUKL certificates in Mono's store.
''' </summary>
Public Class EReceptTests
    Implements IClassFixture(Of EReceptTests.Sluzba)

    ''' <summary>
    ''' xUnit creates one Sluzba for the whole class through IClassFixture and disposes it after the
    ''' last test, so every test shares the CUER and SMS services and the two certificates.
    ''' </summary>
    Public Class Sluzba
        Implements IDisposable
        Public ReadOnly QCert As X509Certificate2, SuklCert As X509Certificate2

        Public Sub New()
            ' Both services start before the certificates are added; Dispose stops them in the
            ' same order.
            Services.Cuer.Start()
            Services.Sms.Start()
            QCert = Certifikaty.Pridej("MUDr. Test eRecept")
            SuklCert = Certifikaty.Pridej("SUKL eRecept")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Services.Cuer.Zastav()
            Services.Sms.Zastav()
            Certifikaty.Odstran(QCert)
            Certifikaty.Odstran(SuklCert)
        End Sub
    End Class

    Private ReadOnly _s As Sluzba

    ''' <summary>
    ''' Runs before every test, unlike the fixture, so each test starts with the gateway password
    ''' restored and an empty SMS queue.
    ''' </summary>
    Public Sub New(ByVal s As Sluzba)
        _s = s
        ' The gateway account of ClassSendSms's login; a test may change its password.
        Services.Sms.Ucty("YOUR_LOGIN") = "YOUR_PASSWORD"
        ' TryDequeue discards messages until the queue is empty, so Single and Contains below see
        ' only this test's messages.
        While Services.Sms.Zpravy.TryDequeue(Nothing)
        End While
    End Sub

    ''' <summary>eRecept.tmp as the caller writes it: one registered HVLP, SMS notification by the practice, no IČZ.</summary>
    Private Function ERecept(ByVal app As AppRun) As String()
        ' Positions matter: the Theory overwrites by index, with 46 holding CZ042 (the
        ' prescriber's region), 72 the first drug's request form number and 78 the blue stripe
        ' flag "1". Index 32 is the patient's phone and 34 the SMS2 notification; validity runs
        ' from today to today + 14 days.
        Return {_s.QCert.SerialNumber, "Ing. Test", _s.SuklCert.SerialNumber, "SUKL", app.Soubor("Cise") & "/", app.Soubor("Data") & "/", "KartotekaI.mdb", "0", "1", "0",
            Now.ToString("dd.MM.yyyy"), Now.AddDays(14).ToString("dd.MM.yyyy"), "0", "", "", "0",
            "Testovací", "Jan", "15.03.1965", "Hlavní", "100", "", "", "Horní Město", "", "", "10000", "ID", "123456789", "1", "6503151234", "111",
            "777 000 111", "jan@firma.example", "SMS2", "", "", "M",
            "0f8fad5b-d9cb-469f-a165-70867728950e", "Ordinace", "", "57104274", "00000911485", "+420000000000", "lekar@firma.example", "001", "CZ042", "heslo", "MUDr. Testovací Josef",
            "", "", "", "", "", "", "", "", "",
            "1", "1-0-1", "A001", "A011", "0", "0010823", "N02AA03", "PALLADONE SR", "CPS PRO", "2MG", "POR", "10", "1", "", "", "2001",
            "", "0", "2", "", "1", "201704E", "Vzorsoft sro", "", "MUDr. Specifikace", "1", "1", "1", "1", "0", "60", "12"}
    End Function

    <Fact>
    Public Sub Send_Zalozit_Predpis_zalozi_recept_a_vytiskne_pruvodku()
        Dim app As New AppRun()
        ' The sample input stops at the check: its doctor's ID is a placeholder.
        app.Run("Send_Zalozit_Predpis", "1")
        ' The two-line answer is the check's name, then its message.
        Assert.Equal({"Kontrola_Naplneni_eReceptu", "Schází nebo chybná délka ID lékaře !"}, app.Answer())

        ' The same run copy, now with the test certificates' serials, is sent through ZVB6.
        app.Pis_Tmp("eRecept.tmp", ERecept(app))
        app.Run("ZVB6", "Send_Zalozit_Predpis")
        Dim a = app.Answer()
        ' NOERRORS, request id, document, five message fields, LP count, one ID_LP.
        Assert.Equal(10, a.Length)
        ' a(8) is the LP count and a(2) the document id the service stored.
        Assert.Equal({"NOERRORS", "1"}, {a(0), a(8)})
        Assert.True(Services.Cuer.Predpisy.ContainsKey(a(2)))
        ' The request id also appears among the message fields, at a(6).
        Assert.Equal(a(1), a(6))
        ' The file name is passed as the assertion message, so a failure names the missing file.
        Assert.All({"BarCode.jpg", "QRCode.jpg", "Pruvodka.pdf"}, Sub(f) Assert.True(File.Exists(app.Soubor("Temp/" & f)), f))
        Assert.Contains("TESTOVAC", Text_Pdf(app.Soubor("Temp/Pruvodka.pdf")))
        ' Notification SMS2: the practice's SMS carries the document id.
        Assert.Contains(Services.Sms.Zpravy, Function(z) z(0) = "777000111" AndAlso z(1).Contains(a(2)))
    End Sub

    ''' <summary>The check refuses, and nothing is sent: a blue stripe given other than as "1" without
    ''' the prescriber's region, a request form number of more than 7 digits (lines "index=value").</summary>
    <Theory>
    <InlineData("Předepisujete-li recept s modrým pruhem, je nutno zadat kraj předepisujícího lékaře !", "78=2", "46=")>
    <InlineData("Chybné číslo žádanky 1.léku (max 7 číslic bez mezery) !", "72=12345678")>
    Public Sub Send_Zalozit_Predpis_odmitne_chybny_vstup(ByVal chyba As String, ParamArray radky As String())
        Dim app As New AppRun()
        Dim vstup = ERecept(app)
        For Each r In radky
            ' "46=" splits into "46" and an empty string, which clears that field.
            vstup(CInt(r.Split("="c)(0))) = r.Split("="c)(1)
        Next
        app.Pis_Tmp("eRecept.tmp", vstup)
        ' The count is taken before the run and compared after it, so any prescription that
        ' reached the service fails the test.
        Dim pocet = Services.Cuer.Predpisy.Count
        app.Run("ZVB6", "Send_Zalozit_Predpis")
        Assert.Equal({"Kontrola_Naplneni_eReceptu", chyba}, app.Answer())
        Assert.Equal(pocet, Services.Cuer.Predpisy.Count)
    End Sub

    <Fact>
    Public Sub Test_ERCP_podepsany_ping()
        Dim app As New AppRun()
        app.Pis_Tmp("TestERcp.tmp", "uziv", "heslo", _s.QCert.SerialNumber, _s.SuklCert.SerialNumber, "201704E", "Vzorsoft sro")
        app.Run("ZVB6", "Test_ERCP", "1")
        Dim a = app.Answer()
        Assert.Equal(2, a.Length)
        Assert.Equal("NOERRORS", a(0))
        ' A date in d.m.yyyy form, two spaces, then the first digit of a time.
        Assert.Matches("^\d+\.\d+\.\d{4}  \d", a(1))
    End Sub

    <Fact>
    Public Sub Create_Pdf_from_Xml_tiskne_vzor_i_xml_volajiciho()
        Dim app As New AppRun()
        ' Without ZVB6 the job prints the sample and leaves Pruvodka.xml in Temp for the second
        ' run.
        app.Run("Create_Pdf_from_Xml")
        Assert.Equal({"NOERRORS"}, app.Answer())
        Assert.Contains("NOVÁK", Text_Pdf(app.Soubor("Temp/Pruvodka.pdf")))
        ' The QR code holds the plain ID and the date of validity; the ID printed beside it is grouped.
        Assert.Equal("https://epreskripce.cz/erp?i=PDMLRO79GXHE&d=20180426", Kod_Pdf(app.Soubor("Temp/Pruvodka.pdf")))
        Assert.Contains("PDML RO79 GXHE", Text_Pdf(app.Soubor("Temp/Pruvodka.pdf")))

        Dim xml = app.Soubor("Temp/Pruvodka.xml")
        ' Edits the XML left by the first run: a different surname and the QR flag off.
        File.WriteAllText(xml, File.ReadAllText(xml).Replace(">NOVÁK<", ">SVOBODA<").Replace("<AnoQrCode>true<", "<AnoQrCode>false<"))
        app.Run("ZVB6", "Create_Pdf_from_Xml")
        Assert.Equal({"NOERRORS"}, app.Answer())
        Assert.Contains("SVOBODA", Text_Pdf(app.Soubor("Temp/Pruvodka.pdf")))
        ' With the QR flag off, the decoded code carries only the bare prescription id.
        Assert.Equal("PDMLRO79GXHE", Kod_Pdf(app.Soubor("Temp/Pruvodka.pdf")))
    End Sub

    <Fact>
    Public Sub SendSms_from_TMP_odesle_zpravu_a_spatne_heslo_odmitne()
        Dim app As New AppRun()
        app.Pis_Tmp("SendSms.tmp", "MUDr. Test", "Jan Novák", "+420777000111", "Váš eRecept")
        app.Run("ZVB6", "SendSms_from_TMP")
        Assert.Equal({"NOERRORS"}, app.Answer())
        ' The body is prefixed with "Od: " and the sender, then CRLF.
        Assert.Equal({"+420777000111", "Od: MUDr. Test" & vbCrLf & "Váš eRecept"}, Services.Sms.Zpravy.Single())
        Assert.Contains("<err>0</err>", File.ReadAllText(app.Soubor("Temp/ResponseSms.xml")))

        ' With the gateway account's password changed, the gateway refuses the next send.
        Services.Sms.Ucty("YOUR_LOGIN") = "jine heslo"
        app.Run("ZVB6", "SendSms_from_TMP")
        Dim a = app.Answer()
        Assert.Equal("SendSms_from_TMP", a(0))
        Assert.Equal("SMS brána vrátila chybu 1", a(1))
        ' Still only the first message: the refused send added none.
        Assert.Single(Services.Sms.Zpravy)
    End Sub

    <Fact>
    Public Sub GynPrevenceSms_posle_pacientkam_a_zapise_odeslane()
        Dim app As New AppRun()
        ' The sample input names Data\KartotekaD.mdb (Medical 1) and Save\GynPSmsSouborSms.txt.
        Using cn = Databaze.Zaloz_Databazi(app.Soubor("Data/KartotekaD.mdb"), app.Soubor("Kartoteka.sql"))
            ' The rows carry AN, TEL and RC: A with a number, N with a number, and A with no
            ' number.
            For Each r In {({"A", "+420777000111", "6555011234"}), ({"N", "+420777000222", "7055011234"}), ({"A", "", "7555011234"})}
                Using cmd As New OleDbCommand("INSERT INTO GYNPREVENCESMSEMAILTEST (AN,TEL,RC,PRIJME,ICZ,ICP,UCT) VALUES (?,?,?,'Nováková','57104001','57104274','U1')", cn)
                    cmd.Parameters.AddRange(r.Select(Function(v) New OleDbParameter("?", v)).ToArray())
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Directory.CreateDirectory(app.Soubor("Save"))
        ' Encoding.Default matches how the job reads this text file.
        File.WriteAllText(app.Soubor("Save/GynPSmsSouborSms.txt"), "Pozvánka na preventivní prohlídku." & vbCrLf, Encoding.Default)
        app.Run("GynPrevenceSms")
        ' This job answers with no lines at all on success.
        Assert.Empty(app.Answer())
        Assert.Equal({"+420777000111", "Pozvánka na preventivní prohlídku."}, Services.Sms.Zpravy.Single())
        ' The sent row fills DATSMS_A, the one with no number DATSMS_N.
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & app.Soubor("Data/KartotekaD.mdb"))
            cn.Open()
            Dim t As New DataTable
            Dim da As New OleDbDataAdapter(New OleDbCommand("SELECT RC, DATSMS_A IS NULL, DATSMS_N IS NULL FROM ODESLANESMSEMAIL ORDER BY RC", cn))
            da.Fill(t)
            ' Each row is joined as RC, DATSMS_A IS NULL, DATSMS_N IS NULL. The N row 7055011234
            ' has no entry; the sent row has DATSMS_A set and the numberless row has DATSMS_N set.
            Assert.Equal({"6555011234 0 1", "7555011234 1 0"}, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        End Using
    End Sub

    <Fact>
    Public Sub FormSelCert_zapise_vybrany_certifikat()
        Dim app As New AppRun()
        ' One listed certificate, of an issuer of its own: Enter takes it.
        Dim cn = "Test FormSelCert " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim cert = Certifikaty.Pridej(cn)
        app.Nastav("IssuerNameTest", cn)
        Using p = app.Start("FormSelCert")
            Try
                ' Waits for the certificate window, pauses 2 s so it can list the certificates,
                ' then presses Return.
                Using x = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ""kvalifikovan"" sleep 2 key --window %1 Return") With {.UseShellExecute = False})
                    If Not x.WaitForExit(60000) Then x.Kill() : Assert.Fail("The window did not open.")
                End Using
                Assert.True(p.WaitForExit(60000))
            Finally
                If Not p.HasExited Then p.Kill()
                ' The certificate is removed even when the window never opened.
                Certifikaty.Odstran(cert)
            End Try
        End Using
        Dim sn = File.ReadAllLines(app.Soubor("Temp/EP_SerNum.sn"), Encoding.Default)
        ' The first three lines are the serial, then the common name twice.
        Assert.Equal({cert.SerialNumber, cn, cn}, sn.Take(3))
    End Sub

    Private Shared Function Text_Pdf(ByVal pdf As String) As String
        Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    ''' <summary>The text of the QR code or barcode on the PDF's first page, rendered at 300 dpi.</summary>
    Private Shared Function Kod_Pdf(ByVal pdf As String) As String
        ' -singlefile with the PDF path as output root writes pdf & ".png"; WaitForExit ensures
        ' the image exists before it is opened.
        Process.Start(New ProcessStartInfo("pdftoppm", "-r 300 -singlefile -png """ & pdf & """ """ & pdf & """") With {.UseShellExecute = False}).WaitForExit()
        Using obr As New Drawing.Bitmap(pdf & ".png")
            ' TryHarder spends more effort per image; when no code is found Decode returns
            ' Nothing, and ?. passes Nothing back.
            Return New ZXing.BarcodeReader With {.Options = New ZXing.Common.DecodingOptions With {.TryHarder = True}}.Decode(obr)?.Text
        End Using
    End Function
End Class
