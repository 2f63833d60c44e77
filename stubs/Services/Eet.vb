' Stand-in of the EET sales registration service of MFČR (SOAP 1.1 over HTTP, schema
' http://fs.mfcr.cz/eet/schema/v3) that 002_MelvoVan's Eet jobs post to through EET_URL: plain HTTP
' on 127.0.0.1, port Ports.Eet, any path. It takes the signed Trzba message, checks its fields, the
' XML signature of the body, that the PKP signs dic_popl|id_provoz|id_pokl|porad_cis|dat_trzby|celk_trzba
' with the sender's certificate and that the BKP is the PKP's SHA-1, and answers with an Odpoved:
' Potvrzeni with a new FIK, Chyba with its code, Chyba kod="0" for a verification message, and
' Varovani where the data calls for one.
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml
Imports System.Xml.Linq

Public Class Eet
    Private Const EetNs As String = "http://fs.mfcr.cz/eet/schema/v3"
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const WsseNs As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
    Private Const WsuNs As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd"
    Private Shared ReadOnly PovinnaHlavicka As String() = {"uuid_zpravy", "dat_odesl", "prvni_zaslani", "overeni"}
    Private Shared ReadOnly PovinnaData As String() = {"dic_popl", "id_provoz", "id_pokl", "porad_cis", "dat_trzby", "celk_trzba", "rezim"}
    Private Shared _listener As HttpListener

    ''' <summary>Starter.</summary>
    Public Shared Sub Start(ByVal args As String())
        _listener = Naslouchej(Ports.Eet, "Eet", AddressOf Obsluha)
        Console.WriteLine("Eet: http://" & Host & ":" & Ports.Eet & "/")
    End Sub

    Public Shared Sub Zastav()
        If _listener IsNot Nothing Then _listener.Close()
        _listener = Nothing
    End Sub

    Private Shared Sub Obsluha(ByVal ctx As HttpListenerContext)
        Try
            If ctx.Request.HttpMethod <> "POST" Then
                ctx.Response.StatusCode = 405
            Else
                Dim text As String
                Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    text = r.ReadToEnd()
                End Using
                Dim obsah = Encoding.UTF8.GetBytes(Odpoved(text).ToString(SaveOptions.DisableFormatting))
                Odpovez(ctx, obsah, "text/xml; charset=utf-8")
            End If
        Catch ex As Exception
            ctx.Response.StatusCode = 500
        End Try
    End Sub

    ''' <summary>The answer envelope to one posted message.</summary>
    Public Shared Function Odpoved(ByVal zprava As String) As XElement
        Dim eet As XNamespace = EetNs
        Dim hlavicka As New XElement(eet + "Hlavicka")
        Dim odp As New XElement(eet + "Odpoved", hlavicka)
        Dim ted = DateTime.Now.ToString("yyyy-MM-dd'T'HH:mm:sszzz")
        Dim chyba As Tuple(Of String, String) = Nothing
        Dim overeni = False
        Dim xml As New XmlDocument With {.PreserveWhitespace = True}
        Try
            xml.LoadXml(zprava)
        Catch ex As XmlException
            chyba = Tuple.Create("2", "Kódování XML není platné.")
        End Try
        If chyba Is Nothing Then
            Dim ns As New XmlNamespaceManager(xml.NameTable)
            ns.AddNamespace("soap", SoapNs) : ns.AddNamespace("eet", EetNs) : ns.AddNamespace("wsse", WsseNs) : ns.AddNamespace("ds", SignedXml.XmlDsigNamespaceUrl)
            Dim h = CType(xml.SelectSingleNode("/soap:Envelope/soap:Body/eet:Trzba/eet:Hlavicka", ns), XmlElement)
            Dim d = CType(xml.SelectSingleNode("/soap:Envelope/soap:Body/eet:Trzba/eet:Data", ns), XmlElement)
            Dim pkp = xml.SelectSingleNode("/soap:Envelope/soap:Body/eet:Trzba/eet:KontrolniKody/eet:pkp", ns)
            Dim bkp = xml.SelectSingleNode("/soap:Envelope/soap:Body/eet:Trzba/eet:KontrolniKody/eet:bkp", ns)
            Dim token = xml.SelectSingleNode("/soap:Envelope/soap:Header/wsse:Security/wsse:BinarySecurityToken", ns)
            Dim podpis = CType(xml.SelectSingleNode("/soap:Envelope/soap:Header/wsse:Security/ds:Signature", ns), XmlElement)
            If h IsNot Nothing Then
                hlavicka.SetAttributeValue("uuid_zpravy", If(h.HasAttribute("uuid_zpravy"), h.GetAttribute("uuid_zpravy"), Nothing))
                overeni = h.GetAttribute("overeni") = "true"
            End If
            If bkp IsNot Nothing Then hlavicka.SetAttributeValue("bkp", bkp.InnerText)
            Dim chybi = PovinnaHlavicka.Where(Function(a) h Is Nothing OrElse Not h.HasAttribute(a)).Concat(
                PovinnaData.Where(Function(a) d Is Nothing OrElse Not d.HasAttribute(a))).ToList()
            If pkp Is Nothing OrElse pkp.InnerText = "" Then chybi.Add("pkp")
            If bkp Is Nothing OrElse bkp.InnerText = "" Then chybi.Add("bkp")
            If token Is Nothing OrElse podpis Is Nothing Then chybi.Add("Security")
            If chybi.Count > 0 Then
                chyba = Tuple.Create("3", "XML zpráva nevyhověla kontrole XML schématu, chybí: " & String.Join(", ", chybi) & ".")
            Else
                chyba = Kontrola(xml, token.InnerText, podpis, d, pkp.InnerText, bkp.InnerText)
            End If
            If chyba Is Nothing Then
                For Each v In Varovani(d)
                    odp.Add(New XElement(eet + "Varovani", New XAttribute("kod_varov", v.Item1), v.Item2))
                Next
                If overeni Then chyba = Tuple.Create("0", "Datovou zprávu evidované tržby v ověřovacím módu se podařilo zpracovat.")
            End If
        End If
        If chyba Is Nothing Then
            hlavicka.SetAttributeValue("dat_prij", ted)
            odp.Add(New XElement(eet + "Potvrzeni", New XAttribute("fik", Guid.NewGuid().ToString() & "-" & New Random().Next(256).ToString("x2")), New XAttribute("test", "true")))
        Else
            hlavicka.SetAttributeValue("dat_odmit", ted)
            odp.Add(New XElement(eet + "Chyba", New XAttribute("kod", chyba.Item1), New XAttribute("test", "true"), chyba.Item2))
        End If
        Dim soap As XNamespace = SoapNs
        Return New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", SoapNs), New XElement(soap + "Body", odp))
    End Function

    ''' <summary>Signature of the body, PKP over the sale's six fields, BKP as SHA-1 of the PKP: Nothing when all hold.</summary>
    Private Shared Function Kontrola(ByVal xml As XmlDocument, ByVal token As String, ByVal podpis As XmlElement, ByVal d As XmlElement, ByVal pkp As String, ByVal bkp As String) As Tuple(Of String, String)
        Dim klic As RSA
        Try
            klic = New X509Certificate2(Convert.FromBase64String(token)).GetRSAPublicKey()
            Dim sx As New WsuSignedXml(xml)
            sx.LoadXml(podpis)
            If Not sx.CheckSignature(klic) OrElse Not sx.SignedInfo.References.Cast(Of Reference)().Any(Function(r) r.Uri = "#" & CType(xml.GetElementsByTagName("Body", SoapNs)(0), XmlElement).GetAttribute("Id", WsuNs)) Then
                Return Tuple.Create("4", "Neplatný podpis SOAP zprávy.")
            End If
        Catch ex As Exception
            Return Tuple.Create("4", "Neplatný podpis SOAP zprávy: " & ex.Message)
        End Try
        Dim pkpBajty As Byte()
        Try
            pkpBajty = Convert.FromBase64String(pkp)
        Catch ex As FormatException
            Return Tuple.Create("3", "PKP není v kódování base64.")
        End Try
        Dim text = String.Join("|", {"dic_popl", "id_provoz", "id_pokl", "porad_cis", "dat_trzby", "celk_trzba"}.Select(Function(a) d.GetAttribute(a)))
        ' A PKP that fails this check is refused here with error 5. The real service instead
        ' accepts the sale with warning 3 (wrong PKP value) and keeps error 5 for a wrong BKP.
        If Not klic.VerifyData(Encoding.UTF8.GetBytes(text), pkpBajty, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1) Then
            Return Tuple.Create("5", "Neplatný podpisový kód poplatníka (PKP).")
        End If
        Dim hex As String
        Using sha = SHA1.Create()
            hex = String.Concat(sha.ComputeHash(pkpBajty).Select(Function(b) b.ToString("X2")))
        End Using
        If bkp.Replace("-", "").ToUpperInvariant() <> hex Then Return Tuple.Create("5", "Neplatný bezpečnostní kód poplatníka (BKP).")
        If Not System.Text.RegularExpressions.Regex.IsMatch(d.GetAttribute("dic_popl"), "^CZ[0-9]{8,10}$") Then Return Tuple.Create("6", "DIČ poplatníka má chybnou strukturu.")
        Return Nothing
    End Function

    ''' <summary>Warnings: a malformed DIČ of the principal, a sale dated after receipt or long before it.</summary>
    Private Shared Function Varovani(ByVal d As XmlElement) As List(Of Tuple(Of String, String))
        ' This stub never gives warning 1, which the real service sends when dic_popl differs from
        ' the DIČ in the sender's certificate. The certificate's subject is not read anywhere
        ' here.
        Dim v As New List(Of Tuple(Of String, String))
        If d.HasAttribute("dic_poverujiciho") AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(d.GetAttribute("dic_poverujiciho"), "^CZ[0-9]{8,10}$") Then
            v.Add(Tuple.Create("2", "Chybný formát DIČ pověřujícího poplatníka."))
        End If
        Dim trzba As DateTimeOffset
        If DateTimeOffset.TryParse(d.GetAttribute("dat_trzby"), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, trzba) Then
            If trzba > DateTimeOffset.Now.AddMinutes(5) Then v.Add(Tuple.Create("4", "Datum a čas přijetí tržby je novější než datum a čas přijetí zprávy."))
            If trzba < DateTimeOffset.Now.AddDays(-5) Then v.Add(Tuple.Create("5", "Datum a čas přijetí tržby je výrazně v minulosti."))
        End If
        Return v
    End Function

    ''' <summary>SignedXml that finds the signed body by its wsu:Id.</summary>
    Private Class WsuSignedXml
        Inherits SignedXml

        Public Sub New(ByVal document As XmlDocument)
            MyBase.New(document)
        End Sub

        Public Overrides Function GetIdElement(ByVal document As XmlDocument, ByVal idValue As String) As XmlElement
            For Each el As XmlElement In document.GetElementsByTagName("*")
                If el.GetAttribute("Id", WsuNs) = idValue Then Return el
            Next
            Return MyBase.GetIdElement(document, idValue)
        End Function
    End Class
End Class
