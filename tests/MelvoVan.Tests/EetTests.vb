Imports System.Diagnostics
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' The EET receipt jobs from the start against the EET stand-in, with a certificate of the samples'
''' serial in Mono's store; the receipt goes to the stand-in printer (CUPS-PDF).
''' </summary>
Public Class EetTests
    Implements IClassFixture(Of EetTests.Sluzba)

    ''' <summary>
    ''' One instance is shared by every test in the class through IClassFixture and disposed after
    ''' the last one, so the service and the certificate stay up across all the tests instead of
    ''' being rebuilt per test.
    ''' </summary>
    Public Class Sluzba
        Implements IDisposable
        ''' <summary>
        ''' A field initializer runs before the constructor body, so the certificate is in the store
        ''' before the service starts; its second argument equals the first line Uctenka writes.
        ''' </summary>
        Public ReadOnly Cert As X509Certificate2 = Certifikaty.Pridej("CZ00000019", "00A0A7BAFD")

        Public Sub New()
            Services.Eet.Start(Nothing)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Services.Eet.Zastav()
            ' Undoes setup in reverse: the service is stopped first, then the certificate instance
            ' held in Cert is removed.
            Certifikaty.Odstran(Cert)
        End Sub
    End Class

    ''' <summary>
    ''' The parameter exists only so xUnit supplies the fixture; nothing is kept from it.
    ''' </summary>
    Public Sub New(ByVal s As Sluzba)
    End Sub

    ''' <summary>
    ''' EET.tmp: serial, supplier (8), customer (9), header (2), sale (21), two items (1 + 2 x 6),
    ''' print parameters (6: printer PDF, two receipts a sheet, two copies), answer (4).
    ''' </summary>
    Private Shared Function Uctenka(ByVal coTiskDokl As String, ByVal dicPopl As String, Optional ByVal bkp As String = "", Optional ByVal fik As String = "") As String()
        ' The job reads the lines by position, so adding or dropping one element shifts every
        ' later field. Count: 27 literals, 13 zeros and "0", "2" give 42; two items of 6 give 54;
        ' print parameters 60; answer 64. The two item prices 200,00 + 150,00 make the 350,00
        ' total, and the sale is dated today.
        Return {"00A0A7BAFD", "MUDr. Eva Dlouhá", "12345678", "", "Lipová", "12", "Plzeň", "30100", "MUDr. Eva Dlouhá",
                "7001010005", "Novák", "Petr", "Ing.", "Dubová", "7", "Plzeň", "30100", "111", "1", "0",
                dicPopl, "", "11", "K1", "2026/77", Now.ToString("dd.MM.yyyy"), "350,00"}.
            Concat(Enumerable.Repeat("0,00", 13)).Concat({"0", "2",
                "Výpis ze zdravotní dokumentace", "200,00", "0,00", "0", "1", "200,00",
                "Potvrzení pro řidiče", "150,00", "0,00", "0", "1", "150,00",
                coTiskDokl, "2", "PDF", "1", "2", "2", "15.12.2026 10:00:00", "", bkp, fik}).ToArray()
    End Function

    <Fact>
    Public Sub Send_EET_zaeviduje_trzbu_a_vytiskne_kopie()
        Dim app As New AppRun()
        ' The PDFs present before the run, so Nove_Pdf picks out only the one this job prints.
        Dim pred = AppRun.Pdfs()
        app.Pis_Tmp("EET.tmp", Uctenka("2", "CZ00000019"))
        ' With ZVB6 the job takes the EET.tmp written just above rather than its own sample.
        app.Run("ZVB6", "Send_EET")
        Dim a = app.Answer()
        ' Result, WASSEND, uuid, received, rejected, BKP, FIK, warning code and text, error code and text.
        Assert.Equal(11, a.Length)
        Assert.Equal({"NOERRORS", "WASSEND"}, a.Take(2))
        ' a(5) is the BKP: five groups of eight uppercase hex digits joined by hyphens, the same
        ' shape as the BKP passed in the print-only test.
        Assert.Matches("^([0-9A-F]{8}-){4}[0-9A-F]{8}$", a(5))
        Assert.NotEmpty(a(6))
        Dim text = AppRun.Nove_Pdf(pred, 1).Single()
        Assert.Contains(a(6), text)
        ' The print parameters ask for two copies; the extracted text must hold exactly two
        ' form-feed characters (ChrW(12)).
        Assert.Equal(2, text.Count(Function(c) c = ChrW(12)))
    End Sub

    <Fact>
    Public Sub Send_EET_vzor_ukaze_nahled_a_tiskne_z_nej()
        Dim app As New AppRun()
        Dim pred = AppRun.Pdfs()
        ' Started without ZVB6 or EET.tmp, so the job uses its own sample and opens a print
        ' preview.
        Using p = app.Start("Send_EET")
            Try
                ' xdotool waits (--sync) for a window whose name matches ^&Tisk$ and clicks inside
                ' it at 10,10; if it has not finished within 60 s it is killed and the test fails.
                Using x = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ""^&Tisk$"" mousemove --window %1 10 10 click 1") With {.UseShellExecute = False})
                    If Not x.WaitForExit(60000) Then x.Kill() : Assert.Fail("The preview did not open.")
                End Using
                Assert.True(p.WaitForExit(60000))
            Finally
                ' Kills a job that is still running so it does not outlive the test.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        Dim a = app.Answer()
        Assert.Equal("NOERRORS", a(0))
        Assert.Contains(a(6), AppRun.Nove_Pdf(pred, 1).Single())
    End Sub

    <Fact>
    Public Sub Send_EET_odmitnuta_trzba_vrati_chybu_a_netiskne()
        Dim app As New AppRun()
        app.Pis_Tmp("EET.tmp", Uctenka("2", "CZ12"))
        app.Run("ZVB6", "Send_EET")
        Dim a = app.Answer()
        Assert.Equal({"CHYBA", "WASSEND"}, a.Take(2))
        ' Picks FIK (a(6)) and then error code and text (a(9), a(10)): the FIK stays empty and
        ' code 6 reports the malformed CZ12.
        Assert.Equal({"", "6", "DIČ poplatníka má chybnou strukturu."}, a.Skip(6).Take(1).Concat(a.Skip(9)))
        ' No Tisk.tmp in Temp shows that nothing was handed on for printing.
        Assert.False(File.Exists(app.Soubor("Temp/Tisk.tmp")))
    End Sub

    <Fact>
    Public Sub Send_EET_jen_tisk_s_fik_a_bkp_ze_souboru()
        Dim app As New AppRun()
        Dim pred = AppRun.Pdfs()
        ' Print mode "3" with a BKP and a FIK already filled in; the job answers ONLYPRINT with
        ' just two lines and prints those codes unchanged.
        app.Pis_Tmp("EET.tmp", Uctenka("3", "CZ00000019", "0A1B2C3D-4E5F6071-8293A4B5-C6D7E8F9-0A1B2C3D", "8f0b2a4e-1c3d-4e5f-8a9b-0c1d2e3f4a5b-7c"))
        app.Run("ZVB6", "Send_EET")
        Assert.Equal({"NOERRORS", "ONLYPRINT"}, app.Answer())
        Dim text = AppRun.Nove_Pdf(pred, 1).Single()
        Assert.Contains("8f0b2a4e-1c3d-4e5f-8a9b-0c1d2e3f4a5b-7c", text)
        Assert.Contains("0A1B2C3D-4E5F6071-8293A4B5-C6D7E8F9-0A1B2C3D", text)
    End Sub

    <Fact>
    Public Sub Test_EET_overi_spojeni()
        Dim app As New AppRun()
        app.Run("Test_EET")
        Dim a = app.Answer()
        Assert.Equal({"CHYBA", "WASSEND"}, a.Take(2))
        ' Skip(9) leaves the last two lines, code "0" and the service's text for a
        ' verification-mode message; the result line is CHYBA even so.
        Assert.Equal({"0", "Datovou zprávu evidované tržby v ověřovacím módu se podařilo zpracovat."}, a.Skip(9))
    End Sub
End Class
