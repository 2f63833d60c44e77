' Adds HTTP Basic authentication and, when asked, an enveloped XML-DSig RSA-SHA256 signature to
' each outgoing WCF SOAP request on the client side. HackBehavior holds the credentials and
' certificate serial number, and when WCF applies it to a client endpoint it passes them to a new
' HackClientInspector registered in the client runtime. For each call, the inspector's
' BeforeSendRequest adds the Authorization header before any signing. If signing is on, it finds
' the certificate in the personal store, signs the first element inside the SOAP Body, and
' rebuilds the message with the Signature placed inside that element. Replies pass through
' untouched.
Imports System.Diagnostics
Imports System.ServiceModel.Description
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Dispatcher
Imports System.Text
Imports System.ServiceModel
Imports System.Net
Imports System.IO
Imports System.Xml
Imports System.ComponentModel
Imports MelvoVan.ClassFce
Imports System.Security
Imports System
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.Win32
Imports System.Deployment
Imports System.Deployment.Internal
Imports System.Deployment.Internal.CodeSigning
Imports System.Security.Cryptography.Xml
Imports System.Windows.Forms
Imports MelvoVan.GlobalParams


Namespace Common

    ''' <summary>
    ''' Client message inspector that WCF calls once per outgoing request; it keeps only the values
    ''' given to its constructor, so each request is handled the same way.
    ''' </summary>
    Public Class HackClientInspector
        Implements IClientMessageInspector

        #Region "Private Fields"

        Private _username As String
        Private _password As String
        ''' <summary>
        ''' Declared as String although the constructor passes a Boolean, so the value is stored as
        ''' text and turned back into a Boolean by CBool when a request is sent.
        ''' </summary>
        Private _useSigning As String
        ''' <summary>
        ''' Serial number used to look up the signing certificate in the current user's personal
        ''' store.
        ''' </summary>
        Private _certSn As String

        #End Region

        #Region "Public Constructors"

        Public Sub New(ByVal username As String, ByVal password As String, ByVal useSigning As Boolean, ByVal certSn As String)


            _username = username
            _password = password

            _useSigning = useSigning

            _certSn = certSn

        End Sub

        #End Region

        #Region "Public Methods"

        ''' <summary>
        ''' Rewrites the outgoing message in place through ByRef; the returned object is the
        ''' correlation state that WCF later passes to AfterReceiveReply, which ignores it.
        ''' </summary>
        Public Function BeforeSendRequest(ByRef request As System.ServiceModel.Channels.Message, ByVal channel As IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest

            '   Nastavení hlavičky
            If Not request.Properties.ContainsKey(HttpRequestMessageProperty.Name) Then
                ' The HTTP request property may be missing on a fresh message, so one is created
                ' here to give the Authorization header somewhere to live.
                request.Properties.Add(HttpRequestMessageProperty.Name, New HttpRequestMessageProperty())
            End If

            '   get http properties from the request
            Dim httpReq = DirectCast(request.Properties(HttpRequestMessageProperty.Name), HttpRequestMessageProperty)

            '   basic auth requires entering the username and password separated by a colon
            '   then encoded as base64
            '   and finally prepended by the string "Basic" 
            Dim basicAuthCredentials As String = String.Format("{0}:{1}", _username.ToLower(), _password)
            ' Example: username "User" and password "pw1" become "user:pw1" (the username is
            ' lower-cased, the password is not), which encodes to "dXNlcjpwdzE=".
            Dim basicAuthCredentialsEncoded As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(basicAuthCredentials))
            ' Given in "name: value" form because the Add overload used below takes a single
            ' header string and splits it at the colon.
            Dim authHeader As String = String.Format("Authorization: Basic {0}", basicAuthCredentialsEncoded)

            '   Add the authorization string to the headers collection
            httpReq.Headers.Add(authHeader)

            ' Any failure inside this block is reported and Nothing is returned, so the request
            ' then goes out unsigned but still carries the Basic header added above.
            Try 'Zkoušení nastavení hlavičky
                If CBool(_useSigning) Then
                    ' The signature is built from the message's string form, which is parsed back
                    ' into a document below; the original message object is only used again for
                    ' its version and properties.
                    Dim cesta As String = request.ToString
                    Dim store As New X509Store(StoreName.My)
                    store.Open(OpenFlags.OpenExistingOnly)

                    ' When Inspec is true, each step of the key setup is shown in a message box.
                    If Inspec Then MsgBox("SN certifikátu:  " & _certSn)

                    ' The final False lets expired or otherwise invalid certificates match as
                    ' well; if several match, the first one is used.
                    Dim certs As X509Certificate2Collection = store.Certificates.Find(X509FindType.FindBySerialNumber, _certSn, False)
                    If certs.Count > 0 Then
                        Dim cert As X509Certificate2 = certs(0)

                        ' Převod soukromého klíče na RSACryptoServiceProvider
                        Dim rsaKey As RSACryptoServiceProvider = CType(cert.PrivateKey, RSACryptoServiceProvider)

                        ' Doplnění ProviderType
                        Dim cspParams As New CspParameters()
                        ' A new CSP handle is described from the certificate's own key container
                        ' so the same stored key can be opened again with a different provider
                        ' type.
                        cspParams.ProviderName = rsaKey.CspKeyContainerInfo.ProviderName
                        cspParams.ProviderType = rsaKey.CspKeyContainerInfo.ProviderType

                        If Inspec Then MsgBox("Původní hodnoty:" & vbCrLf & "ProviderName:          " & cspParams.ProviderName.ToString & vbCrLf & "ProviderType:            " & cspParams.ProviderType.ToString)


                        ' Podmínka nutnosti změny ProviderType, jen pro určité typy karet
                        If cspParams.ProviderType = 1 And InStr(1, UCase(cspParams.ProviderName), UCase("Bit4id"), CompareMethod.Text) <= 0 And InStr(1, UCase(cspParams.ProviderName), UCase("SecureStore"), CompareMethod.Text) <= 0 Then
                            ' Type 1 providers are switched to the Enhanced RSA and AES provider,
                            ' type 24, which can sign with SHA-256; providers whose names contain
                            ' Bit4id or SecureStore keep type 1 unchanged.
                            If Inspec Then MsgBox("Změna:    '1' -> '24'" & vbCrLf & "ProviderName:          " & cspParams.ProviderName.ToString & vbCrLf & "ProviderType:            " & cspParams.ProviderType.ToString)
                            cspParams.ProviderName = "Microsoft Enhanced RSA and AES Cryptographic Provider"
                            cspParams.ProviderType = 24
                        ElseIf cspParams.ProviderType = 24 Then
                            If Inspec Then MsgBox("Správně:                      24" & vbCrLf & "ProviderName:          " & cspParams.ProviderName.ToString & vbCrLf & "ProviderType:            " & cspParams.ProviderType.ToString)
                        ElseIf cspParams.ProviderType <> 1 And cspParams.ProviderType <> 24 Then
                            If Inspec Then MsgBox("Není '1' ani '24'" & vbCrLf & "ProviderName:          " & cspParams.ProviderName.ToString & vbCrLf & "ProviderType:            " & cspParams.ProviderType.ToString)
                        End If

                        ' Reusing the container name means the reopened provider points at the
                        ' certificate's existing private key instead of a new one.
                        cspParams.KeyContainerName = rsaKey.CspKeyContainerInfo.KeyContainerName
                        ' KeyNumber 1 selects the exchange key pair and 2 selects the signature
                        ' key pair, matching the slot the certificate's key is stored in.
                        If rsaKey.CspKeyContainerInfo.KeyNumber = KeyNumber.Exchange Then
                            cspParams.KeyNumber = 1
                        Else
                            cspParams.KeyNumber = 2
                        End If
                        ' Mono keeps the key by its store container alone and would make a fresh key here;
                        ' its own provider already signs RSA-SHA256, so it signs with the certificate's key.
                        Dim signingKey As RSACryptoServiceProvider = If(Type.GetType("Mono.Runtime") Is Nothing, New RSACryptoServiceProvider(cspParams), rsaKey)

                        ' Příprava celé SOAP zprávy
                        Dim soapEnvelopeXml2 As New XmlDocument()
                        ' Whitespace is dropped when the envelope and payload are loaded, so the
                        ' text that gets signed is exactly the text that is later sent.
                        soapEnvelopeXml2.PreserveWhitespace = False
                        soapEnvelopeXml2.LoadXml(cesta)

                        Dim nsmgr = New XmlNamespaceManager(soapEnvelopeXml2.NameTable)
                        nsmgr.AddNamespace("s", "http://schemas.xmlsoap.org/soap/envelope/")

                        'find the node you want to sign
                        Dim bodyNode = soapEnvelopeXml2.DocumentElement.SelectSingleNode("//s:Body", nsmgr)
                        ' vyseparování těla zprávy, pro kterou se počítá podpis
                        Dim tObject2 = CType(bodyNode.FirstChild, XmlElement)

                        ' Only the first element under Body, the operation payload, is signed. It
                        ' is copied into its own document so the enveloped reference below covers
                        ' that element alone. If Body is missing or empty, an exception is thrown
                        ' and the Catch below handles it.
                        Dim soapEnvelopeXml3 As String = tObject2.OuterXml
                        'Příprava XmlDocumentu pro podpis
                        Dim myDoc As New XmlDocument()
                        myDoc.PreserveWhitespace = False
                        myDoc.LoadXml(soapEnvelopeXml3)


                        ' Nastavení hashovacího algortimu SHA-256 (pro Windows XP není podporováno)
                        ' Pokud je tzv. nonstandard algorithm, je třeba ho přidat do CryptoConfig (nově u .NET 4.0)
                        ' Mono maps rsa-sha256 itself and lacks the type, so the registration
                        ' stands in its own method that Mono never compiles.
                        If Type.GetType("Mono.Runtime") Is Nothing Then Registrace_RsaSha256()
                        ' Vytvoření objektu pro elmenetví objektu a přiřazení hodnot
                        Dim httpsXml As New SignedXml(myDoc)
                        ' The key chosen above depends on the runtime, so on Windows the signature
                        ' comes from the provider that was reopened with the adjusted type.
                        httpsXml.SigningKey = signingKey
                        httpsXml.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"
                        httpsXml.SignedInfo.SignatureMethod = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256"
                        ' reference, která označuje co všeho se bude hašovat
                        Dim reference As New Reference()
                        ' An empty URI references the whole of myDoc, which holds just the payload
                        ' element; the enveloped transform leaves the Signature element out of its
                        ' own digest.
                        reference.Uri = ""
                        reference.DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256"
                        ' nastavení transformace
                        Dim env As New XmlDsigEnvelopedSignatureTransform()
                        reference.AddTransform(env)
                        ' podepisování
                        httpsXml.AddReference(reference)
                        ' nastavení informací o certifikátu
                        Dim keyInfo As New KeyInfo()
                        ' KeyInfo carries the certificate and its subject name, so the receiver
                        ' can check the signature without fetching the certificate separately.
                        Dim certData As New KeyInfoX509Data(cert)
                        Dim sn As String = cert.SubjectName.Name 'SUBJECT na Linux 
                        certData.AddSubjectName(sn)
                        keyInfo.AddClause(certData)
                        httpsXml.KeyInfo = keyInfo
                        ' samotné spočítání podpisu
                        httpsXml.ComputeSignature()
                        ' zpět získání XML
                        Dim soapEnvelopeXml As XmlElement = httpsXml.GetXml()
                        ' rewrite
                        myDoc.DocumentElement.AppendChild(myDoc.ImportNode(CType(soapEnvelopeXml, XmlNode), True))

                        ' At this point the computed Signature sits as the last child of the
                        ' payload's root element in myDoc.
                        Dim mmm As String = myDoc.OuterXml

                        ' If no child named Signature is found, oNode stays Nothing and the
                        ' late-bound calls below throw, which falls into the Catch.
                        Dim oNode As Object = Nothing

                        'vyhledání samotného podpisu podle jeho jména
                        For Each childNode As XmlNode In myDoc.FirstChild.ChildNodes
                            If childNode.Name = "Signature" Then
                                oNode = childNode
                                Exit For
                            End If
                        Next
                        'import podpisu do soap zprávy
                        Dim tNode2 As XmlElement = soapEnvelopeXml2.CreateElement("Signature", CType(oNode, Object).NamespaceURI)
                        ' The Signature is recreated in the envelope document with the same
                        ' namespace and copied markup, because a node cannot be appended to
                        ' another document without importing it.
                        tNode2.InnerXml = CType(oNode, Object).InnerXml
                        'Post Node to SOAP envelope
                        tObject2.AppendChild(tNode2)

                        Dim td = soapEnvelopeXml2.OuterXml
                        ' Konverze XMLdocumentu na XMLdocument
                        Dim total2 As String = myDoc.OuterXml

                        ' Konverze XMLdocumentu na WCF request
                        Dim ms As New MemoryStream()
                        ' The signed envelope is written to memory and read back through an
                        ' XmlReader, because a WCF Message is built from a reader and not from an
                        ' XmlDocument.
                        Dim xw As XmlWriter = XmlWriter.Create(ms)
                        soapEnvelopeXml2.WriteTo(xw)
                        xw.Flush()
                        ms.Position = 0
                        Dim xr As XmlReader = XmlReader.Create(ms)
                        ' Integer.MaxValue sets no practical limit on header size, and the
                        ' original message version keeps the SOAP and addressing versions
                        ' unchanged.
                        Dim newMessage As System.ServiceModel.Channels.Message = System.ServiceModel.Channels.Message.CreateMessage(xr, Integer.MaxValue, request.Version)
                        ' Copying the properties carries over the HTTP request property holding
                        ' the Authorization header; without this step the rebuilt message would go
                        ' out without Basic authentication.
                        newMessage.Properties.CopyProperties(request.Properties)
                        request = newMessage
                        ' Any non-Nothing value would work here, since AfterReceiveReply does not
                        ' read the correlation state.
                        Return DBNull.Value
                    Else
                        ' Reached when no certificate in the store has the configured serial
                        ' number; the message is sent unsigned.
                        Zapis_Chyby_do_Answer_TMP("Neexistuje žádný certifikát se SN:   " & _certSn, "IClientMessageInspector_BeforeSendRequest")
                        Return Nothing
                    End If
                Else
                    Return Nothing
                End If

            Catch exc As Exception
                Zapis_Chyby_do_Answer_TMP(exc.Message, "IClientMessageInspector_BeforeSendRequest")
                Return Nothing

            End Try

        End Function

        ''' <summary>
        ''' Registers the SignatureDescription type for the rsa-sha256 URI so SignedXml can resolve
        ''' the SignatureMethod set below; it is called before each signing, and registering again
        ''' simply maps the URI once more.
        ''' </summary>
        Private Shared Sub Registrace_RsaSha256()
            CryptoConfig.AddAlgorithm(GetType(RSAPKCS1SHA256SignatureDescription), "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256")
        End Sub

        Public Sub AfterReceiveReply(ByRef reply As System.ServiceModel.Channels.Message, ByVal correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply

        End Sub

        #End Region

    End Class


    ''' <summary>
    ''' Endpoint behavior that only affects the client side: it passes its stored settings to a new
    ''' inspector each time WCF applies it to a client runtime.
    ''' </summary>
    <DebuggerStepThrough()>
    Public Class HackBehavior
        Implements IEndpointBehavior

        '   we are going to use this behavior on the client side only
        #Region "Private Fields"

        Private ReadOnly _username As String
        Private ReadOnly _password As String
        Private ReadOnly _useSigning As Boolean
        ''' <summary>
        ''' An empty value by default; signing with it relies on the store lookup finding a
        ''' certificate whose serial number matches.
        ''' </summary>
        Private ReadOnly _certSn As String

        #End Region

        #Region "Public Constructors"

        Public Sub New(ByVal username As String, ByVal password As String, ByVal useSigning As Boolean, Optional ByVal certSn As String = "")
            _username = username
            _password = password
            _useSigning = useSigning
            _certSn = certSn
        End Sub

        #End Region

        #Region "Public Methods"

        ''' <summary>
        ''' Nothing is checked, so any endpoint configuration is accepted.
        ''' </summary>
        Public Sub IEndpointBehavior_Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub

        Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection)
        End Sub

        ''' <summary>
        ''' Left empty so the behavior has no effect when it is attached to a service-side endpoint.
        ''' </summary>
        Public Sub IEndpointBehavior_ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub

        Public Sub IEndpointBehavior_AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub

        Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher)

        End Sub

        Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior

            ' Each client runtime gets its own inspector, so channels built from separate
            ' factories share no inspector state.
            Dim inspector = New HackClientInspector(_username, _password, _useSigning, _certSn)

            clientRuntime.MessageInspectors.Add(inspector)

        End Sub

        Public Sub Validate(ByVal endpoint As ServiceEndpoint)

        End Sub

        #End Region

    End Class

End Namespace
