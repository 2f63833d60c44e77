' Stand-in for the openeet-lite EET client (not served by any registry), written from its callers and
' the public EET v3 message format: builds the registration of a sale (Trzba), computes its control
' codes PKP and BKP, signs the SOAP message with the certificate (WS-Security, XML-DSig) and posts it.
Imports System.Globalization
Imports System.Net
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml
Imports System.Xml.Linq

Namespace openeet_lite

    Public Class EetRegisterRequestBuilder
        Friend ReadOnly Atributy As New Dictionary(Of String, String)
        Friend Certifikat As X509Certificate2
        Friend Heslo As String

        Private Function Nastav(ByVal nazev As String, ByVal hodnota As String) As EetRegisterRequestBuilder
            Atributy(nazev) = hodnota
            Return Me
        End Function

        Private Shared Function Datum(ByVal hodnota As DateTime) As String
            Return hodnota.ToString("yyyy-MM-dd'T'HH:mm:sszzz", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Castka(ByVal hodnota As Double) As String
            Return hodnota.ToString("0.00", CultureInfo.InvariantCulture)
        End Function

        Public Function uuid_zpravy(ByVal hodnota As String) As EetRegisterRequestBuilder
            Return Nastav("uuid_zpravy", hodnota)
        End Function

        Public Function dat_odesl(ByVal hodnota As DateTime) As EetRegisterRequestBuilder
            Return Nastav("dat_odesl", Datum(hodnota))
        End Function

        Public Function prvni_zaslani(ByVal hodnota As Boolean) As EetRegisterRequestBuilder
            Return Nastav("prvni_zaslani", If(hodnota, "true", "false"))
        End Function

        Public Function overeni(ByVal hodnota As Boolean) As EetRegisterRequestBuilder
            Return Nastav("overeni", If(hodnota, "true", "false"))
        End Function

        Public Function dic_popl(ByVal hodnota As String) As EetRegisterRequestBuilder
            Return Nastav("dic_popl", hodnota)
        End Function

        Public Function dic_poverujiciho(ByVal hodnota As String) As EetRegisterRequestBuilder
            Return Nastav("dic_poverujiciho", hodnota)
        End Function

        Public Function id_provoz(ByVal hodnota As String) As EetRegisterRequestBuilder
            Return Nastav("id_provoz", hodnota)
        End Function

        Public Function id_pokl(ByVal hodnota As String) As EetRegisterRequestBuilder
            Return Nastav("id_pokl", hodnota)
        End Function

        Public Function porad_cis(ByVal hodnota As String) As EetRegisterRequestBuilder
            Return Nastav("porad_cis", hodnota)
        End Function

        Public Function dat_trzby(ByVal hodnota As DateTime) As EetRegisterRequestBuilder
            Return Nastav("dat_trzby", Datum(hodnota))
        End Function

        Public Function celk_trzba(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Nastav("celk_trzba", Castka(hodnota))
        End Function

        ' Optional amounts: zero is left out of the message.
        Private Function Volitelna(ByVal nazev As String, ByVal hodnota As Double) As EetRegisterRequestBuilder
            If hodnota = 0 Then
                Atributy.Remove(nazev)
                Return Me
            End If
            Return Nastav(nazev, Castka(hodnota))
        End Function

        Public Function zakl_nepodl_dph(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("zakl_nepodl_dph", hodnota)
        End Function

        Public Function zakl_dan1(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("zakl_dan1", hodnota)
        End Function

        Public Function dan1(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("dan1", hodnota)
        End Function

        Public Function zakl_dan2(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("zakl_dan2", hodnota)
        End Function

        Public Function dan2(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("dan2", hodnota)
        End Function

        Public Function zakl_dan3(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("zakl_dan3", hodnota)
        End Function

        Public Function dan3(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("dan3", hodnota)
        End Function

        Public Function cest_sluz(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("cest_sluz", hodnota)
        End Function

        Public Function pouzit_zboz1(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("pouzit_zboz1", hodnota)
        End Function

        Public Function pouzit_zboz2(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("pouzit_zboz2", hodnota)
        End Function

        Public Function pouzit_zboz3(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("pouzit_zboz3", hodnota)
        End Function

        Public Function urceno_cerp_zuct(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("urceno_cerp_zuct", hodnota)
        End Function

        Public Function cerp_zuct(ByVal hodnota As Double) As EetRegisterRequestBuilder
            Return Volitelna("cerp_zuct", hodnota)
        End Function

        Public Function rezim(ByVal hodnota As Integer) As EetRegisterRequestBuilder
            Return Nastav("rezim", hodnota.ToString(CultureInfo.InvariantCulture))
        End Function

        ''' <summary>The certificate with its private key that signs the PKP and the message.</summary>
        Public Function Cert(ByVal certifikat As X509Certificate2) As EetRegisterRequestBuilder
            Me.Certifikat = certifikat
            Return Me
        End Function

        ''' <summary>Password of a PKCS#12 key file; the key here comes with the certificate.</summary>
        Public Function Pkcs12Password(ByVal heslo As String) As EetRegisterRequestBuilder
            Me.Heslo = heslo
            Return Me
        End Function

        Public Function Build() As EetRegisterRequest
            Return New EetRegisterRequest(Me)
        End Function
    End Class

    Public Class EetRegisterRequest
        Public Const EetNamespace As String = "http://fs.mfcr.cz/eet/schema/v3"
        Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Private Const WsseNamespace As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
        Private Const WsuNamespace As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd"
        Private Const X509Token As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-x509-token-profile-1.0#X509v3"
        Private Const Base64Binary As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-soap-message-security-1.0#Base64Binary"

        Private Shared ReadOnly Hlavicka As String() = {"uuid_zpravy", "dat_odesl", "prvni_zaslani", "overeni"}
        Private Shared ReadOnly Data As String() = {"dic_popl", "dic_poverujiciho", "id_provoz", "id_pokl", "porad_cis", "dat_trzby", "celk_trzba",
            "zakl_nepodl_dph", "zakl_dan1", "dan1", "zakl_dan2", "dan2", "zakl_dan3", "dan3", "cest_sluz",
            "pouzit_zboz1", "pouzit_zboz2", "pouzit_zboz3", "urceno_cerp_zuct", "cerp_zuct", "rezim"}

        Private ReadOnly _udaje As EetRegisterRequestBuilder

        Public Shared Function Builder() As EetRegisterRequestBuilder
            Return New EetRegisterRequestBuilder
        End Function

        Friend Sub New(ByVal udaje As EetRegisterRequestBuilder)
            _udaje = udaje
        End Sub

        Private Function Hodnota(ByVal nazev As String) As String
            Dim h As String = Nothing
            _udaje.Atributy.TryGetValue(nazev, h)
            Return h
        End Function

        Private Function Klic() As RSA
            If _udaje.Certifikat Is Nothing Then Return Nothing
            Return _udaje.Certifikat.GetRSAPrivateKey()
        End Function

        ''' <summary>The PKP bytes: RSA-SHA256 signature of dic_popl|id_provoz|id_pokl|porad_cis|dat_trzby|celk_trzba.</summary>
        Private Function Pkp() As Byte()
            Dim rsa = Klic()
            If rsa Is Nothing Then Return Nothing
            Dim text = String.Join("|", {"dic_popl", "id_provoz", "id_pokl", "porad_cis", "dat_trzby", "celk_trzba"}.Select(Function(n) Hodnota(n)))
            Return rsa.SignData(Encoding.UTF8.GetBytes(text), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
        End Function

        ''' <summary>PKP in Base64; Nothing without a certificate holding its private key.</summary>
        Public Function FormatPkp() As String
            Dim p = Pkp()
            If p Is Nothing Then Return Nothing
            Return Convert.ToBase64String(p)
        End Function

        ''' <summary>BKP: SHA-1 of the PKP bytes, 40 hex digits in five groups of eight.</summary>
        Public Function FormatBkp() As String
            Dim p = Pkp()
            If p Is Nothing Then Return Nothing
            Dim hex As String
            Using sha = SHA1.Create()
                hex = String.Concat(sha.ComputeHash(p).Select(Function(b) b.ToString("X2")))
            End Using
            Return String.Join("-", Enumerable.Range(0, 5).Select(Function(i) hex.Substring(i * 8, 8)))
        End Function

        ''' <summary>The SOAP envelope of the Trzba message, its body signed with the certificate.</summary>
        Public Function GenerateSoapRequest() As String
            Dim rsa = Klic()
            If rsa Is Nothing Then Return Nothing
            Dim eet As XNamespace = EetNamespace
            Dim soap As XNamespace = SoapNamespace
            Dim wsse As XNamespace = WsseNamespace
            Dim wsu As XNamespace = WsuNamespace
            Dim tokenId = "X509-" & Guid.NewGuid.ToString("N")
            Dim bodyId = "id-" & Guid.NewGuid.ToString("N")

            Dim trzba As New XElement(eet + "Trzba",
                New XElement(eet + "Hlavicka", Atributy(Hlavicka)),
                New XElement(eet + "Data", Atributy(Data)),
                New XElement(eet + "KontrolniKody",
                    New XElement(eet + "pkp", New XAttribute("digest", "SHA256"), New XAttribute("cipher", "RSA2048"), New XAttribute("encoding", "base64"), FormatPkp()),
                    New XElement(eet + "bkp", New XAttribute("digest", "SHA1"), New XAttribute("encoding", "base16"), FormatBkp())))
            Dim envelope As New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", SoapNamespace),
                New XElement(soap + "Header",
                    New XElement(wsse + "Security", New XAttribute(XNamespace.Xmlns + "wsse", WsseNamespace), New XAttribute(XNamespace.Xmlns + "wsu", WsuNamespace), New XAttribute(soap + "mustUnderstand", "1"),
                        New XElement(wsse + "BinarySecurityToken", New XAttribute("EncodingType", Base64Binary), New XAttribute("ValueType", X509Token), New XAttribute(wsu + "Id", tokenId),
                            Convert.ToBase64String(_udaje.Certifikat.RawData)))),
                New XElement(soap + "Body", New XAttribute(XNamespace.Xmlns + "wsu", WsuNamespace), New XAttribute(wsu + "Id", bodyId), trzba))

            Dim xml As New XmlDocument With {.PreserveWhitespace = True}
            xml.LoadXml(envelope.ToString(SaveOptions.DisableFormatting))

            Dim podpis As New WsuSignedXml(xml) With {.SigningKey = rsa}
            podpis.SignedInfo.CanonicalizationMethod = SignedXml.XmlDsigExcC14NTransformUrl
            podpis.SignedInfo.SignatureMethod = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256"
            Dim odkaz As New Reference("#" & bodyId) With {.DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256"}
            odkaz.AddTransform(New XmlDsigExcC14NTransform())
            podpis.AddReference(odkaz)
            Dim tokenRef = xml.CreateElement("wsse", "SecurityTokenReference", WsseNamespace)
            Dim ref = xml.CreateElement("wsse", "Reference", WsseNamespace)
            ref.SetAttribute("URI", "#" & tokenId)
            ref.SetAttribute("ValueType", X509Token)
            tokenRef.AppendChild(ref)
            podpis.KeyInfo = New KeyInfo()
            podpis.KeyInfo.AddClause(New KeyInfoNode(tokenRef))
            podpis.ComputeSignature()

            Dim security = xml.GetElementsByTagName("Security", WsseNamespace)(0)
            security.AppendChild(xml.ImportNode(podpis.GetXml(), True))
            Return xml.OuterXml
        End Function

        Private Function Atributy(ByVal nazvy As String()) As IEnumerable(Of XAttribute)
            Return nazvy.Where(Function(n) Hodnota(n) IsNot Nothing).Select(Function(n) New XAttribute(n, Hodnota(n))).ToList()
        End Function

        ''' <summary>Posts the message and returns the answer's text, a SOAP fault included.</summary>
        Public Function SendRequest(ByVal soapRequest As String, ByVal url As String) As String
            Dim request = CType(WebRequest.Create(url), HttpWebRequest)
            request.Method = "POST"
            request.ContentType = "text/xml; charset=utf-8"
            request.Headers.Add("SOAPAction", """http://fs.mfcr.cz/eet/OdeslaniTrzby""")
            Dim obsah = Encoding.UTF8.GetBytes(soapRequest)
            request.ContentLength = obsah.Length
            Using s = request.GetRequestStream()
                s.Write(obsah, 0, obsah.Length)
            End Using
            Dim response As WebResponse
            Try
                response = request.GetResponse()
            Catch ex As WebException When ex.Response IsNot Nothing
                response = ex.Response
            End Try
            Using response
                Using reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Function
    End Class

    ''' <summary>SignedXml that finds the signed body by its wsu:Id.</summary>
    Friend Class WsuSignedXml
        Inherits SignedXml

        Public Sub New(ByVal document As XmlDocument)
            MyBase.New(document)
        End Sub

        Public Overrides Function GetIdElement(ByVal document As XmlDocument, ByVal idValue As String) As XmlElement
            Dim nalez = MyBase.GetIdElement(document, idValue)
            If nalez IsNot Nothing Then Return nalez
            For Each el As XmlElement In document.GetElementsByTagName("*")
                If el.GetAttribute("Id", "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd") = idValue Then Return el
            Next
            Return Nothing
        End Function
    End Class

End Namespace
