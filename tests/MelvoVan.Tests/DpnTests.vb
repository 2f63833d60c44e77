Imports System.Diagnostics
Imports System.Runtime.InteropServices

''' <summary>
''' The sick-leave (DPN) jobs, run from the start as the caller does, against the DPN stand-in
''' started in this process. The queries answer from the submissions made through the jobs and
''' from the stand-in's register file.
''' </summary>
Public Class DpnTests

    ' The serial reads the same in either byte order.
    Private Const Serial As String = "5A1E1E5A"
    Private Const Icpe As String = "95222333"
    Private Const Rc As String = "6752121112"
    Private Shared ReadOnly Dnes As String = Today.ToString("dd.MM.yyyy")
    Private Shared ReadOnly Zitra As String = Today.AddDays(1).ToString("dd.MM.yyyy"), Pozitri As String = Today.AddDays(2).ToString("dd.MM.yyyy")
    Private Shared ReadOnly Cr As String = Icpe & Today.ToString("yyMMdd") & "0001"

    ''' <summary>Runs telo with the stand-in, its register file and the certificate of Serial in the store.</summary>
    Private Shared Sub Se_Sluzbou(ByVal telo As Action(Of AppRun))
        Dim app As New AppRun()
        ' Each register line is keyed by Rc and a letter in field 2. The P line holds title, names
        ' and birth date, the A line the permanent address, and the Z line the employment and the
        ' employer's seat.
        File.WriteAllLines(app.Soubor("DpnRegistr.txt"), {
            Rc & ";P;Natálie;Vyletělová;Ing.;;12.02.1967",
            Rc & ";A;Na Ohradě;4980;123A;;;;Strakonice;38601;CZ;Česká republika;TRVALY",
            Rc & ";Z;01.01.2010;;Elektromechanik;Z1;47782234;Krušnohorské strojírny a.s.;1234;Komenského;1234;111A;;Komořany;;Most;43411;CZ;Česká republika;SIDLO"})
        ' The certificate is in the store before the service starts. Finally stops the service and
        ' removes the certificate even when telo fails, so each test starts with an empty store
        ' and submission numbers counting again from 1.
        Dim cert = Certifikaty.Pridej("MUDr. Test DPN", Serial)
        Services.DpnSluzby.Start(app.Soubor("DpnRegistr.txt"))
        Try
            telo(app)
        Finally
            Services.DpnSluzby.Zastav()
            Certifikaty.Odstran(cert)
        End Try
    End Sub

    ''' <summary>Header lines 1-21 of DpnPripravPodani.tmp (part dil, doctor icpe) and the patient's 22-27.</summary>
    Private Shared Function Hlavicka(ByVal dil As Integer, ByVal icpe As String, ByVal cisloRozh As String, ByVal sn As String) As String()
        Return {dil.ToString(), "", "", sn, "", "1.16.0", "", "Test;Dpn;1.0", icpe, "MUDr. Jana Vzorová", "Ordinace Vzorová", "12345678",
                "", "", "", "", "", "557", "101", cisloRozh, "0", "Natálie", "Vyletělová", "", Rc, "", ""}
    End Function

    ''' <summary>The 187 lines of DpnPripravPodani.tmp for parts 1, 3, 4, 5: what to print (CoTiskDokl) and how (TiskS).</summary>
    Private Shared Function Podani(ByVal dil As Integer, ByVal coTisk As String, Optional ByVal icpe As String = Icpe, Optional ByVal cisloRozh As String = Nothing, Optional ByVal sn As String = Serial) As String()
        Dim r = Enumerable.Repeat("", 187).ToArray()
        Dim nastav = Sub(od As Integer, hodnoty As String()) hodnoty.CopyTo(r, od - 1)
        Dim lekar = {"Ordinace Vzorová", "12345678", "", icpe, "MUDr. Jana Vzorová"}
        ' If falls back to Cr when cisloRozh is Nothing, so only a foreign case needs its own
        ' number.
        nastav(1, Hlavicka(dil, icpe, If(cisloRozh, Cr), sn))
        ' The employer's address has no orientation number.
        nastav(28, {"Na Ohradě", "4980", "123A", "Strakonice", "přízemí", "38601", "CZ", "", "Krušnohorské strojírny a.s.", "", "Elektromechanik",
                    "Komenského", "1234", "", "Komořany", "", "43411", "CZ"})
        Select Case dil
            ' The blocks have no gaps: header 1-27, address block 28-45 (18 values), part 1 with
            ' 12 values on 46-57 carrying diagnosis J11, part 3 with 20 on 70-89, part 4 with 8 on
            ' 90-97, part 5 with 16 on 98-113.
            Case 1 : nastav(46, {Dnes, Dnes, "J11"}.Concat(lekar).Concat({"NEM", "0", "0", "0"}).ToArray())
            Case 3 : nastav(70, {Dnes, Dnes, "M232"}.Concat(lekar).Concat({"NEM", "0", "0", "0", Dnes, Dnes, "M232"}).Concat(lekar).ToArray())
            Case 4 : nastav(90, {Dnes, Dnes}.Concat(lekar).Concat({Dnes}).ToArray())
            Case 5 : nastav(98, lekar.Concat({"", "", "", "", "", "", "", "", "", Dnes, "J20"}).ToArray())
        End Select
        nastav(183, {coTisk, "1", "PDF", "0", "0"})
        Return r
    End Function

    ''' <summary>DpnPripravPodani.tmp of the patient's requests 11-14 with one attachment from Temp.</summary>
    Private Shared Function Zadost(ByVal app As AppRun, ByVal dil As Integer) As String()
        ' The 27 header lines are followed by 25 request lines: doctor, today and the reason, and
        ' one attachment given as a folder with a trailing slash, MIME type and file name. Then
        ' come dates from today to the day after tomorrow and an address, 52 lines in all.
        Dim r = Hlavicka(dil, Icpe, Cr, Serial).ToList()
        r.AddRange({"", "", "", Icpe, "MUDr. Jana Vzorová", Dnes, "Přišel později.", "1", "2", "Jiný doklad", app.Soubor("Temp") & "/", "text/plain", "priloha.txt",
                    Dnes, Zitra, Pozitri, Dnes, Zitra, "Komenského", "1234", "111A", "Komořany", "", "43411", "CZ"})
        Return r.ToArray()
    End Function

    ''' <summary>The 12 header lines that the query inputs share (certificate serial on line 2).</summary>
    Private Shared Function Dotaz(ParamArray dalsi As String()) As String()
        Return {"", Serial, "1.16.0", "", "Test;Dpn;1.0", Icpe, "MUDr. Jana Vzorová", "Ordinace Vzorová", "12345678", "", "", ""}.Concat(dalsi).ToArray()
    End Function

    Private Shared Sub Odesli(ByVal app As AppRun, ByVal radky As String(), Optional ByVal uloha As String = "Dpn_PripravPodani")
        ' Each call overwrites the input and reruns the job, so the answer that can be checked
        ' afterwards is that of the last call only.
        app.Pis_Tmp("DpnPripravPodani.tmp", radky)
        app.Run("ZVB6", uloha)
    End Sub

    ''' <summary>NOERRORS, WASSEND, time, the service's notice, IdPodani, JEČ, answer and request ids.</summary>
    Private Shared Sub Prijato(ByVal app As AppRun, ByVal typ As String, ByVal idPodani As String)
        ' The answer must have exactly 8 lines. a(2), the time, is not checked. a(3) must open
        ' with the type and today's case number, and a(4) is the service's submission number,
        ' counting from 1 in each test.
        Dim a = app.Answer()
        Assert.Equal({"NOERRORS", "WASSEND"}, a.Take(2))
        Assert.StartsWith("Podání " & typ & " k rozhodnutí " & Cr & " bylo přijato", a(3))
        Assert.Equal(idPodani, a(4))
        Assert.Equal(8, a.Length)
    End Sub

#Region "Window of FormPdfView"
    ''' <summary>
    ''' Matches Xlib's client message event on a 64-bit system: each Integer is padded to 8 bytes
    ''' before an IntPtr, and the Rezerva fields bring the size to 192 bytes, the size of the XEvent
    ''' union that XSendEvent reads.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure XClientMessageEvent
        Public Typ As Integer
        Public Serial As IntPtr
        Public SendEvent As Integer
        Public Display, Window, MessageType As IntPtr
        Public Format As Integer
        Public L0, L1, L2, L3, L4, Rezerva0, Rezerva1, Rezerva2, Rezerva3, Rezerva4, Rezerva5, Rezerva6, Rezerva7, Rezerva8, Rezerva9, Rezerva10, Rezerva11 As IntPtr
    End Structure
    ''' <summary>
    ''' XOpenDisplay with a null name opens the server named by DISPLAY, the same server the job's
    ''' windows are on.
    ''' </summary>
    <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(ByVal jmeno As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XInternAtom(ByVal d As IntPtr, ByVal jmeno As String, ByVal jenExistujici As Boolean) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XSendEvent(ByVal d As IntPtr, ByVal w As IntPtr, ByVal sirit As Boolean, ByVal maska As IntPtr, ByRef udalost As XClientMessageEvent) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(ByVal d As IntPtr) As Integer
    End Function

    ''' <summary>Runs the job, waits for the viewer window titled nazev and closes it as a window manager does.</summary>
    Private Shared Sub Run_s_oknem(ByVal app As AppRun, ByVal nazev As String, ParamArray args As String())
        Using p = app.Start(args)
            Try
                ' With --sync, xdotool waits until a window whose title holds nazev appears and
                ' prints its id in decimal; the first output line is parsed as that id.
                Dim psi As New ProcessStartInfo("xdotool", "search --sync --name """ & nazev & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Dim okno As Long
                Using x = Process.Start(psi)
                    If Not x.WaitForExit(60000) Then x.Kill() : Assert.Fail("The viewer window did not open.")
                    okno = Long.Parse(x.StandardOutput.ReadLine())
                End Using
                ' As a user would: only once the window has been shown.
                Threading.Thread.Sleep(1500)
                Dim d = XOpenDisplay(IntPtr.Zero)
                ' A format-32 client message of type WM_PROTOCOLS with WM_DELETE_WINDOW in L0 is
                ' what a window manager sends when the user closes a window, so the form closes as
                ' it would from its close button.
                Dim u As New XClientMessageEvent With {.Typ = 33, .Window = New IntPtr(okno), .Format = 32,
                    .MessageType = XInternAtom(d, "WM_PROTOCOLS", False), .L0 = XInternAtom(d, "WM_DELETE_WINDOW", False)}
                ' With propagation off and an empty event mask, the event goes to the client that
                ' created the window, which is the job itself.
                XSendEvent(d, u.Window, False, IntPtr.Zero, u)
                ' XCloseDisplay flushes the queued request; without it the event could stay in the
                ' client's buffer.
                XCloseDisplay(d)
                ' Closing the viewer must end the job within 60 s, and Finally kills it otherwise
                ' so it cannot outlive the test.
                Assert.True(p.WaitForExit(60000))
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    Private Shared Function Text_Pdf(ByVal pdf As String) As String
        ' The "-" argument makes pdftotext write the text to standard output.
        Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function
#End Region

    <Fact>
    Public Sub Dpn_TestService_odpovi_casem_prijeti()
        Se_Sluzbou(Sub(app)
                       app.Pis_Tmp("TestDpn.tmp", "", "", Serial, "", "1.16.0", "", "Test;Dpn;1.0", Icpe, "", "Ordinace Vzorová", "12345678", "", "", "", "", "")
                       app.Run("ZVB6", "Dpn_TestService")
                       Assert.Equal(2, app.Answer().Length)
                       Assert.Equal(Today, Date.ParseExact(app.Answer()(1), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture).Date)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DpnVytvorIcpe_zaregistruje_pracoviste()
        Se_Sluzbou(Sub(app)
                       app.Pis_Tmp("DpnVytvorIcpe.tmp", {"", "", Serial, "", "1.16.0", "", "", Icpe, "MUDr. Jana Vzorová", "Ordinace Vzorová", "12345678", "95222000",
                                   "", "", "", "", "12345678", "95222000", "Ordinace", "MUDr. Jana Vzorová", "557", "01.12.2026", "", "1", "100", "", "Dlouhá", "Most", "43401", "CZ"})
                       app.Run("ZVB6", "DpnVytvorIcpe")
                       Dim a = app.Answer()
                       Assert.Equal({"NOERRORS", Icpe}, {a(0), a(2)})
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_PripravPodani_odesle_dily_1_4_5_3()
        Se_Sluzbou(Sub(app)
                       ' Submissions in one run are numbered in order, so ids 1 to 4 show that
                       ' each part was accepted in turn, with the case opened by part 1 and ended
                       ' last by part 3.
                       Odesli(app, Podani(1, "0"))
                       Prijato(app, "RDPN1", "1")
                       Odesli(app, Podani(4, "0"))
                       Prijato(app, "PTDPN", "2")
                       Odesli(app, Podani(5, "0"))
                       Prijato(app, "HOL", "3")
                       Odesli(app, Podani(3, "0"))
                       Prijato(app, "RDPN3", "4")
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_PripravPodani_tiskne_rdpn2_a_ptdpn()
        Se_Sluzbou(Sub(app)
                       ' The sample input of part 1 (doctor's certificate 6D85DC19 of Hlavicka_Dpn) only prints
                       ' (CoTiskDokl 1) and shows the PDF in the viewer.
                       Dim vzor = Certifikaty.Pridej("MUDr. Jana Vzorová", "6D85DC19")
                       ' Finally removes the sample certificate right after the viewer closes,
                       ' before any check, even if the window never opened.
                       Try
                           ' Without ZVB6 and without an input file, the job prints its own sample
                           ' part 1 and shows it in a window whose title holds Rdpn2.pdf.
                           Run_s_oknem(app, "Rdpn2.pdf", "Dpn_PripravPodani", "1")
                       Finally
                           Certifikaty.Odstran(vzor)
                       End Try
                       Assert.Equal({"NOERRORS", "ONLYPRINT"}, app.Answer())
                       Assert.Contains("Vyletělová", Text_Pdf(app.Soubor("Temp/Rdpn2.pdf")))
                       Assert.Equal({"NOERRORS"}, File.ReadAllLines(app.Soubor("Temp/Tisk.tmp")))

                       ' CoTiskDokl 2 sends and then prints; 4 prints the confirmation of duration.
                       File.Delete(app.Soubor("Temp/Rdpn2.pdf"))
                       app.Pis_Tmp("DpnPripravPodani.tmp", Podani(1, "2"))
                       Run_s_oknem(app, "Rdpn2.pdf", "ZVB6", "Dpn_PripravPodani")
                       Prijato(app, "RDPN1", "1")
                       ' Rdpn2.pdf was deleted before this run, so finding Cr in it shows the
                       ' print came from the part 1 just sent and not from the sample.
                       Assert.Contains(Cr, Text_Pdf(app.Soubor("Temp/Rdpn2.pdf")))
                       app.Pis_Tmp("DpnPripravPodani.tmp", Podani(4, "4"))
                       Run_s_oknem(app, "Ptdpn.pdf", "ZVB6", "Dpn_PripravPodani")
                       Assert.Equal({"NOERRORS", "ONLYPRINT"}, app.Answer())
                       Assert.Contains("Vyletělová", Text_Pdf(app.Soubor("Temp/Ptdpn.pdf")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_PripravPodaniZol_odesle_zadosti_pacienta()
        Se_Sluzbou(Sub(app)
                       File.WriteAllText(app.Soubor("Temp/priloha.txt"), "Zpráva lékaře")
                       Odesli(app, Podani(1, "0"))
                       ' Part 1 comes first so the requests have a case. Their ids then run from 2
                       ' to 5 after its 1, and dil - 11 picks each request's type, for example dil
                       ' 13 gives ZUSPVY and id 4.
                       For Each dil In {11, 12, 13, 14}
                           Odesli(app, Zadost(app, dil), "Dpn_PripravPodaniZol")
                           Prijato(app, {"ZOLUSU", "ZOLUSOU", "ZUSPVY", "ZPNPUS"}(dil - 11), (dil - 9).ToString())
                           Assert.EndsWith("čeká na zpracování.", app.Answer()(3))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_PripravPodani_odmitne_druhe_rdpn1_pripadu()
        Se_Sluzbou(Sub(app)
                       Odesli(app, Podani(1, "0"))
                       Odesli(app, Podani(1, "0"))
                       Dim chyba = "Případ " & Cr & " již existuje."
                       ' The second part 1 of the same case is refused. Its answer replaces the
                       ' first one and names the job, then gives two error codes, each followed by
                       ' the same message.
                       Assert.Equal({"Send_Dpn_PripravPodani", "NEVALIDNI_DATA", chyba, "CHYBI_UDAJ", chyba}, app.Answer())
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_PripravPodani_certifikat_mimo_ulozisko()
        Se_Sluzbou(Sub(app)
                       ' The serial matches no certificate in the store, so the answer opens with
                       ' the job's error name and names the serial on its second line.
                       Odesli(app, Podani(1, "0", sn:="0F0F0F0F01"))
                       Assert.Equal("Send_Dpn_PripravPodani", app.Answer()(0))
                       Assert.Contains("0F0F0F0F01", app.Answer()(1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_VratPodani_dle_icpe_pripadu_rc_a_detail()
        Se_Sluzbou(Sub(app)
                       File.WriteAllText(app.Soubor("Temp/priloha.txt"), "Zpráva lékaře")
                       Odesli(app, Podani(1, "0"))
                       Odesli(app, Zadost(app, 11), "Dpn_PripravPodaniZol")
                       For Each typ In {"1", "2", "3"}
                           ' Types 1-3 get the same input with IČPE, case number and Rc all
                           ' filled. Each must find both submissions, the RDPN1 and the ZOLUSU
                           ' request, and report the request as PRIJATO.
                           app.Pis_Tmp("DpnVratPodani.tmp", {typ, Serial, "1.16.0", "", "Test;Dpn;1.0", Icpe, Cr, Rc, "", "Ordinace Vzorová", "12345678", "0",
                                       "1", "1", "1", "1", "1", "1", "1", "1", "1", "100", "8", "1", "0", "0", "0", "0", "0", "0"})
                           app.Run("ZVB6", "Dpn_VratPodani")
                           Dim a = app.Answer()
                           Assert.Equal({"NOERRORS", "2", "1", "RDPN1", Cr, Rc}, a.Take(6))
                           Assert.Equal({"2", "ZOLUSU", "PRIJATO"}, {a(12), a(13), a(18)})
                       Next
                       app.Pis_Tmp("DpnVratPodani.tmp", "4", Serial, "1.16.0", "", "Test;Dpn;1.0", Icpe, "", "", "2", "Ordinace Vzorová", "12345678")
                       app.Run("ZVB6", "Dpn_VratPodani")
                       ' The second line: the IČPE is not in the stand-in's register (0).
                       Assert.Equal({"NOERRORS", "0", Dnes, "ZOLUSU", "557", "101", Cr}, app.Answer().Take(7))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DpnVratPripady_vlastni_a_cizi_pripady()
        Se_Sluzbou(Sub(app)
                       ' The foreign case has another IČPE but the same Rc from Hlavicka, so the
                       ' queries by Rc see both cases and must split them into own and foreign.
                       Dim ciziIcpe = "95111222", ciziCr = ciziIcpe & Today.ToString("yyMMdd") & "0001"
                       Odesli(app, Podani(1, "0"))
                       Odesli(app, Podani(1, "0", ciziIcpe, ciziCr))
                       Dim pripad = Function(uloha As String, tmp As String, radky As String()) As String()
                                        app.Pis_Tmp(tmp, radky)
                                        app.Run("ZVB6", uloha)
                                        Return app.Answer()
                                    End Function
                       Assert.Equal({"NOERRORS", "1", Cr, Icpe}, pripad("DpnVratPripadyDleIcpe", "DpnVratPripadyDleIcpe.tmp", Dotaz("0", "1", "10", "8", "0")).Take(4))
                       Assert.Equal({"NOERRORS", "1", Cr, Icpe}, pripad("DpnVratPripadyDleRc", "DpnVratPripadyDleRc.tmp", Dotaz("0", Rc, "1", "10", "8", "0")).Take(4))
                       ' The foreign-case query reads the same input file name as the own-case
                       ' query above.
                       Assert.Equal({"NOERRORS", "1", ciziCr, ciziIcpe}, pripad("DpnVratCiziPripadyDleRc", "DpnVratPripadyDleRc.tmp", Dotaz("0", Rc, "1", "10", "8", "0")).Take(4))
                       Dim dleCr = Function(c As String) Dotaz().Take(6).Concat({c}).Concat(Dotaz().Skip(6)).Concat({"0"}).ToArray()
                       Assert.Equal({"NOERRORS", "1", Cr, Icpe}, pripad("DpnVratPripadDleCislaRozhodnuti", "DpnVratPripadDleCr.tmp", dleCr(Cr)).Take(4))
                       Assert.Equal({"NOERRORS", "1", ciziCr, ciziIcpe}, pripad("DpnVratCiziPripadDleCislaRozhodnuti", "DpnVratPripadDleCr.tmp", dleCr(ciziCr)).Take(4))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DpnVratPripadDleCislaRozhodnuti_nenajde_neznamy_pripad()
        Se_Sluzbou(Sub(app)
                       ' No submission comes before the query, so the case is unknown. The answer
                       ' is the job name with _CSSZ, NENALEZENO and the message.
                       app.Pis_Tmp("DpnVratPripadDleCr.tmp", Dotaz().Take(6).Concat({Cr}).Concat(Dotaz().Skip(6)).Concat({"0"}).ToArray())
                       app.Run("ZVB6", "DpnVratPripadDleCislaRozhodnuti")
                       Assert.Equal({"DpnVratPripadDleCislaRozhodnuti_CSSZ", "NENALEZENO", "Případ " & Cr & " nebyl nalezen."}, app.Answer())
                   End Sub)
    End Sub

    <Fact>
    Public Sub Dpn_VratNeukoncene_a_Dpn_VratDetailPripadu()
        Se_Sluzbou(Sub(app)
                       ' No case yet: DPN_NENALEZENA.
                       app.Pis_Tmp("DpnVratNeukoncene.tmp", "2", Serial, "1.16.0", "", "Test;Dpn;1.0", Icpe, "", Rc, "Ordinace Vzorová", "12345678")
                       app.Run("ZVB6", "Dpn_VratNeukoncene")
                       Assert.Equal({"Dpn_VratNeukonceneDleRc", "VS_NODPN"}, app.Answer())
                       Odesli(app, Podani(1, "0"))
                       For Each typ In {"1", "2"}
                           app.Pis_Tmp("DpnVratNeukoncene.tmp", typ, Serial, "1.16.0", "", "Test;Dpn;1.0", Icpe, If(typ = "1", Cr, ""), If(typ = "2", Rc, ""), "Ordinace Vzorová", "12345678")
                           app.Run("ZVB6", "Dpn_VratNeukoncene")
                           Assert.Equal({"NOERRORS", "1", Cr, "1", "1", "Natálie", "Vyletělová"}, app.Answer().Take(7))
                       Next
                       app.Pis_Tmp("DpnVratDetailPripadu.tmp", Dotaz(Cr))
                       app.Run("ZVB6", "Dpn_VratDetailPripadu")
                       Assert.Equal({"NOERRORS", Cr, "557"}, app.Answer().Take(3))
                       Assert.Contains("J11", app.Answer())
                       ' Once ended by part 3 the case is no longer among the unfinished ones: NEUKONCENA_DPN_NENALEZENA.
                       Odesli(app, Podani(3, "0"))
                       ' No new input is written, so the run reuses the last
                       ' DpnVratNeukoncene.tmp, the type 2 query by Rc; that is why the answer
                       ' names the DleRc job.
                       app.Run("ZVB6", "Dpn_VratNeukoncene")
                       Assert.Equal({"Dpn_VratNeukonceneDleRc", "VS_NORDPN3"}, app.Answer())
                   End Sub)
    End Sub

    <Fact>
    Public Sub DpnVratAdrZamPojistence_z_registru()
        Se_Sluzbou(Sub(app)
                       ' The input has 17 lines, with the serial on 3 and Rc on 17. Birth date,
                       ' names and title come from the register's P line, and the city and
                       ' employer come from its A and Z lines.
                       app.Pis_Tmp("DpnVratAdrZamPojistence.tmp", "", "", Serial, "", "1.16.0", "", "Test;Dpn;1.0", Icpe, "MUDr. Jana Vzorová", "Ordinace Vzorová", "12345678", "95222000", "", "", "", "", Rc)
                       app.Run("ZVB6", "DpnVratAdrZamPojistence")
                       Dim a = app.Answer()
                       Assert.Equal({"NOERRORS", "12.02.1967", Rc, "Natálie", "Vyletělová", "Ing."}, a.Take(6))
                       Assert.Contains("Strakonice", a)
                       Assert.Contains("Krušnohorské strojírny a.s.", a)
                   End Sub)
    End Sub

End Class
