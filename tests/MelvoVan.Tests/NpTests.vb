Imports System.Diagnostics
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' The sickness-insurance (NP) jobs from the start against the NP stand-in, with a certificate of
''' the sample serial (Hlavicka_Dpn) in Mono's store; inputs as the caller writes them (ZVB6) or the
''' job's own samples.
''' </summary>
Public Class NpTests
    Implements IClassFixture(Of NpTests.Sluzba)

    Public Class Sluzba
        Implements IDisposable
        Public ReadOnly Cert As X509Certificate2 = Certifikaty.Pridej("MUDr. Test NP", "6D85DC19")

        Public Sub New()
            Services.Np.Start(Nothing)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Services.Np.Zastav()
            Certifikaty.Odstran(Cert)
        End Sub
    End Class

    Public Sub New(ByVal s As Sluzba)
    End Sub

    ''' <summary>A copy of the build whose connectivity check asks the NP stand-in.</summary>
    Private Shared Function NovaApp() As AppRun
        Dim app As New AppRun()
        app.Nastav("ConnectionCheck", "http://127.0.0.1:18110/")
        Return app
    End Function

    ''' <summary>Part 1 (RPOP1): 18 header lines, 7 of the patient, 4 of the part, note, 5 print parameters (send only).</summary>
    Private Shared Function Rpop1(ByVal cisloRozh As String, ByVal datOd As String) As String()
        Return {"1", "6D85DC19", "1.16.0", "Test;NP", "95222333", "MUDr. Jana Vzorová", "Ordinace Vzorová", "12345678", "95222000",
                "1234567890", "", "abc1234", "557", "557 - Most", "", cisloRozh, "0", "14.12.2026",
                "Jana", "Testová", "", "6752121112", "1.1.1960", "700000000", "jana.testova@mail.example",
                "1", "3", datOd, "20.12.2026", "Poznámka", "0", "2", "PDF", "0", "1"}
    End Function

    ''' <summary>NpVratPodani.tmp: service, header, IdPodani, decision, RC, 8 + 4 flags.</summary>
    Private Shared Function Dotaz(ByVal typ As String, ByVal idPodani As String, ByVal cisloRozh As String) As String()
        Return {typ, "6D85DC19", "1.16.0", "Test;NP", "95222333", "Ordinace Vzorová", "12345678", idPodani, cisloRozh, ""}.
            Concat(Enumerable.Repeat("0", 12)).ToArray()
    End Function

    <Fact>
    Public Sub Np_PripravPodani_posle_vzory_vsech_dilu_s_pdf_a_citacem_rozhodnuti()
        Dim app = NovaApp()
        ' Drive D: of the counter D:\CisloRozhNp.txt is a folder under the working directory; Mono's
        ' File.Exists looks for the name with the backslash, so that name points at the file.
        Directory.CreateDirectory(app.Soubor("D:"))
        Process.Start(New ProcessStartInfo("ln", "-s D:/CisloRozhNp.txt ""D:\CisloRozhNp.txt""") With {.WorkingDirectory = app.Dir, .UseShellExecute = False}).WaitForExit()
        Dim pdf = {"Rpop1", "Rpop2", "PtNp", "HolNp", "Rpdp1", "Rpdp2", "Pdp", "Phdzd"}
        For dil = 1 To 8
            app.Run("Np_PripravPodani", dil.ToString())
            Dim a = app.Answer()
            Assert.True(a.Length = 8 AndAlso a(0) = "NOERRORS" AndAlso a(1) = "WASSEND", dil & ": " & String.Join("|", a))
            Assert.True(File.Exists(app.Soubor("Temp/" & pdf(dil - 1) & ".pdf")), pdf(dil - 1))
        Next
        ' Parts 1, 5, 7 and 8 number their decisions from the counter: 001 ... 004.
        Assert.EndsWith("95222333" & Now.ToString("yyMMdd") & "004T bylo přijato.", app.Answer()(3))
        Assert.Equal("004", File.ReadAllText(app.Soubor("D:/CisloRozhNp.txt")).Trim(ChrW(&HFEFF), ControlChars.Cr, ControlChars.Lf))
    End Sub

    <Fact>
    Public Sub Np_PripravPodani_odmitnute_podani_vrati_chyby_sluzby()
        Dim app = NovaApp()
        ' A date the job cannot read is left out of the request; the service misses DatumOd.
        app.Pis_Tmp("NpPripravPodani.tmp", Rpop1("95222333261214901N", "14.13.2026"))
        app.Run("ZVB6", "Np_PripravPodani")
        Dim a = app.Answer()
        Assert.Equal("Send_Np_PripravPodani", a(0))
        Assert.Contains("Chybí DatumOd.", a)
    End Sub

    <Fact>
    Public Sub Np_VratPodani_vrati_detail_podani_a_pripadu()
        Dim app = NovaApp()
        app.Pis_Tmp("NpPripravPodani.tmp", Rpop1("95222333261214902N", "14.12.2026"))
        app.Run("ZVB6", "Np_PripravPodani")
        Dim idPodani = app.Answer()(4)

        app.Pis_Tmp("NpVratPodani.tmp", Dotaz("1", idPodani, ""))
        app.Run("ZVB6", "Np_VratPodani")
        Dim a = app.Answer()
        ' NOERRORS, decision, issue date, OSSZ, 5 doctor lines, corrective flag, active IČPE, received, 3 state lines.
        Assert.Equal({"NOERRORS", "95222333261214902N", "14.12.2026", "557"}, a.Take(4))
        Assert.Equal({"0", "1", Now.ToString("dd.MM.yyyy")}, a.Skip(9).Take(3))

        app.Pis_Tmp("NpVratPodani.tmp", Dotaz("2", "", "95222333261214902N"))
        app.Run("ZVB6", "Np_VratPodani")
        Assert.Equal({"NOERRORS", "1", "AKTIVNI"}, app.Answer().Take(1).Concat(app.Answer().Skip(app.Answer().Length - 2)))
    End Sub

    <Fact>
    Public Sub Np_VratNeukoncene_vrati_neukonceny_pripad_podle_cisla_rozhodnuti()
        Dim app = NovaApp()
        ' The paper-form number: 7 digits and the letter of the benefit.
        app.Pis_Tmp("NpPripravPodani.tmp", Rpop1("2612143N", "14.12.2026"))
        app.Run("ZVB6", "Np_PripravPodani")
        Assert.Equal("NOERRORS", app.Answer()(0))

        app.Pis_Tmp("NpVratNeukoncene.tmp", "1", "6D85DC19", "1.16.0", "Test;NP", "95222333", "Ordinace Vzorová", "12345678", "2612143N", "")
        app.Run("ZVB6", "Np_VratNeukoncene")
        Dim a = app.Answer()
        Assert.Equal({"NOERRORS", "1", "2612143N", "1"}, a.Take(4))
        Assert.Contains("6752121112", a)
    End Sub

    <Fact>
    Public Sub Np_VratPodani_bez_spojeni_ukaze_hlaseni_a_nic_nezapise()
        Dim app = NovaApp()
        app.Nastav("ConnectionCheck", "http://127.0.0.1:1/")
        Using p = app.Start("Np_VratPodani", "4")
            Try
                Using x = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ""Np_VratPodani"" key --window %1 Return") With {.UseShellExecute = False})
                    If Not x.WaitForExit(60000) Then x.Kill() : Assert.Fail("The dialog did not open.")
                End Using
                p.WaitForExit(10000)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        Assert.False(File.Exists(app.Soubor("Temp/Answer.tmp")))
        Assert.False(File.Exists(app.Soubor("Temp/NpVratPodani.tmp")))
    End Sub
End Class
