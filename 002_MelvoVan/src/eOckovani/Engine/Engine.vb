' Calls a remote REST service over HTTPS and turns its JSON replies into typed objects. RunGet,
' RunGetAsync and RunPost each build a request through GetRequest, execute it with RestSharp, and
' pass the result to HandleGetResult before returning response.Data. GetRequest first sets the
' base address from Prostredi, then maps the request object to query parameters or a JSON body,
' and attaches a client certificate when required. Prostredi and CertificateSerialNumber are
' shared state that must be set before any call. OckovaniBaseUrl is rewritten on every request.
' Failures are logged and surface to callers as Nothing.
Imports System.Net
Imports System.Reflection
Imports Newtonsoft.Json
Imports NLog
Imports RestSharp
Imports RestSharp.Serializers.NewtonsoftJson
Imports MelvoVan.eOckovani.Entity

Namespace eOckovani.Engine
Public Class Engine
    ''' <summary>
    ''' Overwritten by SetProstredi at the start of each request, so a value assigned here directly
    ''' is replaced before it is used.
    ''' </summary>
    Public Shared OckovaniBaseUrl As String = ""

    ''' <summary>
    ''' Used as the base address for Endpoint.PublicTest; it starts empty, so it has to be assigned
    ''' before that environment is used.
    ''' </summary>
    Public Shared OckovaniTestUrl As String = ""
    Public Shared OckovaniTestCertUrl As String = "https://testprehledy.sukl.cz/"
    ''' <summary>
    ''' The SUKL_PREHLEDY_URL app setting wins when present; If() falls back to the built-in address
    ''' only when the setting is missing (Nothing), not when it is an empty string.
    ''' </summary>
    Public Shared OckovaniProdUrl As String = If(System.Configuration.ConfigurationManager.AppSettings("SUKL_PREHLEDY_URL"), "https://prehledy.sukl.cz/")
    ''' <summary>
    ''' Chooses both the base address and the certificate handling for every request; Endpoint.None
    ''' makes each call fail inside SetProstredi.
    ''' </summary>
    Public Shared Property Prostredi As Endpoint
    ''' <summary>
    ''' Serial number searched for in the current user's personal certificate store; it must be
    ''' non-blank for Produkce and CertTest.
    ''' </summary>
    Public Shared Property CertificateSerialNumber As String

    Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Runs once before Engine is first used; ServicePointManager is process-wide, so TLS 1.2 is
    ''' forced for every connection in the process, not only these.
    ''' </summary>
    Shared Sub New

        ' Force TLS1.2
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
    End Sub

    ''' <summary>
    ''' Returns Nothing when the request cannot be built (no environment, missing or expired
    ''' certificate), when the call fails without an error body, or on any exception, which is
    ''' logged rather than rethrown.
    ''' </summary>
    Friend Shared Function RunGet(Of T As {New, IResponseError})(resource As String, Optional requestObject As Object = Nothing) As T

        Try

            Dim client As RestClient
            ' client is only declared here; GetRequest creates it and hands it back ByRef.
            Dim request As RestRequest = GetRequest(resource, requestObject, client)
            Dim response = client.Execute(Of T)(request)

            ' Zpracuj kod vráceného response
            HandleGetResult(response)

            Return response.Data
        Catch ex As Exception
            Logger.Error(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' All three Run methods use this, not only the GET ones. It changes response.Data in place,
    ''' and the caller then returns that value.
    ''' </summary>
    Private Shared Sub HandleGetResult(Of T As {New, IResponseError})(response As IRestResponse(Of T))

        ' A failed call or an error status without the error body gives Nothing. Otherwise an
        ' empty or unparsable body still yields a new T, so callers get an object. An error is
        ' attached only when the body starts exactly with {"errors":[ and has no leading
        ' whitespace.
        If Not response.IsSuccessful AndAlso Not If(response.Content, "").StartsWith("{""errors"":[") Then
            response.Data = Nothing
            Exit Sub
        End If
        ' A T that RestSharp already deserialized is kept as is, so the error model is attached
        ' only when Data came back Nothing.
        If response.Data Is Nothing Then
            response.Data = New T
            Dim rerror As IResponseError =
                TryCast(response.Data, IResponseError)

            If Not IsNothing(rerror) Then
                If response.Content.StartsWith("{""errors"":[") Then
                    ' The whole body, including its errors wrapper, is deserialized into
                    ' ResponseErrorModel.
                    response.Data.ResponseError = JsonConvert.DeserializeObject(Of Entity.ResponseErrorModel)(response.Content)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' SetProstredi runs first so the client gets the current base address. GET always sends its
    ''' properties as query parameters. POST sends them as a JSON body, or as query parameters when
    ''' addBodyAsParams is set. Any other method sends neither.
    ''' </summary>
    Private Shared Function GetRequest(resource As String, requestObject As Object, ByRef client As RestClient, Optional restsharpMethod As RestSharp.Method = RestSharp.Method.GET, Optional addBodyAsParams As Boolean = False) As RestSharp.RestRequest
        SetProstredi()

        Dim req As New RestRequest(restsharpMethod)
        req.Resource = resource

        If restsharpMethod = RestSharp.Method.GET Then
            FillParams(requestObject, req)
        End If

        If restsharpMethod = RestSharp.Method.POST Then
            If addBodyAsParams Then
                FillParams(requestObject, req)
            Else
                req.AddJsonBody(requestObject)
            End If

        End If


        ' A new client per request, created after SetProstredi so it points at the address for the
        ' current Prostredi.
        client = New RestClient(OckovaniBaseUrl)
        client.UseNewtonsoftJson()

        SetCertificate(client)

        Return req
    End Function

    ''' <summary>
    ''' PublicTest needs no certificate. Produkce and CertTest require a serial number, and any
    ''' other value also falls through to the store lookup. The first unexpired match is attached;
    ''' CertificateNotFoundException is thrown when nothing matches.
    ''' </summary>
    Private Shared Sub SetCertificate(client As RestClient)


        Select Case Prostredi
            Case Endpoint.PublicTest
                Return
            Case Endpoint.Produkce, Endpoint.CertTest
                If String.IsNullOrWhiteSpace(CertificateSerialNumber) Then
                    Throw New CertificateRequiredException
                End If
            Case Else

        End Select

        Dim x509Store As New System.Security.Cryptography.X509Certificates.X509Store(System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
        ' OpenExistingOnly makes Open fail instead of creating the store when it does not exist.
        x509Store.Open(System.Security.Cryptography.X509Certificates.OpenFlags.OpenExistingOnly)
        Try
            Dim certs As System.Security.Cryptography.X509Certificates.X509Certificate2Collection = x509Store.Certificates
            Dim foundCerts As System.Security.Cryptography.X509Certificates.X509Certificate2Collection =
                    certs.Find(System.Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber, CertificateSerialNumber,
                               False)
            If foundCerts.Count() = 0 Then
                Throw New CertificateNotFoundException
            End If
            If (foundCerts.Count() >= 1) Then
                For Each cert As System.Security.Cryptography.X509Certificates.X509Certificate2 In foundCerts
                    ' Only NotAfter is checked. If the first match has expired and the second has
                    ' not, the second is used.
                    If cert.NotAfter > DateTime.Now Then
                        client.ClientCertificates = New System.Security.Cryptography.X509Certificates.X509CertificateCollection()
                        client.ClientCertificates.Add(cert)
                        ' Replaces the client's default proxy with a WebProxy that has no address.
                        client.Proxy = New WebProxy
                        Return
                    End If
                Next
            End If
            ' Reached when every matching certificate has expired.
            Throw New CertificateNotFoundException
        Finally
            ' Runs on every path, including the Return inside the loop and the thrown exceptions.
            x509Store.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Any value not listed leaves OckovaniBaseUrl as the previous call set it.
    ''' </summary>
    Private Shared Sub SetProstredi()
        Select Case Prostredi
            Case Endpoint.None
                Throw New Exception("Vlastnost prostředí musí být nastavena.")
            Case Endpoint.PublicTest
                OckovaniBaseUrl = OckovaniTestUrl
            Case Endpoint.CertTest
                OckovaniBaseUrl = OckovaniTestCertUrl
            Case Endpoint.Produkce
                OckovaniBaseUrl = OckovaniProdUrl

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Only public properties carrying JsonPropertyAttribute are used, keyed by their JSON name.
    ''' For example, SarzeRequest with Kod = "ABC" becomes the query parameter kod=ABC. Null, empty
    ''' or whitespace values are skipped. Two properties with the same JSON name make Add throw.
    ''' </summary>
    Private Shared Function FillParams(requestObject As Object, restRequest As RestSharp.RestRequest) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        If Not IsNothing(requestObject) Then
            Dim type = requestObject.GetType
            Dim peroperties = type.GetProperties()
            If peroperties.Length > 0 Then
                For Each item In peroperties
                    Dim attributeProperty As JsonPropertyAttribute =
                        item.GetCustomAttribute(GetType(JsonPropertyAttribute))
                    If Not IsNothing(attributeProperty) Then
                        Dim itemValue As Object = item.GetValue(requestObject)
                        ' Late-bound conversion to String, so a Date passes the blank check
                        ' through its default text and is reformatted below.
                        Dim itemStringValue As String = itemValue
                        If String.IsNullOrWhiteSpace(itemStringValue) Then
                            ' Skip empty prop
                            Continue For
                        End If
                        If TypeOf (itemValue) Is Date Then
                            ' "O" is the round-trip ISO 8601 format, which keeps the time and its
                            ' kind in the query value.
                            itemStringValue = CType(itemValue, Date).ToString("O")
                        End If
                        result.Add(attributeProperty.PropertyName, itemStringValue)
                    End If
                Next
            End If
        End If

        If Not IsNothing(result) Then
            For Each item In result
                restRequest.AddQueryParameter(item.Key, item.Value)
            Next
        End If

        Return result
    End Function

    ''' <summary>
    ''' The same flow as RunGet. addBodyAsParams moves the body's JsonProperty fields into the query
    ''' string of the POST instead of a JSON body.
    ''' </summary>
    Friend Shared Function RunPost(Of TResponse As {New, IResponseError})(resource As String, requestBody As Object, Optional addBodyAsParams As Boolean = False) As TResponse

        Try

            Dim client As RestClient
            Dim request As RestRequest = GetRequest(resource, requestBody, client, RestSharp.Method.POST,
                                                    addBodyAsParams)
            Dim response = client.Execute(Of TResponse)(request)

            ' Zpracuj kod vráceného response
            HandleGetResult(response)

            Return response.Data
        Catch ex As Exception
            Logger.Error(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Exceptions thrown before or during the await are logged as well, and the task completes with
    ''' Nothing instead of faulting.
    ''' </summary>
    Friend Shared Async Function RunGetAsync(Of T As {New, IResponseError})(resource As String, Optional requestObject As Object = Nothing) As Task(Of T)

        Try

            Dim client As RestClient
            Dim request As RestRequest = GetRequest(resource, requestObject, client)
            Dim response = Await client.ExecuteAsync(Of T)(request)
            ' Zpracuj kod vráceného response
            HandleGetResult(response)

            Return response.Data
        Catch ex As Exception
            Logger.Error(ex)
            Return Nothing
        End Try

    End Function

End Class

End Namespace
