' Serves a SOAP vaccination-record contract on port Ports.Cuzo and a JSON batch list on the port
' after it: Start reads the SARZE switch before either opens, and Zastav closes both and clears
' the fields. Records live only in the shared CuzoSluzba.Zaznamy dictionary. They are keyed
' case-insensitively by numbers from NoveCislo, built from a prefix, the date as yyMMdd and one
' counter padded to five digits. Every prefix shares that counter, so a POD, a PR and an OC number
' taken in turn get consecutive counters. PripravitZaznamOckovani validates a record and reports
' earlier doses of the same vaccine without storing anything. ZalozitZaznamOckovani stores the
' request's Doklad object itself, reads, lists and PDFs are built from that object, and
' patient-based lookups go through Pacienta. The batch file is read again on each GET, so edits to
' it show without a restart.
Imports System.ServiceModel
Imports System.Text.RegularExpressions
Imports Services.CUZOService

' Stand-in of the CUZO vaccination-record service of SUKL (eOckovani; contract
' CUZOService.CuzoWebServiceSoap): Mono WCF ServiceHost, BasicHttpBinding, 127.0.0.1 port Ports.Cuzo,
' path /cuzo. PripravitZaznamOckovani checks the record; ZalozitZaznamOckovani checks the signed record,
' numbers it and keeps it in memory; ZrusitZaznamOckovani removes it; NacistZaznamOckovani returns it;
' NacistVypisProvedenehoOckovani lists a patient's records; the Stahnout operations return PDFs written
' from what it holds; AppPing/AppPingZEP answer with the time received. Errors go back as the Chyba list,
' or as an empty Doklad where the reply has none. Other operations answer a fault.
' Also the vaccine-batch list of SUKL's prehledy (GET vakciny/sarze[/kod], HttpListener on port
' Ports.Cuzo + 1), answered from a data file: Data\Sarze.csv beside the program or the file after the
' switch SARZE; one batch a line: kodSUKL;nazev;sarze;propustenoDne;expirace (dates yyyy-MM-dd).
Public Class Cuzo
    Private Shared _host As ServiceHost
    Private Shared _listener As HttpListener
    Public Shared SouborSarzi As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Sarze.csv")

    Public Shared Sub Start(ByVal args As String())
        Dim i = Array.FindIndex(args, Function(a) a.ToUpperInvariant() = "SARZE")
        If i >= 0 AndAlso i + 1 < args.Length Then SouborSarzi = Path.GetFullPath(args(i + 1))
        _host = SoapPomoc.Otevri(GetType(CuzoSluzba), GetType(CuzoWebServiceSoap), Ports.Cuzo, "cuzo")
        _listener = Naslouchej((Ports.Cuzo + 1), "Cuzo sarze", AddressOf Obsluha)
        Console.WriteLine("Cuzo: http://" & Host & ":" & Ports.Cuzo & "/cuzo, sarze: http://" & Host & ":" & (Ports.Cuzo + 1) & "/ from " & SouborSarzi)
    End Sub

    Public Shared Sub Zastav()
        If _host IsNot Nothing Then _host.Close()
        If _listener IsNot Nothing Then _listener.Close()
        _host = Nothing
        _listener = Nothing
    End Sub

    Private Shared Function Json(ByVal s As String) As String
        Return """" & Regex.Replace(If(s, ""), "[""\\\x00-\x1f]", Function(m) "\u" & AscW(m.Value(0)).ToString("x4")) & """"
    End Function

    ''' <summary>GET vakciny/sarze answers every batch of the file, vakciny/sarze/{kod} those of one SUKL code.</summary>
    Private Shared Sub Obsluha(ByVal ctx As HttpListenerContext)
        Dim cesta = ctx.Request.Url.AbsolutePath.Trim("/"c).Split("/"c)
        Dim telo As String
        If cesta.Length < 2 OrElse cesta(0) <> "vakciny" OrElse cesta(1) <> "sarze" OrElse cesta.Length > 3 Then
            ctx.Response.StatusCode = 404
            telo = "{""errors"":[{""message"":""Neznámý zdroj.""}],""kodChyby"":""404"",""popisChyby"":""Neznámý zdroj " & ctx.Request.Url.AbsolutePath & "."",""detailChyby"":[]}"
        ElseIf Not File.Exists(SouborSarzi) Then
            ctx.Response.StatusCode = 503
            telo = "{""errors"":[{""message"":""Seznam šarží není k dispozici.""}],""kodChyby"":""503"",""popisChyby"":""Seznam šarží není k dispozici."",""detailChyby"":[]}"
        Else
            Dim sarze = File.ReadAllLines(SouborSarzi, Encoding.UTF8).Where(Function(r) r.Trim() <> "").Select(Function(r) r.Split(";"c)).
                Where(Function(p) p.Length >= 5 AndAlso (cesta.Length = 2 OrElse p(0) = cesta(2))).ToList()
            telo = "{""data"":[" & String.Join(",", sarze.Select(Function(p) "{""kodSUKL"":" & Json(p(0)) & ",""nazev"":" & Json(p(1)) & ",""sarze"":" & Json(p(2)) &
                ",""propustenoDne"":" & Json(p(3)) & ",""expirace"":" & Json(p(4)) & "}")) & "],""celkem"":" & sarze.Count &
                ",""posledniZmena"":" & Json(File.GetLastWriteTime(SouborSarzi).ToString("yyyy-MM-ddTHH:mm:ss")) & "}"
        End If
        Dim data = Encoding.UTF8.GetBytes(telo)
        Odpovez(ctx, data, "application/json; charset=utf-8")
    End Sub
End Class

''' <summary>One held vaccination record.</summary>
Public Class OckovaniZaznam
    Public IdDokladu As String
    Public Doklad As zalozeni_ockovani_doklad_dotaz_type
    Public Zalozeni As Date = Now
End Class

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class CuzoSluzba
    Implements CuzoWebServiceSoap

    Public Shared ReadOnly Zaznamy As New Concurrent.ConcurrentDictionary(Of String, OckovaniZaznam)(StringComparer.OrdinalIgnoreCase)
    Private Shared _cislo As Integer

    Private Shared Function NoveCislo(ByVal predpona As String) As String
        Return predpona & Now.ToString("yyMMdd") & Threading.Interlocked.Increment(_cislo).ToString("D5")
    End Function

    Private Shared Function Odpoved(ByVal z As zprava_dotaz_type) As zprava_odpoved_type
        Return New zprava_odpoved_type With {.ID_Zpravy = If(z?.ID_Zpravy, Guid.NewGuid.ToString()), .Verze = z?.Verze, .Odeslano = If(z Is Nothing, Now, z.Odeslano),
            .Aplikace = "CUZO", .ID_Podani = NoveCislo("POD"), .Prijato = Now}
    End Function

    Private Shared Function ChybaSeznam(ByVal seznam As List(Of String())) As chyba_type()
        If seznam.Count = 0 Then Return Nothing
        Return seznam.Select(Function(c) New chyba_type With {.Kod = c(0), .Skupina = "CUZO", .Popis = c(1), .Doporuceni = "Opravte údaje a odešlete znovu."}).ToArray()
    End Function

    ''' <summary>The checks of a record: patient's name and birth date, vaccine code and batch, the vaccinating user.</summary>
    Private Shared Sub Kontrola(ByVal totoznost As totoznost_type, ByVal kod As String, ByVal sarze As String, ByVal ockujici As ulozeni_ockujici_type, ByVal chyby As List(Of String()))
        If String.IsNullOrWhiteSpace(totoznost?.Jmeno?.Prijmeni) Then chyby.Add({"PACIENT", "Chybí příjmení pacienta."})
        If String.IsNullOrWhiteSpace(totoznost?.Jmeno?.Jmena) Then chyby.Add({"PACIENT", "Chybí jméno pacienta."})
        If totoznost Is Nothing OrElse Not totoznost.DatumNarozeniSpecified Then chyby.Add({"PACIENT", "Chybí datum narození pacienta."})
        If String.IsNullOrWhiteSpace(kod) Then chyby.Add({"KOD", "Chybí kód očkovací látky."})
        If String.IsNullOrWhiteSpace(sarze) Then chyby.Add({"SARZE", "Chybí šarže očkovací látky."})
        If String.IsNullOrWhiteSpace(ockujici?.Uzivatel) Then chyby.Add({"OCKUJICI", "Chybí uživatel očkujícího."})
    End Sub

    ''' <summary>The held records of the patient (name and birth date, and document number where both have one).</summary>
    Private Shared Function Pacienta(ByVal t As totoznost_type) As IEnumerable(Of OckovaniZaznam)
        Return Zaznamy.Values.Where(Function(z)
                                        Dim u = z.Doklad.Pacient.Totoznost
                                        Return String.Equals(u.Jmeno?.Prijmeni, t?.Jmeno?.Prijmeni, StringComparison.CurrentCultureIgnoreCase) AndAlso
                                            String.Equals(u.Jmeno?.Jmena, t?.Jmeno?.Jmena, StringComparison.CurrentCultureIgnoreCase) AndAlso u.DatumNarozeni.Date = t.DatumNarozeni.Date AndAlso
                                            (String.IsNullOrEmpty(u.CisloDokladu) OrElse String.IsNullOrEmpty(t.CisloDokladu) OrElse u.CisloDokladu = t.CisloDokladu)
                                    End Function).OrderBy(Function(z) z.Doklad.DatumAplikace)
    End Function

    Private Shared Function Vyber(ByVal d As vypis_provedeneho_ockovani_doklad_dotaz_type) As List(Of OckovaniZaznam)
        Dim f = d?.Filtr
        Return Pacienta(d?.Pacient?.Totoznost).Where(Function(z) f Is Nothing OrElse
            ((String.IsNullOrEmpty(f.ID_Dokladu) OrElse z.IdDokladu = f.ID_Dokladu) AndAlso (Not f.DatumOdSpecified OrElse z.Doklad.DatumAplikace.Date >= f.DatumOd.Date) AndAlso
             (Not f.DatumDoSpecified OrElse z.Doklad.DatumAplikace.Date <= f.DatumDo.Date) AndAlso
             (String.IsNullOrEmpty(f.NemocKod) OrElse (z.Doklad.Davka IsNot Nothing AndAlso z.Doklad.Davka.Any(Function(v) v.Onemocneni = f.NemocKod))))).ToList()
    End Function

    Private Shared Function Radek(ByVal z As OckovaniZaznam) As String
        Return z.Doklad.DatumAplikace.ToString("dd.MM.yyyy") & "  " & z.IdDokladu & "  " & z.Doklad.Kod & "  " & z.Doklad.Nazev & "  sarze " & z.Doklad.Sarze &
            If(z.Doklad.Davka Is Nothing, "", "  " & String.Join(", ", z.Doklad.Davka.Select(Function(v) v.Onemocneni & " davka " & v.PoradiDavky)))
    End Function

    Private Shared Function Ockujici(ByVal o As ulozeni_ockujici_type) As nacteni_ockujici_type
        Dim n = CType(SoapPomoc.Prenes(o, GetType(nacteni_ockujici_type)), nacteni_ockujici_type)
        n.Uzivatel = New identifikovana_osoba_type With {.Kod = o.Uzivatel, .Jmeno = New jmeno_osoby_type}
        n.PZS = New identifikovany_poskytovatel_type With {.Kod = o.PZS, .Adresa = New adresa_type}
        Return n
    End Function

    Public Function AppPing(ByVal r As AppPingRequest) As AppPingResponse Implements CuzoWebServiceSoap.AppPing
        Return New AppPingResponse With {.AppPingOdpoved = New zprava_bez_odpoved_type With {.ZpravaOdpoved = Odpoved(r.AppPingDotaz?.Zprava)}}
    End Function

    Public Function AppPingZEP(ByVal r As AppPingZEPRequest) As AppPingZEPResponse Implements CuzoWebServiceSoap.AppPingZEP
        Dim podpis = SoapPomoc.ChybaPodpisu()
        If podpis IsNot Nothing Then Throw New FaultException(podpis)
        Return New AppPingZEPResponse With {.AppPingZEPOdpoved = New zprava_bez_odpoved_type With {.ZpravaOdpoved = Odpoved(r.AppPingZEPDotaz?.Zprava)}}
    End Function

    Public Function PripravitZaznamOckovani(ByVal r As PripravitZaznamOckovaniRequest) As PripravitZaznamOckovaniResponse Implements CuzoWebServiceSoap.PripravitZaznamOckovani
        Dim dotaz = r.PripravaOckovaniDotaz
        Dim d = dotaz?.Doklad
        Dim chyby As New List(Of String())
        Kontrola(d?.Pacient?.Totoznost, d?.Kod, d?.Sarze, d?.Ockujici, chyby)
        Dim odp As New priprava_ockovani_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava), .Chyba = ChybaSeznam(chyby)}
        If chyby.Count = 0 Then
            Dim drive = Pacienta(d.Pacient.Totoznost).Where(Function(z) z.Doklad.Kod = d.Kod).ToList()
            odp.Doklad = New priprava_ockovani_doklad_odpoved_type With {.Pacient = CType(SoapPomoc.Prenes(d.Pacient, GetType(nacteni_pacient_type)), nacteni_pacient_type),
                .Kod = d.Kod, .Sarze = d.Sarze, .DatumAplikace = Today, .ID_Pripravy = NoveCislo("PR"),
                .Davka = drive.Where(Function(z) z.Doklad.Davka IsNot Nothing).SelectMany(Function(z) z.Doklad.Davka).ToArray(),
                .Popis = "<div>Záznam lze založit; dříve zaznamenaných očkování touto látkou: " & drive.Count & ".</div>"}
        End If
        Return New PripravitZaznamOckovaniResponse With {.PripravaOckovaniOdpoved = odp}
    End Function

    Public Function ZalozitZaznamOckovani(ByVal r As ZalozitZaznamOckovaniRequest) As ZalozitZaznamOckovaniResponse Implements CuzoWebServiceSoap.ZalozitZaznamOckovani
        Dim dotaz = r.ZalozeniOckovaniDotaz
        Dim d = dotaz?.Doklad
        Dim chyby As New List(Of String())
        Dim podpis = SoapPomoc.ChybaPodpisu()
        If podpis IsNot Nothing Then chyby.Add({"PODPIS", podpis})
        Kontrola(d?.Pacient?.Totoznost, d?.Kod, d?.Sarze, d?.Ockujici, chyby)
        If d IsNot Nothing AndAlso d.DatumAplikace = Date.MinValue Then chyby.Add({"DATUM", "Chybí datum aplikace."})
        Dim odp As New ulozeni_dokladu_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava), .Chyba = ChybaSeznam(chyby)}
        If chyby.Count = 0 Then
            Dim z As New OckovaniZaznam With {.IdDokladu = NoveCislo("OC"), .Doklad = d}
            Zaznamy(z.IdDokladu) = z
            odp.Doklad = New ulozeni_dokladu_doklad_odpoved_type With {.ID_Dokladu = z.IdDokladu}
        End If
        Return New ZalozitZaznamOckovaniResponse With {.ZalozeniOckovaniOdpoved = odp}
    End Function

    Public Function ZrusitZaznamOckovani(ByVal r As ZrusitZaznamOckovaniRequest) As ZrusitZaznamOckovaniResponse Implements CuzoWebServiceSoap.ZrusitZaznamOckovani
        Dim dotaz = r.ZruseniOckovaniDotaz
        Dim id = dotaz?.Doklad?.ID_Dokladu
        Dim chyby As New List(Of String())
        Dim podpis = SoapPomoc.ChybaPodpisu()
        If podpis IsNot Nothing Then chyby.Add({"PODPIS", podpis})
        Dim z As OckovaniZaznam = Nothing
        If chyby.Count = 0 AndAlso (id Is Nothing OrElse Not Zaznamy.TryRemove(id, z)) Then chyby.Add({"DOKLAD", "Záznam očkování " & id & " neexistuje."})
        Dim odp As New zruseni_dokladu_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava), .Chyba = ChybaSeznam(chyby)}
        If z IsNot Nothing Then odp.Doklad = New zruseni_dokladu_doklad_odpoved_type With {.ID_Dokladu = z.IdDokladu, .DatumZruseni = Now}
        Return New ZrusitZaznamOckovaniResponse With {.ZruseniDokladuOdpoved = odp}
    End Function

    Public Function NacistZaznamOckovani(ByVal r As NacistZaznamOckovaniRequest) As NacistZaznamOckovaniResponse Implements CuzoWebServiceSoap.NacistZaznamOckovani
        Dim dotaz = r.NacteniOckovaniDotaz
        Dim id = dotaz?.Doklad?.Identifikator?.ID_Dokladu
        Dim odp As New nacteni_ockovani_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        Dim z As OckovaniZaznam = Nothing
        If id IsNot Nothing AndAlso Zaznamy.TryGetValue(id, z) Then
            Dim d = CType(SoapPomoc.Prenes(z.Doklad, GetType(nacteni_ockovani_doklad_odpoved_type)), nacteni_ockovani_doklad_odpoved_type)
            d.ID_Dokladu = z.IdDokladu
            d.Ockujici = Ockujici(z.Doklad.Ockujici)
            d.Zalozeni = z.Zalozeni
            d.Zmena = z.Zalozeni
            odp.Doklad = d
        End If
        Return New NacistZaznamOckovaniResponse With {.NacteniOckovaniOdpoved = odp}
    End Function

    Public Function NacistVypisProvedenehoOckovani(ByVal r As NacistVypisProvedenehoOckovaniRequest) As NacistVypisProvedenehoOckovaniResponse Implements CuzoWebServiceSoap.NacistVypisProvedenehoOckovani
        Dim dotaz = r.VypisProvedenehoOckovaniDotaz
        Dim t = dotaz?.Doklad?.Pacient?.Totoznost
        Dim odp As New vypis_provedeneho_ockovani_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        If t Is Nothing OrElse String.IsNullOrWhiteSpace(t.Jmeno?.Prijmeni) Then
            odp.Chyba = ChybaSeznam(New List(Of String()) From {New String() {"PACIENT", "Chybí totožnost pacienta."}})
        Else
            Dim seznam = Vyber(dotaz.Doklad)
            odp.Doklad = New vypis_provedeneho_ockovani_doklad_odpoved_type With {
                .Pacient = New lz_totoznost_type With {.Jmeno = t.Jmeno, .DatumNarozeni = t.DatumNarozeni, .DatumNarozeniSpecified = t.DatumNarozeniSpecified},
                .OckujiciSeznam = seznam.GroupBy(Function(z) z.Doklad.Ockujici.Uzivatel).Select(Function(g) CType(SoapPomoc.Prenes(Ockujici(g.First().Doklad.Ockujici), GetType(lz_nacteni_ockujici_type)), lz_nacteni_ockujici_type)).ToArray(),
                .OckovaniSeznam = seznam.Select(Function(z)
                                                    Dim o = CType(SoapPomoc.Prenes(z.Doklad, GetType(lz_nacteni_ockovani_doklad_odpoved_type)), lz_nacteni_ockovani_doklad_odpoved_type)
                                                    o.ID_Dokladu = z.IdDokladu
                                                    o.KodOckujiciho = z.Doklad.Ockujici.Uzivatel
                                                    o.Zalozeni = z.Zalozeni
                                                    o.Zmena = z.Zalozeni
                                                    Return o
                                                End Function).ToArray()}
        End If
        Return New NacistVypisProvedenehoOckovaniResponse With {.VypisProvedenehoOckovaniOdpoved = odp}
    End Function

    Public Function StahnoutZaznamOckovani(ByVal r As StahnoutZaznamOckovaniRequest) As StahnoutZaznamOckovaniResponse Implements CuzoWebServiceSoap.StahnoutZaznamOckovani
        Dim dotaz = r.StazeniZaznamOckovaniDotaz
        Dim id = dotaz?.Doklad?.Identifikator?.ID_Dokladu
        Dim odp As New stazeni_souboru_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        Dim z As OckovaniZaznam = Nothing
        If id IsNot Nothing AndAlso Zaznamy.TryGetValue(id, z) Then
            Dim t = z.Doklad.Pacient.Totoznost
            odp.Doklad = SoapPomoc.Pdf({"Zaznam o ockovani " & z.IdDokladu, "", "Pacient: " & t.Jmeno.Prijmeni & " " & t.Jmeno.Jmena & ", nar. " & t.DatumNarozeni.ToString("dd.MM.yyyy"),
                "Ockujici: " & z.Doklad.Ockujici.Uzivatel & ", PZS " & z.Doklad.Ockujici.PZS, "", Radek(z), "Pozn.: " & z.Doklad.Pozn})
        End If
        Return New StahnoutZaznamOckovaniResponse With {.StazeniZaznamOckovaniOdpoved = odp}
    End Function

    Public Function StahnoutVypisProvedenehoOckovani(ByVal r As StahnoutVypisProvedenehoOckovaniRequest) As StahnoutVypisProvedenehoOckovaniResponse Implements CuzoWebServiceSoap.StahnoutVypisProvedenehoOckovani
        Dim dotaz = r.StazeniSeznamuOckovaniDotaz
        Dim t = dotaz?.Doklad?.Pacient?.Totoznost
        Dim odp As New stazeni_souboru_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        If t IsNot Nothing Then
            Dim radky As New List(Of String) From {"Vypis provedeneho ockovani", "", "Pacient: " & t.Jmeno?.Prijmeni & " " & t.Jmeno?.Jmena & ", nar. " & t.DatumNarozeni.ToString("dd.MM.yyyy"), ""}
            radky.AddRange(Vyber(dotaz.Doklad).Select(AddressOf Radek))
            odp.Doklad = SoapPomoc.Pdf(radky)
        End If
        Return New StahnoutVypisProvedenehoOckovaniResponse With {.StazeniSeznamuOckovaniOdpoved = odp}
    End Function

    Public Function StahnoutDavkyOckovani(ByVal r As StahnoutDavkyOckovaniRequest) As StahnoutDavkyOckovaniResponse Implements CuzoWebServiceSoap.StahnoutDavkyOckovani
        Dim dotaz = r.StazeniDavekOckovaniDotaz
        Dim d = dotaz?.Doklad
        Dim odp As New stazeni_souboru_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        If d?.Filtr IsNot Nothing Then
            Dim uzivatel = d.Pristupujici?.Uzivatel
            Dim radky As New List(Of String) From {"Davka zaznamu ockovani ze dne " & d.Filtr.Datum.ToString("dd.MM.yyyy") & ", uzivatel " & uzivatel, ""}
            radky.AddRange(Zaznamy.Values.Where(Function(z) z.Doklad.DatumAplikace.Date = d.Filtr.Datum.Date AndAlso
                (String.IsNullOrEmpty(uzivatel) OrElse String.Equals(z.Doklad.Ockujici.Uzivatel, uzivatel, StringComparison.OrdinalIgnoreCase))).
                OrderBy(Function(z) z.IdDokladu).Select(Function(z) Radek(z) & "  " & z.Doklad.Pacient.Totoznost.Jmeno.Prijmeni & " " & z.Doklad.Pacient.Totoznost.Jmeno.Jmena))
            odp.Doklad = SoapPomoc.Pdf(radky)
        End If
        Return New StahnoutDavkyOckovaniResponse With {.StazeniDavekOckovaniOdpoved = odp}
    End Function

    Public Function SeznamOckovani(ByVal r As SeznamOckovaniRequest) As SeznamOckovaniResponse Implements CuzoWebServiceSoap.SeznamOckovani
        Throw SoapPomoc.Neumi("SeznamOckovani")
    End Function

    Public Function SeznamOckovaniAsync(ByVal r As SeznamOckovaniRequest) As Task(Of SeznamOckovaniResponse) Implements CuzoWebServiceSoap.SeznamOckovaniAsync
        Return Task.FromResult(SeznamOckovani(r))
    End Function

    Public Function NacistZaznamOckovaniAsync(ByVal r As NacistZaznamOckovaniRequest) As Task(Of NacistZaznamOckovaniResponse) Implements CuzoWebServiceSoap.NacistZaznamOckovaniAsync
        Return Task.FromResult(NacistZaznamOckovani(r))
    End Function

    Public Function PripravitZaznamOckovaniAsync(ByVal r As PripravitZaznamOckovaniRequest) As Task(Of PripravitZaznamOckovaniResponse) Implements CuzoWebServiceSoap.PripravitZaznamOckovaniAsync
        Return Task.FromResult(PripravitZaznamOckovani(r))
    End Function

    Public Function ZalozitZaznamOckovaniAsync(ByVal r As ZalozitZaznamOckovaniRequest) As Task(Of ZalozitZaznamOckovaniResponse) Implements CuzoWebServiceSoap.ZalozitZaznamOckovaniAsync
        Return Task.FromResult(ZalozitZaznamOckovani(r))
    End Function

    Public Function ZmenitZaznamOckovani(ByVal r As ZmenitZaznamOckovaniRequest) As ZmenitZaznamOckovaniResponse Implements CuzoWebServiceSoap.ZmenitZaznamOckovani
        Throw SoapPomoc.Neumi("ZmenitZaznamOckovani")
    End Function

    Public Function ZmenitZaznamOckovaniAsync(ByVal r As ZmenitZaznamOckovaniRequest) As Task(Of ZmenitZaznamOckovaniResponse) Implements CuzoWebServiceSoap.ZmenitZaznamOckovaniAsync
        Return Task.FromResult(ZmenitZaznamOckovani(r))
    End Function

    Public Function ZrusitZaznamOckovaniAsync(ByVal r As ZrusitZaznamOckovaniRequest) As Task(Of ZrusitZaznamOckovaniResponse) Implements CuzoWebServiceSoap.ZrusitZaznamOckovaniAsync
        Return Task.FromResult(ZrusitZaznamOckovani(r))
    End Function

    Public Function NacistVypisProvedenehoOckovaniAsync(ByVal r As NacistVypisProvedenehoOckovaniRequest) As Task(Of NacistVypisProvedenehoOckovaniResponse) Implements CuzoWebServiceSoap.NacistVypisProvedenehoOckovaniAsync
        Return Task.FromResult(NacistVypisProvedenehoOckovani(r))
    End Function

    Public Function StahnoutZaznamOckovaniAsync(ByVal r As StahnoutZaznamOckovaniRequest) As Task(Of StahnoutZaznamOckovaniResponse) Implements CuzoWebServiceSoap.StahnoutZaznamOckovaniAsync
        Return Task.FromResult(StahnoutZaznamOckovani(r))
    End Function

    Public Function StahnoutVypisProvedenehoOckovaniAsync(ByVal r As StahnoutVypisProvedenehoOckovaniRequest) As Task(Of StahnoutVypisProvedenehoOckovaniResponse) Implements CuzoWebServiceSoap.StahnoutVypisProvedenehoOckovaniAsync
        Return Task.FromResult(StahnoutVypisProvedenehoOckovani(r))
    End Function

    Public Function PripravitDavkyOckovani(ByVal r As PripravitDavkyOckovaniRequest) As PripravitDavkyOckovaniResponse Implements CuzoWebServiceSoap.PripravitDavkyOckovani
        Throw SoapPomoc.Neumi("PripravitDavkyOckovani")
    End Function

    Public Function PripravitDavkyOckovaniAsync(ByVal r As PripravitDavkyOckovaniRequest) As Task(Of PripravitDavkyOckovaniResponse) Implements CuzoWebServiceSoap.PripravitDavkyOckovaniAsync
        Return Task.FromResult(PripravitDavkyOckovani(r))
    End Function

    Public Function StahnoutDavkyOckovaniAsync(ByVal r As StahnoutDavkyOckovaniRequest) As Task(Of StahnoutDavkyOckovaniResponse) Implements CuzoWebServiceSoap.StahnoutDavkyOckovaniAsync
        Return Task.FromResult(StahnoutDavkyOckovani(r))
    End Function

    Public Function PrevzitDavkyOckovani(ByVal r As PrevzitDavkyOckovaniRequest) As PrevzitDavkyOckovaniResponse Implements CuzoWebServiceSoap.PrevzitDavkyOckovani
        Throw SoapPomoc.Neumi("PrevzitDavkyOckovani")
    End Function

    Public Function PrevzitDavkyOckovaniAsync(ByVal r As PrevzitDavkyOckovaniRequest) As Task(Of PrevzitDavkyOckovaniResponse) Implements CuzoWebServiceSoap.PrevzitDavkyOckovaniAsync
        Return Task.FromResult(PrevzitDavkyOckovani(r))
    End Function

    Public Function GetAppInfo(ByVal r As GetAppInfoRequest) As GetAppInfoResponse Implements CuzoWebServiceSoap.GetAppInfo
        Throw SoapPomoc.Neumi("GetAppInfo")
    End Function

    Public Function GetAppInfoAsync(ByVal r As GetAppInfoRequest) As Task(Of GetAppInfoResponse) Implements CuzoWebServiceSoap.GetAppInfoAsync
        Return Task.FromResult(GetAppInfo(r))
    End Function

    Public Function AppPingAsync(ByVal r As AppPingRequest) As Task(Of AppPingResponse) Implements CuzoWebServiceSoap.AppPingAsync
        Return Task.FromResult(AppPing(r))
    End Function

    Public Function AppPingZEPAsync(ByVal r As AppPingZEPRequest) As Task(Of AppPingZEPResponse) Implements CuzoWebServiceSoap.AppPingZEPAsync
        Return Task.FromResult(AppPingZEP(r))
    End Function
End Class
