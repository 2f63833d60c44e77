Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports Services.CUEPService

''' <summary>
''' The voucher (CUEP) jobs from the start against the CUEP stand-in, with the signing and the SUKL
''' certificates in Mono's store; the inputs as the caller writes them (ZVB6).
''' </summary>
Public Class EPoukazyTests
    Implements IClassFixture(Of EPoukazyTests.Sluzba)

    Public Class Sluzba
        Implements IDisposable
        Private ReadOnly QCert As X509Certificate2 = Certifikaty.Pridej("MUDr. Test Poukazy", Serial())
        Private ReadOnly SuklCert As X509Certificate2 = Certifikaty.Pridej("SUKL Poukazy", Serial())
        Public ReadOnly QCertSn As String = QCert.SerialNumber, SuklSn As String = SuklCert.SerialNumber

        Private Shared Function Serial() As String
            Return "5E" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpperInvariant() & "5E"
        End Function

        Public Sub New()
            Services.Cuep.Start(Nothing)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Services.Cuep.Zastav()
            Certifikaty.Odstran(QCert)
            Certifikaty.Odstran(SuklCert)
        End Sub
    End Class

    Private ReadOnly _s As Sluzba

    Public Sub New(ByVal s As Sluzba)
        _s = s
    End Sub

    ''' <summary>A query file: voucher id, user, password, SUKL serial, workplace, DR version, client, then the rest.</summary>
    Private Function Dotaz(ByVal id As String, ParamArray dalsi As String()) As String()
        Return {id, "uziv", "heslo", _s.SuklSn, "00000003371", "202311A", "QuadeDexsro"}.Concat(dalsi).ToArray()
    End Function

    ''' <summary>
    ''' Creates the voucher as a user does: the run without ZVB6 writes the sample (type 3) and stops at
    ''' its placeholder serials; the serials of the test's certificates go in and ZVB6 sends it.
    ''' </summary>
    Private Function Zaloz(ByVal app As AppRun) As String()
        app.Run("Send_Zalozit_Poukaz", "3")
        Assert.Equal({"Zalozit_Poukaz", "Nebyl vybrán žádný certifikát, ePoukaz nemohl být vytvořen ..."}, app.Answer())
        Dim tmp = app.Soubor("Temp/ZalozitPoukaz.tmp")
        Dim radky = File.ReadAllLines(tmp, Encoding.Default)
        radky(1) = _s.QCertSn
        radky(3) = _s.SuklSn
        File.WriteAllLines(tmp, radky, Encoding.Default)
        app.Run("ZVB6", "Send_Zalozit_Poukaz")
        Return app.Answer()
    End Function

    <Fact>
    Public Sub Send_Zalozit_Poukaz_podepise_a_zalozi_poukaz()
        Dim a = Zaloz(New AppRun())
        ' NOERRORS, voucher id, item count, source/item id pair, four message fields.
        Assert.Equal(9, a.Length)
        Assert.Equal({"NOERRORS", "1"}, {a(0), a(2)})
        Assert.Equal("Novák", Services.CuepSluzba.Poukazy(a(1)).Doklad.Pacient.Totoznost.Jmeno.Prijmeni)
        Assert.Equal(a(1) & "01", a(4))
    End Sub

    <Fact>
    Public Sub Send_Zalozit_Poukaz_opticky_posle_obe_polozky()
        Dim app As New AppRun()
        app.Run("Send_Zalozit_Poukaz", "2")
        Dim tmp = app.Soubor("Temp/ZalozitPoukaz.tmp")
        Dim radky = File.ReadAllLines(tmp, Encoding.Default).ToList()
        radky(1) = _s.QCertSn
        radky(3) = _s.SuklSn
        radky(radky.Count - 5) = "1" ' StavPoukazu CEKA_NA_PODKLADY
        ' PocZpl (index 48) and the sample's one empty item become two items; Vzdalenost BLIZKO, right sphere -1,5.
        radky.RemoveRange(48, 9)
        radky.InsertRange(48, {"2", "1234567", "BRÝLOVÁ ČOČKA", "01", "2", "ks", "1", "0", "", "7654321", "OBRUBA", "02", "1", "ks", "1", "0", ""})
        radky(66) = "1"
        radky(69) = "-1,5"
        File.WriteAllLines(tmp, radky, Encoding.Default)
        app.Run("ZVB6", "Send_Zalozit_Poukaz")
        Dim z = app.Answer()
        Assert.Equal({"NOERRORS", "2"}, {z(0), z(2)})
        app.Pis_Tmp("NacistPoukaz.tmp", Dotaz(z(1)))
        app.Run("ZVB6", "Send_Nacist_Poukaz")
        Dim a = app.Answer()
        ' The answer carries the type (2) and the state code (5) it read back; the items stay with the voucher.
        Assert.Equal({"NOERRORS", z(1), "2", "5"}, {a(0), a(1), a(a.Length - 20), a(a.Length - 11)})
        Dim o = Services.CuepSluzba.Poukazy(z(1)).Doklad.Opticka
        Assert.Equal({"1234567", "7654321"}, o.ZPL.Select(Function(x) x.Kod))
        Assert.Equal({optika_vzdalenost.BLIZKO, -1.5D}, {CObj(o.Vzdalenost), o.PraveOko.SferaDioptrie})
    End Sub

    <Fact>
    Public Sub Send_Nacist_Poukaz_vrati_drzeny_poukaz()
        Dim app As New AppRun()
        Dim id = Zaloz(app)(1)
        app.Pis_Tmp("NacistPoukaz.tmp", Dotaz(id))
        app.Run("ZVB6", "Send_Nacist_Poukaz")
        Dim a = app.Answer()
        Assert.Equal({"NOERRORS", id}, a.Take(2))
        Assert.Contains("Novák", a)
        Assert.Contains("5001514", a)
    End Sub

    <Fact>
    Public Sub Send_Stav_Poukazu_vrati_stav()
        Dim app As New AppRun()
        Dim id = Zaloz(app)(1)
        app.Pis_Tmp("StavPoukazu.tmp", Dotaz(id))
        app.Run("ZVB6", "Send_Stav_Poukazu")
        Assert.Equal({"NOERRORS", "VEREJNE", "PREDEPSANY", "NEVYZADUJE_SCHVALENI"}, app.Answer().Take(4))
    End Sub

    <Fact>
    Public Sub Send_Zmenit_Stav_Poukazu_zmeni_stav()
        Dim app As New AppRun()
        Dim id = Zaloz(app)(1)
        app.Pis_Tmp("ZmenitStavPoukazu.tmp", Dotaz(id, "1"))
        app.Run("ZVB6", "Send_Zmenit_Stav_Poukazu")
        Assert.Equal("NOERRORS", app.Answer()(0))
        Assert.Equal(stav_elektronickeho_poukazu.PRIPRAVOVANY, Services.CuepSluzba.Poukazy(id).Stav)
    End Sub

    <Fact>
    Public Sub Send_Zalozit_Vydej_zapise_vydej()
        Dim app As New AppRun()
        Dim p = Zaloz(app)
        app.Pis_Tmp("ZalozitVydej.tmp", p(1), "uziv", "heslo", _s.QCertSn, _s.SuklSn, "00000003371", "12345678",
                    "+420444555666", Now.ToString("dd.MM.yyyy"), "1", "5001514", p(4), "202311A", "QuadeDexsro")
        app.Run("ZVB6", "Send_Zalozit_Vydej")
        Dim a = app.Answer()
        Assert.Equal({"NOERRORS", "1"}, {a(0), a(2)})
        Assert.Equal(stav_elektronickeho_poukazu.PLNE_VYDANY, Services.CuepSluzba.Poukazy(p(1)).Stav)
    End Sub

    <Fact>
    Public Sub Send_Stahnout_Pruvodku_ulozi_pdf()
        Dim app As New AppRun()
        Dim id = Zaloz(app)(1)
        app.Pis_Tmp("StahnoutPruvodku.tmp", Dotaz(id))
        app.Run("ZVB6", "Send_Stahnout_Pruvodku")
        ' Saved into Doku; opening it in the viewer afterwards fails under Mono (see README).
        Dim pdf = Directory.GetFiles(app.Soubor("Doku"), "PRUVODKA_*.pdf").Single()
        Assert.Contains("ID poukazu: " & id, AppRun.Text_Pdf(pdf))
    End Sub

    <Fact>
    Public Sub Send_Zrusit_Poukaz_zrusi_poukaz()
        Dim app As New AppRun()
        Dim id = Zaloz(app)(1)
        app.Pis_Tmp("ZrusitPoukaz.tmp", Dotaz(id))
        app.Run("ZVB6", "Send_Zrusit_Poukaz")
        Assert.Equal("NOERRORS", app.Answer()(0))
        Assert.True(Services.CuepSluzba.Poukazy(id).Zruseno)
    End Sub

    <Fact>
    Public Sub Test_EPOUK_podepsany_ping_vrati_cas_prijeti()
        Dim app As New AppRun()
        app.Pis_Tmp("TestEPouk.tmp", "uziv", "heslo", _s.QCertSn, _s.SuklSn, "00000003371", "202311A", "QuadeDexsro")
        app.Run("ZVB6", "Test_EPOUK", "1")
        Dim a = app.Answer()
        Assert.Equal("NOERRORS", a(0))
        Assert.Equal(Today, Date.Parse(a(1).Split(" "c)(0), New Globalization.CultureInfo("cs-CZ")))
    End Sub

    <Fact>
    Public Sub Neznamy_poukaz_skonci_chybou_sluzby()
        Dim app As New AppRun()
        app.Pis_Tmp("NacistPoukaz.tmp", Dotaz("NEZNAMY"))
        app.Run("ZVB6", "Send_Nacist_Poukaz")
        Assert.Equal({"Nacist_Poukaz", "DOKLAD: Poukaz NEZNAMY neexistuje."}, app.Answer())
    End Sub

End Class
