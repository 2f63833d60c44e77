Imports System.Security.Cryptography.Xml
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Xml
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports Services.CUEPService

' Stand-in of the CUEP voucher service of SUKL (ePoukazy; contract CUEPService.CuepWebServiceSoap,
' XmlSerializer message contracts): Mono WCF ServiceHost, BasicHttpBinding, 127.0.0.1 port Ports.Cuep,
' path /cuep. ZalozitPoukaz checks the XML signature HackBehavior puts into the request element and the
' voucher's required fields, numbers the voucher and its items and keeps it in memory in the state
' the request gives; ZrusitPoukaz, NacistPoukaz, ZmenitStavPoukazu, ZalozitVydej and StahnoutPruvodku
' (a PDF written from the held voucher) work on what it holds; AppPing/AppPingZEP answer with the time
' received. A rejection goes back as a SOAP fault, the error route the ePoukazy code reads, with the
' Chyba list as its detail. Other operations answer a fault.
' SoapPomoc below (host, signature check, copying by name, PDF) also serves Cuzo.vb; its PDF also Isin.vb.
Public Class Cuep
    Private Shared _host As ServiceHost

    Public Shared Sub Start(ByVal args As String())
        _host = SoapPomoc.Otevri(GetType(CuepSluzba), GetType(CuepWebServiceSoap), Ports.Cuep, "cuep")
        Console.WriteLine("Cuep: http://" & Host & ":" & Ports.Cuep & "/cuep")
    End Sub

    Public Shared Sub Zastav()
        If _host IsNot Nothing Then _host.Close()
        _host = Nothing
    End Sub
End Class

''' <summary>One held voucher: the request's Doklad, its numbers, state and dispenses.</summary>
Public Class PoukazZaznam
    Public IdDokladu As String
    Public Doklad As zalozeni_predpisu_epo_doklad_dotaz_type
    Public IdZp As New List(Of String)
    Public Stav As stav_elektronickeho_poukazu = stav_elektronickeho_poukazu.PREDEPSANY
    Public Zalozeni As Date = Now
    Public Zmena As Date = Now
    Public Zruseno As Boolean
    Public Vydeje As New List(Of zalozeni_vydeje_epo_doklad_dotaz_type)
End Class

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class CuepSluzba
    Implements CuepWebServiceSoap

    ''' <summary>
    ''' Vouchers live only in this process's memory, so all of them are lost when the host stops;
    ''' the SUKL voucher registry keeps vouchers across sessions.
    ''' </summary>
    Public Shared ReadOnly Poukazy As New Concurrent.ConcurrentDictionary(Of String, PoukazZaznam)(StringComparer.OrdinalIgnoreCase)
    Private Shared _cislo As Integer

    Private Shared Function NoveCislo(ByVal predpona As String) As String
        Return predpona & Now.ToString("yyMMdd") & Threading.Interlocked.Increment(_cislo).ToString("D5")
    End Function

    Private Shared Function Odpoved(ByVal z As zprava_dotaz_type) As zprava_odpoved_type
        Return New zprava_odpoved_type With {.ID_Zpravy = If(z?.ID_Zpravy, Guid.NewGuid.ToString()), .Verze = z?.Verze, .Odeslano = If(z Is Nothing, Now, z.Odeslano),
            .Aplikace = "CUEP", .ID_Podani = NoveCislo("POD"), .Prijato = Now}
    End Function

    ''' <summary>The rejection: a SOAP fault whose reason lists the errors and whose detail is the Chyba list.</summary>
    Private Shared Function Odmitnuti(ByVal seznam As List(Of String())) As FaultException
        Dim chyby = seznam.Select(Function(c) New chyba_type With {.Kod = c(0), .Skupina = "CUEP", .Popis = c(1), .Doporuceni = "Opravte údaje a odešlete znovu."}).ToArray()
        Return New FaultException(Of chyba_type())(chyby, String.Join(" ", chyby.Select(Function(c) c.Kod & ": " & c.Popis)))
    End Function

    ''' <summary>The held voucher, else the rejection.</summary>
    Private Shared Function Drzeny(ByVal id As String) As PoukazZaznam
        Dim p As PoukazZaznam = Nothing
        If id Is Nothing OrElse Not Poukazy.TryGetValue(id, p) Then Throw Odmitnuti(New List(Of String()) From {New String() {"DOKLAD", "Poukaz " & id & " neexistuje."}})
        If p.Zruseno Then Throw Odmitnuti(New List(Of String()) From {New String() {"STAV", "Poukaz " & id & " byl zrušen."}})
        Return p
    End Function

    Private Shared Function Polozky(ByVal d As zalozeni_predpisu_epo_doklad_dotaz_type) As ulozeni_poukaz_zdrav_prostredek_epo_type()
        If d.Foniatricka IsNot Nothing Then Return d.Foniatricka.ZPL
        If d.Opticka IsNot Nothing Then Return d.Opticka.ZPL
        If d.Lecebna IsNot Nothing Then Return d.Lecebna.ZPL
        Return Nothing
    End Function

    Public Function AppPing(ByVal r As AppPingRequest) As AppPingResponse Implements CuepWebServiceSoap.AppPing
        Return New AppPingResponse With {.AppPingOdpoved = New zprava_bez_odpoved_type With {.ZpravaOdpoved = Odpoved(r.AppPingDotaz?.Zprava)}}
    End Function

    Public Function AppPingZEP(ByVal r As AppPingZEPRequest) As AppPingZEPResponse Implements CuepWebServiceSoap.AppPingZEP
        Dim podpis = SoapPomoc.ChybaPodpisu()
        If podpis IsNot Nothing Then Throw New FaultException(podpis)
        Return New AppPingZEPResponse With {.AppPingZEPOdpoved = New zprava_bez_odpoved_type With {.ZpravaOdpoved = Odpoved(r.AppPingZEPDotaz?.Zprava)}}
    End Function

    Public Function ZalozitPoukaz(ByVal r As ZalozitPoukazRequest) As ZalozitPoukazResponse Implements CuepWebServiceSoap.ZalozitPoukaz
        Dim dotaz = r.ZalozeniPredpisuDotaz
        Dim d = dotaz?.Doklad
        Dim chyby As New List(Of String())
        Dim podpis = SoapPomoc.ChybaPodpisu()
        If podpis IsNot Nothing Then chyby.Add({"PODPIS", podpis})
        If d Is Nothing Then
            chyby.Add({"DOKLAD", "Chybí doklad poukazu."})
        Else
            Dim jmeno = d.Pacient?.Totoznost?.Jmeno
            If String.IsNullOrWhiteSpace(jmeno?.Prijmeni) Then chyby.Add({"PACIENT", "Chybí příjmení pacienta."})
            If String.IsNullOrWhiteSpace(jmeno?.Jmena) Then chyby.Add({"PACIENT", "Chybí jméno pacienta."})
            If String.IsNullOrWhiteSpace(d.Pacient?.ZP) Then chyby.Add({"PACIENT", "Chybí zdravotní pojišťovna pacienta."})
            If String.IsNullOrWhiteSpace(d.Predepisujici?.Uzivatel) Then chyby.Add({"PREDEPISUJICI", "Chybí uživatel předepisujícího."})
            If String.IsNullOrWhiteSpace(d.Predepisujici?.PZS) Then chyby.Add({"PREDEPISUJICI", "Chybí PZS předepisujícího."})
            If String.IsNullOrWhiteSpace(d.Diagnoza) Then chyby.Add({"DIAGNOZA", "Chybí diagnóza."})
            Dim zpl = Polozky(d)
            If zpl Is Nothing OrElse zpl.Length = 0 Then
                chyby.Add({"ZP", "Poukaz nemá žádný zdravotnický prostředek."})
            ElseIf zpl.Any(Function(z) z Is Nothing OrElse String.IsNullOrWhiteSpace(z.Kod) OrElse z.Mnozstvi <= 0) Then
                chyby.Add({"ZP", "Zdravotnický prostředek bez kódu nebo množství."})
            End If
        End If
        If chyby.Count > 0 Then Throw Odmitnuti(chyby)
        Dim odp As New ulozeni_dokladu_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        Dim p As New PoukazZaznam With {.IdDokladu = NoveCislo("EP"), .Doklad = d, .Stav = SoapPomoc.Prenes(d.StavPoukazu, GetType(stav_elektronickeho_poukazu))}
        Dim zp = Polozky(d)
        For i = 0 To zp.Length - 1
            p.IdZp.Add(p.IdDokladu & (i + 1).ToString("D2"))
        Next
        Poukazy(p.IdDokladu) = p
        odp.Doklad = New ulozeni_dokladu_doklad_odpoved_type With {.ID_Dokladu = p.IdDokladu,
            .ZPL = zp.Select(Function(z, i) New ulozeni_zp_odpoved_type With {.ID_ZP_Zdroj = z.ID_ZP_Zdroj, .ID_ZP = p.IdZp(i)}).ToArray()}
        Return New ZalozitPoukazResponse With {.ZalozeniPredpisuOdpoved = odp}
    End Function

    Public Function ZrusitPoukaz(ByVal r As ZrusitPoukazRequest) As ZrusitPoukazResponse Implements CuepWebServiceSoap.ZrusitPoukaz
        Dim dotaz = r.ZruseniPredpisuDotaz
        Dim id = dotaz?.Doklad?.ID_Dokladu
        Dim odp As New zruseni_dokladu_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        Dim p As PoukazZaznam = Nothing
        If id Is Nothing OrElse Not Poukazy.TryGetValue(id, p) OrElse p.Zruseno Then
            Throw Odmitnuti(New List(Of String()) From {New String() {"DOKLAD", "Poukaz " & id & " neexistuje nebo už byl zrušen."}})
        ElseIf p.Vydeje.Count > 0 Then
            Throw Odmitnuti(New List(Of String()) From {New String() {"STAV", "Poukaz " & id & " už byl vydán a nelze jej zrušit."}})
        Else
            p.Zruseno = True
            p.Zmena = Now
            odp.Doklad = New zruseni_dokladu_doklad_odpoved_type With {.ID_Dokladu = p.IdDokladu, .DatumZruseni = p.Zmena}
        End If
        Return New ZrusitPoukazResponse With {.ZruseniDokladuOdpoved = odp}
    End Function

    Public Function NacistPoukaz(ByVal r As NacistPoukazRequest) As NacistPoukazResponse Implements CuepWebServiceSoap.NacistPoukaz
        Dim dotaz = r.NacteniPredpisuDotaz
        Dim p = Drzeny(dotaz?.Doklad?.Identifikator?.ID_Dokladu)
        Dim d = CType(SoapPomoc.Prenes(p.Doklad, GetType(nacteni_predpisu_doklad_odpoved_type)), nacteni_predpisu_doklad_odpoved_type)
        d.ID_Dokladu = p.IdDokladu
        d.StavPoukazu = p.Stav
        d.Zalozeni = p.Zalozeni
        d.Zmena = p.Zmena
        d.Predepisujici.Uzivatel = New identifikovana_osoba_type With {.Kod = p.Doklad.Predepisujici.Uzivatel, .Jmeno = New jmeno_osoby_type}
        d.Predepisujici.PZS = New identifikovany_poskytovatel_type With {.Kod = p.Doklad.Predepisujici.PZS, .Adresa = New adresa_type}
        If d.Revize IsNot Nothing Then d.Revize.Uzivatel = New identifikovana_osoba_type With {.Jmeno = New jmeno_osoby_type}
        Dim zpl = If(CType(d.Foniatricka, nacteni_poukaz_epo_type), If(CType(d.Opticka, nacteni_poukaz_epo_type), d.Lecebna))?.ZPL
        If zpl IsNot Nothing Then
            For i = 0 To zpl.Length - 1
                zpl(i).ID_ZP = p.IdZp(i)
            Next
        End If
        If p.Vydeje.Count > 0 Then d.DatumUplatneni = p.Vydeje.Last().DatumVydeje : d.DatumUplatneniSpecified = True
        Return New NacistPoukazResponse With {.NacteniPredpisuOdpoved = New nacteni_predpisu_epo_odpoved_type With {.Doklad = d, .ZpravaOdpoved = Odpoved(dotaz.Zprava)}}
    End Function

    Public Function ZmenitStavPoukazu(ByVal r As ZmenitStavPoukazuRequest) As ZmenitStavPoukazuResponse Implements CuepWebServiceSoap.ZmenitStavPoukazu
        Dim dotaz = r.ZmenaStavuPredpisuDotaz
        Dim id = dotaz?.Doklad?.ID_Dokladu
        Dim odp As New ulozeni_dokladu_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        Dim p As PoukazZaznam = Nothing
        If id Is Nothing OrElse Not Poukazy.TryGetValue(id, p) OrElse p.Zruseno Then
            Throw Odmitnuti(New List(Of String()) From {New String() {"DOKLAD", "Poukaz " & id & " neexistuje nebo byl zrušen."}})
        Else
            p.Stav = dotaz.Doklad.Stav
            p.Zmena = Now
            odp.Doklad = New ulozeni_dokladu_doklad_odpoved_type With {.ID_Dokladu = p.IdDokladu}
        End If
        Return New ZmenitStavPoukazuResponse With {.ZmenaStavuPredpisuOdpoved = odp}
    End Function

    Public Function ZalozitVydej(ByVal r As ZalozitVydejRequest) As ZalozitVydejResponse Implements CuepWebServiceSoap.ZalozitVydej
        Dim dotaz = r.ZalozeniVydejeDotaz
        Dim d = dotaz?.Doklad
        Dim chyby As New List(Of String())
        Dim podpis = SoapPomoc.ChybaPodpisu()
        If podpis IsNot Nothing Then chyby.Add({"PODPIS", podpis})
        Dim p As PoukazZaznam = Nothing
        If d Is Nothing OrElse d.ID_Dokladu_EPO Is Nothing OrElse Not Poukazy.TryGetValue(d.ID_Dokladu_EPO, p) OrElse p.Zruseno Then
            chyby.Add({"DOKLAD", "Poukaz " & d?.ID_Dokladu_EPO & " neexistuje nebo byl zrušen."})
        ElseIf d.VZPL Is Nothing OrElse d.VZPL.Length = 0 Then
            chyby.Add({"ZP", "Výdej nemá žádný zdravotnický prostředek."})
        Else
            For Each z In d.VZPL.Where(Function(v) Not p.IdZp.Contains(v?.ID_ZP_EPO, StringComparer.OrdinalIgnoreCase))
                chyby.Add({"ZP", "Prostředek " & z?.ID_ZP_EPO & " není na poukazu " & p.IdDokladu & "."})
            Next
        End If
        If chyby.Count > 0 Then Throw Odmitnuti(chyby)
        Dim odp As New ulozeni_dokladu_odpoved_type With {.ZpravaOdpoved = Odpoved(dotaz?.Zprava)}
        p.Vydeje.Add(d)
        p.Stav = d.StavPoukazu
        p.Zmena = Now
        Dim idVydeje = NoveCislo("VY")
        odp.Doklad = New ulozeni_dokladu_doklad_odpoved_type With {.ID_Dokladu = idVydeje,
            .ZPL = d.VZPL.Select(Function(z, i) New ulozeni_zp_odpoved_type With {.ID_ZP_Zdroj = z.ID_ZP_Zdroj, .ID_ZP = idVydeje & (i + 1).ToString("D2")}).ToArray()}
        Return New ZalozitVydejResponse With {.ZalozeniVydejeOdpoved = odp}
    End Function

    Public Function StahnoutPruvodku(ByVal r As StahnoutPruvodkuRequest) As StahnoutPruvodkuResponse Implements CuepWebServiceSoap.StahnoutPruvodku
        Dim dotaz = r.StazeniPruvodkyDotaz
        Dim p = Drzeny(dotaz?.Doklad?.Identifikator?.ID_Dokladu)
        Dim d = p.Doklad
        Dim radky As New List(Of String) From {"Pruvodka elektronickeho poukazu", "", "ID poukazu: " & p.IdDokladu, "Stav: " & p.Stav.ToString(),
            "Datum vystaveni: " & d.DatumVystaveni.ToString("dd.MM.yyyy"), "Platnost do: " & d.PlatnostDo.ToString("dd.MM.yyyy"),
            "Pacient: " & d.Pacient?.Totoznost?.Jmeno?.Prijmeni & " " & d.Pacient?.Totoznost?.Jmeno?.Jmena & ", pojistovna " & d.Pacient?.ZP,
            "Predepisujici: " & d.Predepisujici?.Uzivatel & ", PZS " & d.Predepisujici?.PZS, "Diagnoza: " & d.Diagnoza, "", "Zdravotnicke prostredky:"}
        Dim zpl = Polozky(d)
        For i = 0 To zpl.Length - 1
            radky.Add("  " & p.IdZp(i) & "  " & zpl(i).Kod & "  " & zpl(i).Nazev & "  " & zpl(i).Mnozstvi & " " & zpl(i).MJ)
        Next
        Return New StahnoutPruvodkuResponse With {.StazeniPruvodkyOdpoved = New stazeni_souboru_odpoved_type With {.Doklad = SoapPomoc.Pdf(radky), .ZpravaOdpoved = Odpoved(dotaz.Zprava)}}
    End Function

    Public Function AppPingAsync(ByVal r As AppPingRequest) As Task(Of AppPingResponse) Implements CuepWebServiceSoap.AppPingAsync
        Return Task.FromResult(AppPing(r))
    End Function

    Public Function AppPingZEPAsync(ByVal r As AppPingZEPRequest) As Task(Of AppPingZEPResponse) Implements CuepWebServiceSoap.AppPingZEPAsync
        Return Task.FromResult(AppPingZEP(r))
    End Function

    Public Function NacistPoukazAsync(ByVal r As NacistPoukazRequest) As Task(Of NacistPoukazResponse) Implements CuepWebServiceSoap.NacistPoukazAsync
        Return Task.FromResult(NacistPoukaz(r))
    End Function

    Public Function ZalozitPoukazAsync(ByVal r As ZalozitPoukazRequest) As Task(Of ZalozitPoukazResponse) Implements CuepWebServiceSoap.ZalozitPoukazAsync
        Return Task.FromResult(ZalozitPoukaz(r))
    End Function

    Public Function ZmenitPoukaz(ByVal r As ZmenitPoukazRequest) As ZmenitPoukazResponse Implements CuepWebServiceSoap.ZmenitPoukaz
        ' This stub answers every call of this operation with a SOAP fault, where the SUKL service
        ' carries out the change. The same holds for each other operation here that throws Neumi.
        Throw SoapPomoc.Neumi("ZmenitPoukaz")
    End Function

    Public Function ZmenitPoukazAsync(ByVal r As ZmenitPoukazRequest) As Task(Of ZmenitPoukazResponse) Implements CuepWebServiceSoap.ZmenitPoukazAsync
        Return Task.FromResult(ZmenitPoukaz(r))
    End Function

    Public Function ZrusitPoukazAsync(ByVal r As ZrusitPoukazRequest) As Task(Of ZrusitPoukazResponse) Implements CuepWebServiceSoap.ZrusitPoukazAsync
        Return Task.FromResult(ZrusitPoukaz(r))
    End Function

    Public Function StahnoutPruvodkuAsync(ByVal r As StahnoutPruvodkuRequest) As Task(Of StahnoutPruvodkuResponse) Implements CuepWebServiceSoap.StahnoutPruvodkuAsync
        Return Task.FromResult(StahnoutPruvodku(r))
    End Function

    Public Function NacistVydej(ByVal r As NacistVydejRequest) As NacistVydejResponse Implements CuepWebServiceSoap.NacistVydej
        Throw SoapPomoc.Neumi("NacistVydej")
    End Function

    Public Function NacistVydejAsync(ByVal r As NacistVydejRequest) As Task(Of NacistVydejResponse) Implements CuepWebServiceSoap.NacistVydejAsync
        Return Task.FromResult(NacistVydej(r))
    End Function

    Public Function ZalozitVydejAsync(ByVal r As ZalozitVydejRequest) As Task(Of ZalozitVydejResponse) Implements CuepWebServiceSoap.ZalozitVydejAsync
        Return Task.FromResult(ZalozitVydej(r))
    End Function

    Public Function ZmenitVydej(ByVal r As ZmenitVydejRequest) As ZmenitVydejResponse Implements CuepWebServiceSoap.ZmenitVydej
        Throw SoapPomoc.Neumi("ZmenitVydej")
    End Function

    Public Function ZmenitVydejAsync(ByVal r As ZmenitVydejRequest) As Task(Of ZmenitVydejResponse) Implements CuepWebServiceSoap.ZmenitVydejAsync
        Return Task.FromResult(ZmenitVydej(r))
    End Function

    Public Function ZrusitVydej(ByVal r As ZrusitVydejRequest) As ZrusitVydejResponse Implements CuepWebServiceSoap.ZrusitVydej
        Throw SoapPomoc.Neumi("ZrusitVydej")
    End Function

    Public Function ZrusitVydejAsync(ByVal r As ZrusitVydejRequest) As Task(Of ZrusitVydejResponse) Implements CuepWebServiceSoap.ZrusitVydejAsync
        Return Task.FromResult(ZrusitVydej(r))
    End Function

    Public Function ZalozitReklamaci(ByVal r As ZalozitReklamaciRequest) As ZalozitReklamaciResponse Implements CuepWebServiceSoap.ZalozitReklamaci
        Throw SoapPomoc.Neumi("ZalozitReklamaci")
    End Function

    Public Function ZalozitReklamaciAsync(ByVal r As ZalozitReklamaciRequest) As Task(Of ZalozitReklamaciResponse) Implements CuepWebServiceSoap.ZalozitReklamaciAsync
        Return Task.FromResult(ZalozitReklamaci(r))
    End Function

    Public Function NacistReklamaci(ByVal r As NacistReklamaciRequest) As NacistReklamaciResponse Implements CuepWebServiceSoap.NacistReklamaci
        Throw SoapPomoc.Neumi("NacistReklamaci")
    End Function

    Public Function NacistReklamaciAsync(ByVal r As NacistReklamaciRequest) As Task(Of NacistReklamaciResponse) Implements CuepWebServiceSoap.NacistReklamaciAsync
        Return Task.FromResult(NacistReklamaci(r))
    End Function

    Public Function ZrusitReklamaci(ByVal r As ZrusitReklamaciRequest) As ZrusitReklamaciResponse Implements CuepWebServiceSoap.ZrusitReklamaci
        Throw SoapPomoc.Neumi("ZrusitReklamaci")
    End Function

    Public Function ZrusitReklamaciAsync(ByVal r As ZrusitReklamaciRequest) As Task(Of ZrusitReklamaciResponse) Implements CuepWebServiceSoap.ZrusitReklamaciAsync
        Return Task.FromResult(ZrusitReklamaci(r))
    End Function

    Public Function NacistInformaceOZrusenemPoukazu(ByVal r As NacistInformaceOZrusenemPoukazuRequest) As NacistInformaceOZrusenemPoukazuResponse Implements CuepWebServiceSoap.NacistInformaceOZrusenemPoukazu
        Throw SoapPomoc.Neumi("NacistInformaceOZrusenemPoukazu")
    End Function

    Public Function NacistInformaceOZrusenemPoukazuAsync(ByVal r As NacistInformaceOZrusenemPoukazuRequest) As Task(Of NacistInformaceOZrusenemPoukazuResponse) Implements CuepWebServiceSoap.NacistInformaceOZrusenemPoukazuAsync
        Return Task.FromResult(NacistInformaceOZrusenemPoukazu(r))
    End Function

    Public Function NacistInformaceOZrusenemVydeji(ByVal r As NacistInformaceOZrusenemVydejiRequest) As NacistInformaceOZrusenemVydejiResponse Implements CuepWebServiceSoap.NacistInformaceOZrusenemVydeji
        Throw SoapPomoc.Neumi("NacistInformaceOZrusenemVydeji")
    End Function

    Public Function NacistInformaceOZrusenemVydejiAsync(ByVal r As NacistInformaceOZrusenemVydejiRequest) As Task(Of NacistInformaceOZrusenemVydejiResponse) Implements CuepWebServiceSoap.NacistInformaceOZrusenemVydejiAsync
        Return Task.FromResult(NacistInformaceOZrusenemVydeji(r))
    End Function

    Public Function ZmenitStavPoukazuAsync(ByVal r As ZmenitStavPoukazuRequest) As Task(Of ZmenitStavPoukazuResponse) Implements CuepWebServiceSoap.ZmenitStavPoukazuAsync
        Return Task.FromResult(ZmenitStavPoukazu(r))
    End Function

    Public Function ZmenitStavSchvalovaniPoukazu(ByVal r As ZmenitStavSchvalovaniPoukazuRequest) As ZmenitStavSchvalovaniPoukazuResponse Implements CuepWebServiceSoap.ZmenitStavSchvalovaniPoukazu
        Throw SoapPomoc.Neumi("ZmenitStavSchvalovaniPoukazu")
    End Function

    Public Function ZmenitStavSchvalovaniPoukazuAsync(ByVal r As ZmenitStavSchvalovaniPoukazuRequest) As Task(Of ZmenitStavSchvalovaniPoukazuResponse) Implements CuepWebServiceSoap.ZmenitStavSchvalovaniPoukazuAsync
        Return Task.FromResult(ZmenitStavSchvalovaniPoukazu(r))
    End Function

    Public Function ZmenitUdajePoukazu(ByVal r As ZmenitUdajePoukazuRequest) As ZmenitUdajePoukazuResponse Implements CuepWebServiceSoap.ZmenitUdajePoukazu
        Throw SoapPomoc.Neumi("ZmenitUdajePoukazu")
    End Function

    Public Function ZmenitUdajePoukazuAsync(ByVal r As ZmenitUdajePoukazuRequest) As Task(Of ZmenitUdajePoukazuResponse) Implements CuepWebServiceSoap.ZmenitUdajePoukazuAsync
        Return Task.FromResult(ZmenitUdajePoukazu(r))
    End Function

    Public Function SeznamPredpisuDleDokladuPoukaz(ByVal r As SeznamPredpisuDleDokladuPoukazRequest) As SeznamPredpisuDleDokladuPoukazResponse Implements CuepWebServiceSoap.SeznamPredpisuDleDokladuPoukaz
        Throw SoapPomoc.Neumi("SeznamPredpisuDleDokladuPoukaz")
    End Function

    Public Function SeznamPredpisuDleDokladuPoukazAsync(ByVal r As SeznamPredpisuDleDokladuPoukazRequest) As Task(Of SeznamPredpisuDleDokladuPoukazResponse) Implements CuepWebServiceSoap.SeznamPredpisuDleDokladuPoukazAsync
        Return Task.FromResult(SeznamPredpisuDleDokladuPoukaz(r))
    End Function

    Public Function PripravitVydeje(ByVal r As PripravitVydejeRequest) As PripravitVydejeResponse Implements CuepWebServiceSoap.PripravitVydeje
        Throw SoapPomoc.Neumi("PripravitVydeje")
    End Function

    Public Function PripravitVydejeAsync(ByVal r As PripravitVydejeRequest) As Task(Of PripravitVydejeResponse) Implements CuepWebServiceSoap.PripravitVydejeAsync
        Return Task.FromResult(PripravitVydeje(r))
    End Function

    Public Function StahnoutVydeje(ByVal r As StahnoutVydejeRequest) As StahnoutVydejeResponse Implements CuepWebServiceSoap.StahnoutVydeje
        Throw SoapPomoc.Neumi("StahnoutVydeje")
    End Function

    Public Function StahnoutVydejeAsync(ByVal r As StahnoutVydejeRequest) As Task(Of StahnoutVydejeResponse) Implements CuepWebServiceSoap.StahnoutVydejeAsync
        Return Task.FromResult(StahnoutVydeje(r))
    End Function

    Public Function PrevzitVydeje(ByVal r As PrevzitVydejeRequest) As PrevzitVydejeResponse Implements CuepWebServiceSoap.PrevzitVydeje
        Throw SoapPomoc.Neumi("PrevzitVydeje")
    End Function

    Public Function PrevzitVydejeAsync(ByVal r As PrevzitVydejeRequest) As Task(Of PrevzitVydejeResponse) Implements CuepWebServiceSoap.PrevzitVydejeAsync
        Return Task.FromResult(PrevzitVydeje(r))
    End Function

    Public Function PripojitPrilohu(ByVal r As PripojitPrilohuRequest) As PripojitPrilohuResponse Implements CuepWebServiceSoap.PripojitPrilohu
        Throw SoapPomoc.Neumi("PripojitPrilohu")
    End Function

    Public Function PripojitPrilohuAsync(ByVal r As PripojitPrilohuRequest) As Task(Of PripojitPrilohuResponse) Implements CuepWebServiceSoap.PripojitPrilohuAsync
        Return Task.FromResult(PripojitPrilohu(r))
    End Function

    Public Function SeznamPriloh(ByVal r As SeznamPrilohRequest) As SeznamPrilohResponse Implements CuepWebServiceSoap.SeznamPriloh
        Throw SoapPomoc.Neumi("SeznamPriloh")
    End Function

    Public Function SeznamPrilohAsync(ByVal r As SeznamPrilohRequest) As Task(Of SeznamPrilohResponse) Implements CuepWebServiceSoap.SeznamPrilohAsync
        Return Task.FromResult(SeznamPriloh(r))
    End Function

    Public Function NacistPrilohu(ByVal r As NacistPrilohuRequest) As NacistPrilohuResponse Implements CuepWebServiceSoap.NacistPrilohu
        Throw SoapPomoc.Neumi("NacistPrilohu")
    End Function

    Public Function NacistPrilohuAsync(ByVal r As NacistPrilohuRequest) As Task(Of NacistPrilohuResponse) Implements CuepWebServiceSoap.NacistPrilohuAsync
        Return Task.FromResult(NacistPrilohu(r))
    End Function

    Public Function ZrusitPrilohu(ByVal r As ZrusitPrilohuRequest) As ZrusitPrilohuResponse Implements CuepWebServiceSoap.ZrusitPrilohu
        Throw SoapPomoc.Neumi("ZrusitPrilohu")
    End Function

    Public Function ZrusitPrilohuAsync(ByVal r As ZrusitPrilohuRequest) As Task(Of ZrusitPrilohuResponse) Implements CuepWebServiceSoap.ZrusitPrilohuAsync
        Return Task.FromResult(ZrusitPrilohu(r))
    End Function

    Public Function SeznamKeSchvaleni(ByVal r As SeznamKeSchvaleniRequest) As SeznamKeSchvaleniResponse Implements CuepWebServiceSoap.SeznamKeSchvaleni
        Throw SoapPomoc.Neumi("SeznamKeSchvaleni")
    End Function

    Public Function SeznamKeSchvaleniAsync(ByVal r As SeznamKeSchvaleniRequest) As Task(Of SeznamKeSchvaleniResponse) Implements CuepWebServiceSoap.SeznamKeSchvaleniAsync
        Return Task.FromResult(SeznamKeSchvaleni(r))
    End Function

    Public Function ProvestSchvaleni(ByVal r As ProvestSchvaleniRequest) As ProvestSchvaleniResponse Implements CuepWebServiceSoap.ProvestSchvaleni
        Throw SoapPomoc.Neumi("ProvestSchvaleni")
    End Function

    Public Function ProvestSchvaleniAsync(ByVal r As ProvestSchvaleniRequest) As Task(Of ProvestSchvaleniResponse) Implements CuepWebServiceSoap.ProvestSchvaleniAsync
        Return Task.FromResult(ProvestSchvaleni(r))
    End Function

    Public Function SeznamPoukazuZmena(ByVal r As SeznamPoukazuZmenaRequest) As SeznamPoukazuZmenaResponse Implements CuepWebServiceSoap.SeznamPoukazuZmena
        Throw SoapPomoc.Neumi("SeznamPoukazuZmena")
    End Function

    Public Function SeznamPoukazuZmenaAsync(ByVal r As SeznamPoukazuZmenaRequest) As Task(Of SeznamPoukazuZmenaResponse) Implements CuepWebServiceSoap.SeznamPoukazuZmenaAsync
        Return Task.FromResult(SeznamPoukazuZmena(r))
    End Function

    Public Function SeznamPoukazuSignalniKod(ByVal r As SeznamPoukazuSignalniKodRequest) As SeznamPoukazuSignalniKodResponse Implements CuepWebServiceSoap.SeznamPoukazuSignalniKod
        Throw SoapPomoc.Neumi("SeznamPoukazuSignalniKod")
    End Function

    Public Function SeznamPoukazuSignalniKodAsync(ByVal r As SeznamPoukazuSignalniKodRequest) As Task(Of SeznamPoukazuSignalniKodResponse) Implements CuepWebServiceSoap.SeznamPoukazuSignalniKodAsync
        Return Task.FromResult(SeznamPoukazuSignalniKod(r))
    End Function

    Public Function OveritMnozstevniLimit(ByVal r As OveritMnozstevniLimitRequest) As OveritMnozstevniLimitResponse Implements CuepWebServiceSoap.OveritMnozstevniLimit
        Throw SoapPomoc.Neumi("OveritMnozstevniLimit")
    End Function

    Public Function OveritMnozstevniLimitAsync(ByVal r As OveritMnozstevniLimitRequest) As Task(Of OveritMnozstevniLimitResponse) Implements CuepWebServiceSoap.OveritMnozstevniLimitAsync
        Return Task.FromResult(OveritMnozstevniLimit(r))
    End Function

    Public Function GetAppInfo(ByVal r As GetAppInfoRequest) As GetAppInfoResponse Implements CuepWebServiceSoap.GetAppInfo
        Throw SoapPomoc.Neumi("GetAppInfo")
    End Function

    Public Function GetAppInfoAsync(ByVal r As GetAppInfoRequest) As Task(Of GetAppInfoResponse) Implements CuepWebServiceSoap.GetAppInfoAsync
        Return Task.FromResult(GetAppInfo(r))
    End Function
End Class

''' <summary>What the SOAP stand-ins share: the host, the signature check, copying by name, a plain PDF.</summary>
Public Class SoapPomoc
    Implements IDispatchMessageInspector, IEndpointBehavior

    Private Const Podpis As String = "PodpisChyba"

    ''' <summary>Opens a ServiceHost of the service type on http://127.0.0.1:port/cesta, with the signature check.</summary>
    Public Shared Function Otevri(ByVal sluzba As Type, ByVal kontrakt As Type, ByVal port As Integer, ByVal cesta As String) As ServiceHost
        Dim h As New ServiceHost(sluzba, New Uri("http://" & Host & ":" & port & "/" & cesta))
        Dim ep = h.AddServiceEndpoint(kontrakt, New BasicHttpBinding(BasicHttpSecurityMode.None) With {.MaxReceivedMessageSize = 16000000, .HostNameComparisonMode = HostNameComparisonMode.Exact}, "")
        ep.EndpointBehaviors.Add(New SoapPomoc())
        h.Description.Behaviors.Find(Of ServiceDebugBehavior)().IncludeExceptionDetailInFaults = True
        Otevri_Host(h)
        Return h
    End Function

    ''' <summary>
    ''' Mono's ServiceHost.Open leaves its TransactionScope behind as the ambient transaction of the
    ''' thread that opens it, and SQLite's Open then fails there: the host opens on a thread of its own.
    ''' </summary>
    Public Shared Sub Otevri_Host(ByVal h As ServiceHost)
        Dim chyba As Exception = Nothing
        Dim vlakno As New Threading.Thread(Sub()
                                               Try
                                                   h.Open()
                                               Catch ex As Exception
                                                   chyba = ex
                                               End Try
                                           End Sub)
        vlakno.Start()
        vlakno.Join()
        If chyba IsNot Nothing Then Throw chyba
    End Sub

    Public Shared Function Neumi(ByVal operace As String) As FaultException
        Return New FaultException("Operaci " & operace & " zástupná služba neposkytuje.")
    End Function

    ''' <summary>Nothing when the current request element carries a valid enveloped signature, else why not.</summary>
    Public Shared Function ChybaPodpisu() As String
        Dim v As Object = Nothing
        If Not OperationContext.Current.IncomingMessageProperties.TryGetValue(Podpis, v) Then Return "Podpis zprávy nelze ověřit."
        Return If(CStr(v) = "", Nothing, CStr(v))
    End Function

    ''' <summary>Checks the request element as HackBehavior signed it: loaded alone, Signature child, reference URI "".</summary>
    Public Function AfterReceiveRequest(ByRef request As Message, ByVal channel As IClientChannel, ByVal instanceContext As InstanceContext) As Object Implements IDispatchMessageInspector.AfterReceiveRequest
        Dim kopie = request.CreateBufferedCopy(Integer.MaxValue)
        request = kopie.CreateMessage()
        Dim chyba As String = Nothing
        Try
            Dim obalka As New XmlDocument()
            obalka.LoadXml(kopie.CreateMessage().ToString())
            Dim ns As New XmlNamespaceManager(obalka.NameTable)
            ns.AddNamespace("s", "http://schemas.xmlsoap.org/soap/envelope/")
            Dim prvek = CType(obalka.SelectSingleNode("//s:Body/*", ns), XmlElement)
            Dim doc As New XmlDocument()
            doc.LoadXml(prvek.OuterXml)
            Dim sig = doc.DocumentElement.ChildNodes.OfType(Of XmlElement)().FirstOrDefault(Function(e) e.LocalName = "Signature" AndAlso e.NamespaceURI = SignedXml.XmlDsigNamespaceUrl)
            If sig Is Nothing Then
                chyba = "Zpráva není podepsána."
            Else
                Dim sx As New SignedXml(doc)
                sx.LoadXml(sig)
                If Not sx.CheckSignature() Then chyba = "Podpis zprávy je neplatný."
            End If
        Catch ex As Exception
            chyba = "Podpis zprávy nelze ověřit: " & ex.Message
        End Try
        OperationContext.Current.IncomingMessageProperties(Podpis) = If(chyba, "")
        Return Nothing
    End Function

    Public Sub BeforeSendReply(ByRef reply As Message, ByVal correlationState As Object) Implements IDispatchMessageInspector.BeforeSendReply
    End Sub

    Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        endpointDispatcher.DispatchRuntime.MessageInspectors.Add(Me)
    End Sub

    Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
    End Sub

    Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
    End Sub

    Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
    End Sub

    ''' <summary>
    ''' A new object of type t with the properties of o that t has under the same name: values of a fitting
    ''' type as they are, enums by name, arrays item by item, other classes the same way. What doesn't fit stays empty.
    ''' </summary>
    Public Shared Function Prenes(ByVal o As Object, ByVal t As Type) As Object
        If o Is Nothing OrElse t.IsAssignableFrom(o.GetType()) Then Return o
        If t.IsEnum Then Return If([Enum].IsDefined(t, o.ToString()), [Enum].Parse(t, o.ToString()), Nothing)
        If t.IsArray Then
            Dim z = TryCast(o, Array)
            If z Is Nothing Then Return Nothing
            Dim c = Array.CreateInstance(t.GetElementType(), z.Length)
            For i = 0 To z.Length - 1
                c.SetValue(Prenes(z.GetValue(i), t.GetElementType()), i)
            Next
            Return c
        End If
        If Not t.IsClass OrElse t Is GetType(String) OrElse o.GetType().IsValueType OrElse TypeOf o Is String Then Return Nothing
        Dim cil = Activator.CreateInstance(t)
        For Each p In t.GetProperties().Where(Function(x) x.CanWrite)
            Dim q = o.GetType().GetProperty(p.Name)
            Dim v = If(q Is Nothing, Nothing, Prenes(q.GetValue(o), p.PropertyType))
            If v IsNot Nothing Then p.SetValue(cil, v)
        Next
        Return cil
    End Function

    ''' <summary>
    ''' A plain PDF (A4, 10 pt, 60 lines a page) with the given lines, made by PDFsharp in the font its
    ''' package ships (Segoe WP, through its FailsafeFontResolver), so no font need be installed.
    ''' </summary>
    Public Shared Function Pdf(ByVal radky As IEnumerable(Of String)) As Byte()
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
        Dim doc As New PdfSharp.Pdf.PdfDocument
        Dim pismo As New XFont("Segoe WP", 10)
        For Each stranka In radky.Select(Function(r, i) New With {r, i}).GroupBy(Function(x) x.i \ 60)
            Using g = XGraphics.FromPdfPage(doc.AddPage())
                For Each x In stranka
                    g.DrawString(If(x.r, ""), pismo, XBrushes.Black, 50, 50 + (x.i Mod 60) * 13)
                Next
            End Using
        Next
        Using ms As New MemoryStream
            doc.Save(ms)
            Return ms.ToArray()
        End Using
    End Function
End Class
