' Stand-in of the ISIN REST service of ÚZIS (api.uzis.cz/api/) that MelvoVan's ISIN window calls:
' plain HTTP on 127.0.0.1, port Ports.Isin, resources under any prefix ending before v1/ or v2/.
' It holds patients, vaccinations with their doses, the vaccination waiting list, COVID tests and
' drug requests in memory, loaded from a JSON data file (switch ISINDATA, else Data\Isin.json
' beside the program) and changed by the calls; answers in the JSON the window's entities read,
' with {"errors":[{"fieldName","message"}]} and status 400 on bad input, and makes the vaccination
' certificate as a one-page PDF from the held vaccination.
Imports System.Collections.Specialized
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class Isin
    Private Shared _listener As HttpListener
    Private Shared ReadOnly Zamek As New Object
    ''' <summary>Held data: pacienti, vakcinace (each with davky), ockovaciSeznam, covidTesty (by patient id), lekoveZadanky, pracoviste.</summary>
    Public Shared Data As JObject

    Private Class ChybaIsin
        Inherits Exception
        Public ReadOnly Pole As String
        Public Sub New(ByVal pole As String, ByVal zprava As String)
            MyBase.New(zprava)
            Me.Pole = pole
        End Sub
    End Class

    ''' <summary>Starter: the data file follows the switch ISINDATA, else Data\Isin.json beside the program.</summary>
    Public Shared Sub Start(ByVal args As String())
        Dim i = Array.FindIndex(args, Function(a) a.ToUpperInvariant() = "ISINDATA")
        Start(If(i >= 0 AndAlso i + 1 < args.Length, args(i + 1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Isin.json")))
        Console.WriteLine("Isin: http://" & Host & ":" & Ports.Isin & "/api/")
    End Sub

    ''' <summary>Loads inDataSoubor (when it exists) and serves until Zastav.</summary>
    Public Shared Sub Start(ByVal inDataSoubor As String)
        Data = If(File.Exists(inDataSoubor), JObject.Parse(File.ReadAllText(inDataSoubor)), New JObject)
        For Each klic In {"pacienti", "vakcinace", "ockovaciSeznam", "lekoveZadanky", "pracoviste"}
            If Data(klic) Is Nothing Then Data(klic) = New JArray
        Next
        If Data("covidTesty") Is Nothing Then Data("covidTesty") = New JObject
        _listener = Naslouchej(Ports.Isin, "Isin", AddressOf Obsluha)
    End Sub

    Public Shared Sub Zastav()
        If _listener IsNot Nothing Then _listener.Close()
        _listener = Nothing
    End Sub

    ''' <summary>
    ''' No client certificate or other credential is asked for. The real ISIN API authenticates the
    ''' calling system by its client certificate.
    ''' </summary>
    Private Shared Sub Obsluha(ByVal ctx As HttpListenerContext)
        Dim data As Byte(), typ = "application/json; charset=utf-8"
        Try
            Dim telo As String
            Using sr As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                telo = sr.ReadToEnd()
            End Using
            Dim cesta = ctx.Request.Url.AbsolutePath.Split("/"c).Where(Function(s) s <> "").Select(Function(s) Uri.UnescapeDataString(s)).ToList()
            Dim od = cesta.FindIndex(Function(s) s.ToLowerInvariant() = "v1" OrElse s.ToLowerInvariant() = "v2")
            If od < 0 Then Throw New ChybaIsin("", "Neznámý zdroj: " & ctx.Request.Url.AbsolutePath)
            Dim vysledek As Object
            SyncLock Zamek
                vysledek = Zpracuj(ctx.Request.HttpMethod, cesta.Skip(od).ToArray(), ctx.Request.QueryString,
                                   If(telo.Trim().StartsWith("{"), JObject.Parse(telo), New JObject))
            End SyncLock
            If TypeOf vysledek Is Byte() Then
                data = CType(vysledek, Byte()) : typ = "application/pdf"
            Else
                data = Encoding.UTF8.GetBytes(CType(vysledek, JToken).ToString(Formatting.None))
            End If
        Catch ex As Exception
            Dim pole = If(TryCast(ex, ChybaIsin)?.Pole, "")
            ctx.Response.StatusCode = If(TypeOf ex Is ChybaIsin, 400, 500)
            Dim chyby As New JObject From {{"errors", New JArray(New JObject From {{"fieldName", pole}, {"message", ex.Message}})}}
            data = Encoding.UTF8.GetBytes(chyby.ToString(Formatting.None))
        End Try
        Odpovez(ctx, data, typ)
    End Sub

#Region "Zdroje"
    Private Shared Function Zpracuj(ByVal metoda As String, ByVal c As String(), ByVal q As NameValueCollection, ByVal telo As JObject) As Object
        Dim zdroj = String.Join("/", c.Take(3)).ToLowerInvariant()
        Dim arg = Function(i As Integer) If(c.Length > i, c(i), "")
        ' pracovník (povinný pro v1): v těle (pracovnik.nrzpCislo, pcz) nebo v dotazu (pracovnikNrzpCislo, pcz)
        Dim prac = TryCast(telo("pracovnik"), JObject)
        Dim nrzp As String = If(prac?.Value(Of String)("nrzpCislo"), q("pracovnikNrzpCislo"))
        Dim pcz As String = If(prac?.Value(Of String)("pcz"), q("pcz"))
        If String.IsNullOrWhiteSpace(pcz) AndAlso zdroj.StartsWith("v1") Then Throw New ChybaIsin("pcz", "Není vyplněno PČZ pracoviště.")
        If String.IsNullOrWhiteSpace(nrzp) AndAlso zdroj.StartsWith("v1") Then Throw New ChybaIsin("pracovnikNrzpCislo", "Není vyplněno číslo NRZP pracovníka.")

        Select Case zdroj
            Case "v1/pacienti/vyhledatpacientadleid", "v2/pacienti/vyhledatpacientadleid"
                Return Pacient(arg(3))
            Case "v1/pacienti/vyhledatdlejmenoprijmenirc"
                Dim nalez = Pole("pacienti").FirstOrDefault(Function(p) Bez(p("jmeno")) = Bez(arg(3)) AndAlso Bez(p("prijmeni")) = Bez(arg(4)) AndAlso
                                                               Bez(p("cisloPojistence")).Replace("/", "") = Bez(arg(5)).Replace("/", ""))
                If nalez Is Nothing Then Return New JObject From {{"vysledek", "PacientNenalezen"}, {"vysledekZprava", "Pacient nebyl v registru nalezen."}}
                Return New JObject From {{"vysledek", "PacientNalezen"}, {"pacient", nalez}}
            Case "v1/pacienti/vytvorpacientacizince"
                Povinne(telo, "jmeno", "prijmeni", "datumNarozeni", "zemeObcanstviKod")
                If Pole("pacienti").Any(Function(p) Bez(p("jmeno")) = Bez(telo("jmeno")) AndAlso Bez(p("prijmeni")) = Bez(telo("prijmeni")) AndAlso
                                            p.Value(Of Date)("datumNarozeni") = telo.Value(Of Date)("datumNarozeni")) Then
                    Throw New ChybaIsin("", "Pacient se stejným jménem, příjmením a datem narození již existuje.")
                End If
                Dim novy = CType(telo.DeepClone(), JObject)
                novy.Remove("pracovnik")
                novy("id") = (Pole("pacienti").Select(Function(x) CLng(Val(x.Value(Of String)("id")))).DefaultIfEmpty(1000000000).Max() + 1).ToString("0000000000")
                novy("jeCizinec") = True
                Pole("pacienti").Add(novy)
                Return novy
            Case "v1/pacienti/aktualizujkontaktniudajepacienta"
                Povinne(telo, "id")
                Dim p = Pacient(telo.Value(Of String)("id"))
                For Each v In telo.Properties().Where(Function(x) x.Name <> "pracovnik" AndAlso x.Name <> "id")
                    p(v.Name) = v.Value
                Next
                Return p
            Case "v1/vakcinace/nacistvakcinacepacienta"
                Pacient(arg(3))
                Return New JArray(Pole("vakcinace").Where(Function(v) v.Value(Of String)("pacientId") = arg(3)))
            Case "v1/vakcinace/nacistvakcinacidleid"
                Return Vakcinace(arg(3))
            Case "v1/vakcinace/vytvornebozmenvakcinaci"
                Povinne(telo, "pacientId", "typOckovaniKod")
                Pacient(telo.Value(Of String)("pacientId"))
                Dim v As JObject
                If String.IsNullOrWhiteSpace(telo.Value(Of String)("id")) Then
                    v = New JObject From {{"id", NoveId()}, {"stav", "Indikovano"}, {"davky", New JArray}, {"subjekt", Subjekt(pcz, nrzp)}}
                    Pole("vakcinace").Add(v)
                Else
                    v = Vakcinace(telo.Value(Of String)("id"))
                End If
                For Each k In {"pacientId", "typOckovaniKod", "indikace", "indikaceJina"}
                    v(k) = telo(k)
                Next
                v("typOckovaniNazev") = telo("typOckovaniKod")
                Return v
            Case "v1/vakcinace/zmenstavvakcinace"
                Dim v = Vakcinace(arg(3))
                If {"Ukoncene", "Zruseno", "Probihajici", "Indikovano"}.All(Function(s) s.ToLowerInvariant() <> arg(4).ToLowerInvariant()) Then
                    Throw New ChybaIsin("stavVakcinace", "Neznámý stav vakcinace: " & arg(4))
                End If
                v("stav") = arg(4)
                Return v
            Case "v1/vakcinace/vytvornebozmendavku"
                Povinne(telo, "vakcinaceId", "ockovaciLatkaKod", "datumVakcinace", "sarze", "typVykonuKod")
                Dim v = Vakcinace(telo.Value(Of String)("vakcinaceId"))
                If v.Value(Of String)("stav") = "Zruseno" OrElse v.Value(Of String)("stav") = "Ukoncene" Then
                    Throw New ChybaIsin("vakcinaceId", "Vakcinace je ve stavu " & v.Value(Of String)("stav") & ", dávku nelze zapsat.")
                End If
                Dim davky = CType(v("davky"), JArray)
                Dim d = CType(davky.FirstOrDefault(Function(x) x.Value(Of String)("id") = telo.Value(Of String)("id") AndAlso telo.Value(Of String)("id") IsNot Nothing), JObject)
                If d Is Nothing Then
                    If Not String.IsNullOrWhiteSpace(telo.Value(Of String)("id")) Then Throw New ChybaIsin("id", "Dávka nebyla nalezena.")
                    d = New JObject From {{"id", NoveId()}, {"subjekt", Subjekt(pcz, nrzp)}, {"pcz", pcz}}
                    davky.Add(d)
                End If
                For Each x In telo.Properties().Where(Function(p) p.Name <> "pracovnik" AndAlso p.Name <> "id" AndAlso p.Name <> "stav")
                    d(x.Name) = x.Value
                Next
                For Each k In {"ockovaciLatka", "typVykonu", "aplikacniCesta", "mistoAplikace"}
                    d(k & "Nazev") = d(k & "Kod")
                Next
                If v.Value(Of String)("stav") = "Indikovano" Then v("stav") = "Probihajici"
                Return d
            Case "v2/vakcinace/smazatdavku"
                For Each v In Pole("vakcinace")
                    Dim d = CType(v("davky"), JArray).FirstOrDefault(Function(x) x.Value(Of String)("id") = arg(3))
                    If d IsNot Nothing Then
                        d.Remove()
                        Return New JObject From {{"message", "Dávka byla smazána."}}
                    End If
                Next
                Throw New ChybaIsin("id", "Dávka " & arg(3) & " nebyla nalezena.")
            Case "v1/vakcinace/nacistvakcinacecertifikatpdf"
                Return Certifikat(Vakcinace(arg(3)))
            Case "v1/vakcinace/nacistmojeockovani"
                Dim od As Date = Date.Parse(arg(3), Nothing, Globalization.DateTimeStyles.RoundtripKind).Date
                Dim [do] As Date = Date.Parse(arg(4), Nothing, Globalization.DateTimeStyles.RoundtripKind).Date
                Dim vysl As New JArray
                For Each v In Pole("vakcinace")
                    Dim p = Pole("pacienti").FirstOrDefault(Function(x) x.Value(Of String)("id") = v.Value(Of String)("pacientId"))
                    For Each d In v("davky").Where(Function(x) x.Value(Of String)("pcz") = pcz AndAlso x.Value(Of Date)("datumVakcinace").Date >= od AndAlso x.Value(Of Date)("datumVakcinace").Date <= [do])
                        Dim r = PacientSouhrn(p)
                        For Each k In {"kontaktniEmail", "kontaktniMobilniTelefon", "zdravotniPojistovnaKod"}
                            r(k) = p?(k)
                        Next
                        For Each k In {"ockovaciLatkaKod", "ockovaciLatkaNazev", "datumVakcinace", "sarze", "expirace", "typVykonuKod"}
                            r(k) = d(k)
                        Next
                        r("typOckovaniKod") = v("typOckovaniKod") : r("typOckovaniNazev") = v("typOckovaniNazev")
                        r("vakcinaceId") = v("id") : r("davkaId") = d("id") : r("stavVakcinace") = v("stav")
                        r("jmenoAPrijmeniUzivatele") = d("subjekt")?("jmenoAPrijmeniUzivatele")
                        vysl.Add(r)
                    Next
                Next
                Return vysl
            Case "v1/vakcinace/nacistpacientynaockovacimseznamu"
                Dim vcetne = String.Equals(q("vcetneOdebranych"), "true", StringComparison.OrdinalIgnoreCase)
                Dim vysl As New JArray
                For Each s In Pole("ockovaciSeznam").Where(Function(x) x.Value(Of String)("pcz") = pcz AndAlso (vcetne OrElse x.Value(Of Boolean)("platny")))
                    Dim datum = s.Value(Of Date)("datumPlanovanehoOckovani")
                    If q("datumOd") IsNot Nothing AndAlso datum.Date < DatumZ(q("datumOd")) Then Continue For
                    If q("datumDo") IsNot Nothing AndAlso datum.Date > DatumZ(q("datumDo")) Then Continue For
                    Dim r = PacientSouhrn(Pacient(s.Value(Of String)("pacientId")))
                    r("datumPlanovanehoOckovani") = s("datumPlanovanehoOckovani") : r("platny") = s("platny")
                    vysl.Add(r)
                Next
                Return vysl
            Case "v1/vakcinace/jemoznepridatpacientanaockovaciseznam"
                Pacient(arg(3))
                Return New JObject From {{"centralniRegistraceResult", If(NaSeznamu(arg(3)) Is Nothing, "OK", "JeNaOckovacimSeznamu")},
                                         {"pacientValidaceResult", True}, {"warningMessage", "OK"}, {"errorMessage", "OK"}}
            Case "v1/vakcinace/pridatnaockovaciseznam"
                Pacient(arg(3))
                If NaSeznamu(arg(3)) IsNot Nothing Then Return New JObject From {{"centralniRegistraceResult", "JeNaOckovacimSeznamu"}}
                Dim datum = If(q("datumPlanovanehoOckovani"), telo.Value(Of String)("datumPlanovanehoOckovani"))
                Pole("ockovaciSeznam").Add(New JObject From {{"pacientId", arg(3)}, {"pcz", pcz},
                                           {"datumPlanovanehoOckovani", If(datum Is Nothing, Date.Today, DatumZ(datum))}, {"platny", True}})
                Return New JObject From {{"centralniRegistraceResult", "OK"}}
            Case "v1/vakcinace/zmenitdatumplanovanehoockovani", "v1/vakcinace/odebratpacientazockovacihoseznamu"
                Pacient(arg(3))
                Dim s = NaSeznamu(arg(3))
                If s Is Nothing Then Return New JObject From {{"vysledek", "NeniNaOckovacimSeznamu"}}
                If s.Value(Of String)("pcz") <> pcz Then Return New JObject From {{"vysledek", "PacientNeniMuj"}}
                If zdroj.StartsWith("v1/vakcinace/zmenit") Then
                    Dim datum = If(q("datumPlanovanehoOckovani"), telo.Value(Of String)("datumPlanovanehoOckovani"))
                    If datum Is Nothing Then Throw New ChybaIsin("datumPlanovanehoOckovani", "Není vyplněno datum plánovaného očkování.")
                    s("datumPlanovanehoOckovani") = DatumZ(datum)
                Else
                    s("platny") = False
                End If
                Return New JObject From {{"vysledek", "OK"}}
            Case "v1/vakcinace/nacistmojepacientyockovanicovid19"
                Dim vysl As New List(Of JObject)
                For Each p In Pole("pacienti")
                    Dim id = p.Value(Of String)("id")
                    Dim stavy = Pole("vakcinace").Where(Function(v) v.Value(Of String)("pacientId") = id).Select(Function(v) v.Value(Of String)("stav")).ToList()
                    Dim r = PacientSouhrn(p)
                    r("registraceOckovani") = p.Value(Of Boolean?)("registraceOckovani").GetValueOrDefault()
                    r("rezervaceOckovani") = p.Value(Of Boolean?)("rezervaceOckovani").GetValueOrDefault()
                    r("naOckovacimSeznamu") = NaSeznamu(id) IsNot Nothing
                    r("ockovani") = stavy.Count > 0
                    If Not Shoda(q("registraceOckovani"), r) OrElse Not Shoda(q("rezervaceOckovani"), r, "rezervaceOckovani") OrElse
                       Not Shoda(q("naOckovacimSeznamu"), r, "naOckovacimSeznamu") Then Continue For
                    Select Case If(q("ockovani"), "Vse").ToLowerInvariant()
                        Case "bezockovani" : If stavy.Count > 0 Then Continue For
                        Case "probihajici" : If Not stavy.Contains("Probihajici") Then Continue For
                        Case "dokoncene" : If Not stavy.Contains("Ukoncene") Then Continue For
                    End Select
                    If q("datumNarozeniOd") IsNot Nothing AndAlso p.Value(Of Date)("datumNarozeni").Date < DatumZ(q("datumNarozeniOd")) Then Continue For
                    If q("datumNarozeniDo") IsNot Nothing AndAlso p.Value(Of Date)("datumNarozeni").Date > DatumZ(q("datumNarozeniDo")) Then Continue For
                    vysl.Add(r)
                Next
                Dim vynech = If(q("vynechPocetZaznamu") Is Nothing, 0, CInt(q("vynechPocetZaznamu")))
                Dim max = If(q("maxPocetZaznamu") Is Nothing, Integer.MaxValue, CInt(q("maxPocetZaznamu")))
                Return New JArray(vysl.Skip(vynech).Take(max))
            Case "v1/covidtesty/nacistdetailypacienta"
                Pacient(arg(3))
                Dim t = TryCast(Data("covidTesty")(arg(3)), JObject)
                Return If(t, New JObject From {{"seznamZadanek", New JArray}, {"seznamLaboratornichVysledku", New JArray},
                                               {"seznamNarizenychKaranten", New JArray}, {"seznamIzolaci", New JArray}})
            Case "v1/lekovezadanky/nactizadankypacienta"
                Pacient(arg(3))
                Return New JArray(Pole("lekoveZadanky").Where(Function(z) z.Value(Of String)("pacientId") = arg(3)))
        End Select
        Throw New ChybaIsin("", "Neznámý zdroj: " & metoda & " " & String.Join("/", c))
    End Function
#End Region

#Region "Pomocné"
    Private Shared Function Pole(ByVal nazev As String) As JArray
        Return CType(Data(nazev), JArray)
    End Function

    Private Shared Function NoveId() As String
        Return Guid.NewGuid().ToString("N").ToUpperInvariant()
    End Function

    Private Shared Function DatumZ(ByVal s As String) As Date
        Return Date.Parse(s, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind).Date
    End Function

    ''' <summary>Text compared without case and diacritics (the register keeps names without them).</summary>
    Private Shared Function Bez(ByVal t As Object) As String
        Dim s = Convert.ToString(If(TryCast(t, JValue)?.Value, t)).Normalize(NormalizationForm.FormD)
        Return New String(s.Where(Function(ch) Globalization.CharUnicodeInfo.GetUnicodeCategory(ch) <> Globalization.UnicodeCategory.NonSpacingMark).ToArray()).Trim().ToUpperInvariant()
    End Function

    Private Shared Sub Povinne(ByVal telo As JObject, ParamArray pole As String())
        For Each p In pole
            If telo(p) Is Nothing OrElse String.IsNullOrWhiteSpace(telo(p).ToString()) Then Throw New ChybaIsin(p, "Položka " & p & " je povinná.")
        Next
    End Sub

    Private Shared Function Pacient(ByVal id As String) As JObject
        Dim p = Pole("pacienti").FirstOrDefault(Function(x) x.Value(Of String)("id") = id)
        If p Is Nothing Then Throw New ChybaIsin("id", "Pacient s Id " & id & " nebyl nalezen.")
        Return CType(p, JObject)
    End Function

    Private Shared Function Vakcinace(ByVal id As String) As JObject
        Dim v = Pole("vakcinace").FirstOrDefault(Function(x) x.Value(Of String)("id") = id)
        If v Is Nothing Then Throw New ChybaIsin("id", "Vakcinace s Id " & id & " nebyla nalezena.")
        Return CType(v, JObject)
    End Function

    Private Shared Function NaSeznamu(ByVal pacientId As String) As JObject
        Return CType(Pole("ockovaciSeznam").FirstOrDefault(Function(x) x.Value(Of String)("pacientId") = pacientId AndAlso x.Value(Of Boolean)("platny")), JObject)
    End Function

    Private Shared Function PacientSouhrn(ByVal p As JToken) As JObject
        Dim r As New JObject
        For Each k In {"jmeno", "prijmeni", "cisloPojistence", "datumNarozeni", "zemeObcanstviKod"}
            r(k) = p?(k)
        Next
        r("pacientId") = p?("id")
        Return r
    End Function

    Private Shared Function Shoda(ByVal filtr As String, ByVal r As JObject, Optional ByVal klic As String = "registraceOckovani") As Boolean
        Return filtr Is Nothing OrElse String.Equals(filtr, r.Value(Of Boolean)(klic).ToString(), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>Workplace by PČZ from the data file, else one named after the PČZ.</summary>
    Private Shared Function Subjekt(ByVal pcz As String, ByVal nrzp As String) As JObject
        Dim pr = Pole("pracoviste").FirstOrDefault(Function(x) x.Value(Of String)("pcz") = pcz)
        Return New JObject From {{"subjektIco", If(pr?.Value(Of Integer?)("ico"), 0)}, {"nazevPracoviste", If(pr?.Value(Of String)("nazev"), "Pracoviště " & pcz)},
                                 {"jmenoAPrijmeniUzivatele", "NRZP " & nrzp}}
    End Function

    ''' <summary>PDF (SoapPomoc.Pdf) listing the vaccination and its doses.</summary>
    Private Shared Function Certifikat(ByVal v As JObject) As Byte()
        Dim p = Pacient(v.Value(Of String)("pacientId"))
        Dim radky As New List(Of String) From {
            "Certifikat o provedenem ockovani", "",
            "Pacient: " & Bez(p("prijmeni")) & " " & Bez(p("jmeno")),
            "Datum narozeni: " & p.Value(Of Date)("datumNarozeni").ToString("dd.MM.yyyy"),
            "Cislo pojistence: " & Bez(p("cisloPojistence")),
            "Vakcinace: " & v.Value(Of String)("id") & "  typ " & Bez(v("typOckovaniKod")) & "  stav " & Bez(v("stav")), ""}
        Dim i = 0
        For Each d In v("davky")
            i += 1
            radky.Add(i & ". davka: " & d.Value(Of Date)("datumVakcinace").ToString("dd.MM.yyyy") & "  latka " & Bez(d("ockovaciLatkaKod")) & "  sarze " & Bez(d("sarze")))
        Next
        Return SoapPomoc.Pdf(radky)
    End Function
#End Region
End Class
