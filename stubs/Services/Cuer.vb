Imports System.Security.Cryptography.Xml
Imports System.Xml

' Stand-in of the CUER prescription service of SUKL (lekar-soap.test-erecept.sukl.cz/cuer/Lekar,
' namespace http://www.sukl.cz/erp/201704) that PriroFen's CUERLekar (SoapHttpClientProtocol) and
' MelvoVan's CUERLekarClient (WCF, basicHttpBinding) call: SOAP 1.1 document/literal over plain
' HTTP on 127.0.0.1, port Ports.Cuer, path /cuer/Lekar. ZalozitPredpis checks the XML signature of
' the request element and its required fields, numbers the prescription and each item, and keeps
' it; AppPing and AppPingZEP (signed) answer with the message part. A rejected prescription is
' answered with the Chyba list (Kod, Skupina, Popis, Doporuceni: one per error) and no Doklad, a
' rejected ping with a SOAP fault. Mono's WCF client writes the body element without a namespace
' (its children in it) and reads the answer alike, so the answer follows the request's form.
Public Class Cuer
    Private Const Erp As String = "http://www.sukl.cz/erp/201704"
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared _listener As HttpListener
    Private Shared _cislo As Integer

    ''' <summary>The answer element of each operation served, by its request element.</summary>
    Private Shared ReadOnly Nazvy As New Dictionary(Of String, String) From {
        {"ZalozeniPredpisuDotaz", "ZalozeniPredpisuOdpoved"}, {"AppPingDotaz", "AppPingOdpoved"}, {"AppPingZEPDotaz", "AppPingZEPOdpoved"}}

    ''' <summary>The prescriptions received, by ID_Dokladu: the signed request element.</summary>
    Public Shared ReadOnly Predpisy As New Concurrent.ConcurrentDictionary(Of String, XmlElement)

    Public Shared Sub Start(ByVal args As String())
        Start()
        Console.WriteLine("Cuer: http://" & Host & ":" & Ports.Cuer & "/cuer/Lekar")
    End Sub

    Public Shared Sub Start()
        _listener = Naslouchej(Ports.Cuer, "Cuer", AddressOf Obsluha)
    End Sub

    Public Shared Sub Zastav()
        If _listener IsNot Nothing Then _listener.Close()
        _listener = Nothing
    End Sub

    Private Shared Sub Obsluha(ByVal ctx As HttpListenerContext)
        Dim dotaz As New XmlDocument With {.PreserveWhitespace = True}
        dotaz.Load(ctx.Request.InputStream)
        Dim ns As New XmlNamespaceManager(dotaz.NameTable)
        ns.AddNamespace("s", SoapNs)
        Dim prvek = CType(dotaz.SelectSingleNode("/s:Envelope/s:Body/*", ns), XmlElement)
        Dim chyby As New List(Of String())
        Dim odpoved As String = Nothing
        If prvek Is Nothing OrElse (prvek.NamespaceURI <> Erp AndAlso prvek.NamespaceURI <> "") OrElse Not Nazvy.ContainsKey(prvek.LocalName) Then
            chyby.Add({"OPERACE", "Tuto operaci náhrada CUER neposkytuje."})
        ElseIf prvek.LocalName = "ZalozeniPredpisuDotaz" Then
            odpoved = ZalozitPredpis(prvek)
        Else
            If prvek.LocalName = "AppPingZEPDotaz" Then Kontrola_Podpisu(prvek, chyby)
            If Text(prvek, "Zprava/ID_Zpravy") = "" Then chyby.Add({"POVINNY_UDAJ", "Schází povinný údaj Zprava/ID_Zpravy."})
            If chyby.Count = 0 Then odpoved = Zprava(prvek)
        End If
        Dim xml As String
        If odpoved Is Nothing Then
            ctx.Response.StatusCode = 500
            xml = "<s:Fault><faultcode>s:Client</faultcode><faultstring>" &
                  Security.SecurityElement.Escape(String.Join("; ", chyby.Select(Function(c) c(0) & ": " & c(1)))) & "</faultstring></s:Fault>"
        Else
            Dim nazev = Nazvy(prvek.LocalName)
            xml = "<" & nazev & If(prvek.NamespaceURI = "", "", " xmlns=""" & Erp & """") & ">" & odpoved & "</" & nazev & ">"
        End If
        Dim data = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><s:Envelope xmlns:s=""" & SoapNs & """><s:Body>" & xml & "</s:Body></s:Envelope>")
        Odpovez(ctx, data, "text/xml; charset=utf-8")
    End Sub

    ''' <summary>
    ''' Checks and keeps a prescription; returns the content of ZalozeniPredpisuOdpoved: its new IDs,
    ''' or the Chyba list when it is rejected.
    ''' </summary>
    Private Shared Function ZalozitPredpis(ByVal prvek As XmlElement) As String
        Dim chyby As New List(Of String())
        Kontrola_Podpisu(prvek, chyby)
        For Each povinne In {"Doklad/DatumVystaveni", "Doklad/Pacient/Totoznost/Jmeno/Prijmeni", "Doklad/Pacient/Totoznost/Jmeno/Jmena",
                             "Doklad/Pacient/Totoznost/DatumNarozeni", "Doklad/Predepisujici/Lekar",
                             "Doklad/Predepisujici/PZS", "Doklad/PLP", "Zprava/ID_Zpravy", "Zprava/Verze", "Zprava/Odeslano", "Zprava/SW_Klienta"}
            If Text(prvek, povinne) = "" Then chyby.Add({"POVINNY_UDAJ", "Schází povinný údaj " & povinne & "."})
        Next
        Dim lp = Uzly(prvek, "Doklad/PLP")
        For Each plp In lp
            If Text(plp, "Mnozstvi") = "" Then chyby.Add({"POVINNY_UDAJ", "Schází množství předepsaného léčiva."})
            If Text(plp, "ID_LP_Zdroj") = "" Then chyby.Add({"POVINNY_UDAJ", "Schází ID_LP_Zdroj předepsaného léčiva."})
            If Uzly(plp, "HVLPReg|HVLPNereg|IPLP|INN").Count = 0 Then chyby.Add({"POVINNY_UDAJ", "Schází předepsané léčivo (HVLPReg, HVLPNereg, IPLP nebo INN)."})
        Next
        If chyby.Count > 0 Then
            Console.WriteLine("Cuer: ZalozitPredpis odmítnut: " & String.Join("; ", chyby.Select(Function(c) c(1))))
            Return String.Concat(chyby.Select(Function(c) Chyba(c(0), c(1)))) & Zprava(prvek)
        End If

        Dim idDokladu = "ERP" & Threading.Interlocked.Increment(_cislo).ToString("D9")
        Predpisy(idDokladu) = prvek
        Dim sb As New StringBuilder("<Doklad xmlns=""" & Erp & """><ID_Dokladu>" & idDokladu & "</ID_Dokladu>")
        For Each plp In lp
            sb.Append("<LP><ID_LP_Zdroj>" & Security.SecurityElement.Escape(Text(plp, "ID_LP_Zdroj")) & "</ID_LP_Zdroj><ID_LP>" &
                      "LP" & Threading.Interlocked.Increment(_cislo).ToString("D10") & "</ID_LP></LP>")
        Next
        sb.Append("</Doklad>" & Zprava(prvek))
        Console.WriteLine("Cuer: ZalozitPredpis " & idDokladu & ", " & lp.Count & " LP")
        Return sb.ToString()
    End Function

    ''' <summary>The answer's message part: new ID_Zpravy, the request's Verze, ID_Podani = the request's ID_Zpravy.</summary>
    Private Shared Function Zprava(ByVal prvek As XmlElement) As String
        Dim ted = XmlConvert.ToString(DateTime.Now, XmlDateTimeSerializationMode.Local)
        Return "<Zprava xmlns=""" & Erp & """><ID_Zpravy>" & Guid.NewGuid().ToString() & "</ID_Zpravy><Verze>" & Security.SecurityElement.Escape(Text(prvek, "Zprava/Verze")) &
               "</Verze><Odeslano>" & ted & "</Odeslano><ID_Podani>" & Security.SecurityElement.Escape(Text(prvek, "Zprava/ID_Zpravy")) &
               "</ID_Podani><Prijato>" & ted & "</Prijato></Zprava>"
    End Function

    ''' <summary>Verifies the enveloped signature (Signature child, reference URI "") of the request element taken as its own document.</summary>
    Private Shared Sub Kontrola_Podpisu(ByVal prvek As XmlElement, ByVal chyby As List(Of String()))
        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.AppendChild(doc.ImportNode(prvek, True))
        Dim podpis = doc.DocumentElement.ChildNodes.OfType(Of XmlElement)().FirstOrDefault(Function(e) e.LocalName = "Signature" AndAlso e.NamespaceURI = SignedXml.XmlDsigNamespaceUrl)
        If podpis Is Nothing Then
            chyby.Add({"PODPIS", "Zpráva není podepsána."})
            Return
        End If
        Try
            Dim sx As New SignedXml(doc)
            sx.LoadXml(podpis)
            If Not sx.CheckSignature() Then chyby.Add({"PODPIS", "Podpis zprávy je neplatný."})
        Catch ex As Exception
            chyby.Add({"PODPIS", "Podpis zprávy nelze ověřit: " & ex.Message})
        End Try
    End Sub

    Private Shared Function Chyba(ByVal kod As String, ByVal popis As String) As String
        Return "<Chyba xmlns=""" & Erp & """><Kod>" & kod & "</Kod><Skupina>CHYBA</Skupina><Popis>" & Security.SecurityElement.Escape(popis) &
               "</Popis><Doporuceni>Opravte požadavek a odešlete jej znovu.</Doporuceni></Chyba>"
    End Function

    ''' <summary>Elements on a path of local names below e, in the erp namespace; "A|B" takes either name.</summary>
    Private Shared Function Uzly(ByVal e As XmlElement, ByVal cesta As String) As List(Of XmlElement)
        Dim vysl As New List(Of XmlElement) From {e}
        For Each krok In cesta.Split("/"c)
            Dim jmena = krok.Split("|"c)
            vysl = vysl.SelectMany(Function(x) x.ChildNodes.OfType(Of XmlElement)()).Where(Function(x) x.NamespaceURI = Erp AndAlso jmena.Contains(x.LocalName)).ToList()
        Next
        Return vysl
    End Function

    Private Shared Function Text(ByVal e As XmlElement, ByVal cesta As String) As String
        Dim n = Uzly(e, cesta)
        Return If(n.Count = 0, "", If(n(0).HasChildNodes AndAlso Not TypeOf n(0).FirstChild Is XmlText, "<>", n(0).InnerText.Trim()))
    End Function
End Class
