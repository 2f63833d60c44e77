' Sends synchronous and asynchronous REST calls to the ISIN API through RestSharp and turns the
' replies into typed results. Each Run method gets its request and client from GetRequest.
' GetRequest resolves the base URL from the shared Prostredi setting, fills query parameters or a
' JSON body, and attaches the certificate named by CertificateSerialNumber. Replies pass through
' HandleGetResult, which fills in an empty result carrying deserialized errors. Prostredi must be
' set before any call, and every caller shares it. Any exception is logged, and the caller
' receives Nothing.
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Isin.Entity.Vakcinace
Imports System.Security.Cryptography.X509Certificates
Imports RestSharp
Imports RestSharp.Serializers.NewtonsoftJson
Imports Newtonsoft.Json
Imports Newtonsoft.Json.JsonPropertyAttribute
Imports NLog
Imports System.Reflection
Imports System.Text

Namespace Isin.Engine

    Public Class IsinEngine
		'prostredi
		Public Shared IsinBaseUrl As String = ""
		''' <summary>
		''' If the ISIN_URL app setting exists, its value replaces the default here and in the next
		''' two URLs alike.
		''' </summary>
		Public Shared IsinTestUrl As String = If(System.Configuration.ConfigurationManager.AppSettings("ISIN_URL"), "https://apidoc.uzis.cz/api/")
		Public Shared IsinTestCertUrl As String = If(System.Configuration.ConfigurationManager.AppSettings("ISIN_URL"), "https://apitest.uzis.cz/api/")
		Public Shared IsinProdUrl As String = If(System.Configuration.ConfigurationManager.AppSettings("ISIN_URL"), "https://api.uzis.cz/api/")
		Public Shared IsinTestUrlDgAri As String = "https://apitest.uzis.cz/registr/ARI/api/"
		Public Shared IsinProdUrlDgAri As String = "https://api.uzis.cz/Registr/ARI/api/"

		Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

        ''' <summary>
        ''' Runs once before any shared member is used, forcing TLS 1.2. The setting is
        ''' process-wide, so it also affects other HTTP code in the application.
        ''' </summary>
        Shared Sub New()
			System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
		End Sub

		''' <summary>
		''' Určuje, jaké prostředí se má ISIN api použít
		''' </summary>
		Public Shared Property Prostredi As IsinEndpoint
		''' <summary>
		''' Certifikát, který bude použit pro připojení API
		''' </summary>
		Public Shared Property CertificateSerialNumber As String

        ''' <summary>
        ''' Returns Nothing when anything throws, including a missing environment, certificate
        ''' lookup or transport failure. Otherwise it returns a T, which may carry Errors.
        ''' </summary>
        Friend Shared Function RunGet(Of T As {New, IResponseErrors})(resource As String, Optional requestObject As Object = Nothing) As T
            Try
                Dim client As RestClient = Nothing
                Dim req As RestRequest = GetRequest(resource, requestObject, client)
                Dim response As IRestResponse(Of T) = client.Execute(Of T)(req)
                HandleGetResult(response)
                Return response.Data

            Catch ex As Exception
                Logger.Error(ex)
                Return Nothing
            End Try
        End Function

		''' <summary>
		''' Works by replacing response.Data in place, so the caller's next read of response.Data
		''' sees the substitute. A successful status with an unparseable body also gets an empty T,
		''' but without Errors.
		''' </summary>
		Private Shared Sub HandleGetResult(Of T As {New, IResponseErrors})(response As IRestResponse(Of T))
			' If the body did not deserialize into T, an empty T is returned instead of Nothing.
			' Its Errors are filled only when the raw content begins exactly with {"errors":[; any
			' other unsuccessful response leaves Nothing.
			If response.Data Is Nothing Then
				If Not response.IsSuccessful AndAlso (response.Content Is Nothing OrElse Not response.Content.StartsWith("{""errors"":[")) Then
					Exit Sub
				End If
				response.Data = New T
				Dim re = TryCast(response.Data, IResponseErrors)
				If Not IsNothing(re) Then
					If response.Content.StartsWith("{""errors"":[") Then
						re = JsonConvert.DeserializeObject(Of ResponseErrors)(response.Content)
						response.Data.Errors = re.Errors
					End If
				End If
			End If
		End Sub

		Private Shared Function GetRequest(resource As String, requestObject As Object, ByRef client As RestClient, Optional restsharpMethod As Method = Method.Get, Optional addBodyAsParams As Boolean = False) As RestRequest

			' Must come first: it sets IsinBaseUrl, which is read when the client is created
			' below. It also throws for IsinEndpoint.None, so SetCertificate never runs without an
			' environment.
			SetProstredi()

			'zabalíme do reqeustu
			Dim req As New RestRequest(restsharpMethod)
			req.Resource = resource

			If restsharpMethod = Method.Get Then
				FillParams(requestObject, req)
			End If

			' Methods other than GET, POST and DELETE receive neither query parameters nor a body.
			If restsharpMethod = Method.Post Or restsharpMethod = Method.Delete Then
				If addBodyAsParams Then
					FillParams(requestObject, req)
				Else
					req.AddJsonBody(requestObject)
				End If
			End If

			' A new client is built per call and returned through the ByRef parameter. Newtonsoft
			' makes JsonProperty names govern both the body and the response.
			client = New RestClient(IsinBaseUrl)
			client.UseNewtonsoftJson()

			SetCertificate(client)
			Return req

		End Function

		Friend Shared Function RunGetFile(resource As String, Optional requestObject As Object = Nothing) As FileResponse
			Try
				Dim client As RestClient = Nothing
				Dim req As RestRequest = GetRequest(resource, requestObject, client)

				Dim response = client.DownloadData(req)

				Dim vrat As New FileResponse
				Dim izolace = System.Text.Encoding.UTF8.GetString(response)
				If izolace.StartsWith("{""errors"":[") Then
					Dim re = JsonConvert.DeserializeObject(Of ResponseErrors)(izolace)
					vrat.Errors = re.Errors
				End If
				' File holds the raw bytes even when Errors was filled, so callers must check
				' Errors rather than File.
				vrat.File = response
				Return vrat

			Catch ex As Exception
				Logger.Error(ex)
				Return Nothing
			End Try
		End Function

		'nastaví certifikát pro komunikaci s ISIN apkou
		Private Shared Sub SetCertificate(client As RestClient)
			' PublicTest needs no certificate. Every other environment requires
			' CertificateSerialNumber and otherwise throws CertificateRequiredException, which the
			' Run methods catch and log.
			Dim prod = Prostredi

			If prod = IsinEndpoint.PublicTest Then
				Exit Sub
			ElseIf prod = IsinEndpoint.Produkce Or prod = IsinEndpoint.CertTest Or prod = IsinEndpoint.TestDgAri OrElse prod = IsinEndpoint.ProdukceDgAri Then
				If String.IsNullOrWhiteSpace(CertificateSerialNumber) Then
					Throw New CertificateRequiredException
				End If
			End If

			' Only the current user's personal store is searched. Because validOnly is False,
			' certificates are not filtered by validity.
			Dim cert = New X509Store(StoreName.My, StoreLocation.CurrentUser)
			Try
				cert.Open(OpenFlags.OpenExistingOnly)
				Dim certcol = cert.Certificates
				Dim found = certcol.Find(X509FindType.FindBySerialNumber, CertificateSerialNumber, False)
				If found.Count = 0 Then
					Throw New CertificateNotFoundException
				End If
				' The first match whose NotAfter is in the future wins and replaces any earlier
				' client certificates. If every match has expired, CertificateNotFoundException
				' follows.
				If found.Count >= 1 Then
					For Each c As X509Certificate2 In found
						If c.NotAfter > Date.Now Then
							client.ClientCertificates = New X509CertificateCollection()
							client.ClientCertificates.Add(c)

							' An empty WebProxy has no address, so requests bypass the default
							' system proxy.
							client.Proxy = New System.Net.WebProxy()
							Exit Sub
						End If
					Next
				End If

				Throw New CertificateNotFoundException
			Finally
				cert.Close()
			End Try

		End Sub

		''nastaví dle vybraného prostředí URL pro restsharp klienta
		Private Shared Sub SetProstredi()

			Select Case Prostredi
				Case IsinEndpoint.None
					Throw New Exception("Vlastnost prostředí musí být nastavena.")

				Case IsinEndpoint.PublicTest
					IsinBaseUrl = IsinTestUrl

				Case IsinEndpoint.CertTest
					IsinBaseUrl = IsinTestCertUrl

				Case IsinEndpoint.Produkce
					IsinBaseUrl = IsinProdUrl

				Case IsinEndpoint.TestDgAri
					IsinBaseUrl = IsinTestUrlDgAri

				Case IsinEndpoint.ProdukceDgAri
					IsinBaseUrl = IsinProdUrlDgAri

			End Select
		End Sub

		'naplní query params vstupního dotazu
		Private Shared Function FillParams(requestObject As Object, restRequest As RestRequest) As Dictionary(Of String, String)
			Dim queryParams As New Dictionary(Of String, String)
			If Not IsNothing(requestObject) Then
				Dim tt = requestObject.GetType()
				Dim properties = tt.GetProperties()
				If properties.Length > 0 Then
					' Only public properties carrying JsonPropertyAttribute are sent, named by its
					' PropertyName. Values that are Nothing, empty or whitespace after CStr are
					' skipped.
					For Each p In properties
						Dim jsonProperty = CType(p.GetCustomAttribute(GetType(JsonPropertyAttribute)), JsonPropertyAttribute)
						If Not IsNothing(jsonProperty) Then

							Dim value = p.GetValue(requestObject)
							' CStr throws InvalidCastException for types with no string
							' conversion, and the calling Run method catches and logs it.
							Dim strValue As String = CStr(value)

							If Not String.IsNullOrWhiteSpace(strValue) Then  'pokud neni string prazdny
								' A Date never converts to whitespace, so an unset Date is still
								' sent at its default. The ISO 8601 round-trip format replaces the
								' culture-dependent CStr text.
								If TypeOf value Is DateTime Then
									strValue = CType(value, Date).ToString("O")  'iso 8601 format pro dotazy, ktere nemaji vestaveny model
								End If
								' Two properties with the same PropertyName make Add throw
								' ArgumentException.
								queryParams.Add(jsonProperty.PropertyName, strValue)
							End If
						End If

					Next
				End If
			End If

			If Not IsNothing(queryParams) Then
				For Each q In queryParams
					restRequest.AddQueryParameter(q.Key, q.Value)
				Next
			End If

			Return queryParams
		End Function

        ''' <summary>
        ''' Sends requestBody as JSON, or as query parameters when addBodyAsParams is True, then
        ''' applies the same error handling as RunGet.
        ''' </summary>
        Friend Shared Function RunPost(Of TResponse As {New, IResponseErrors})(resource As String, requestBody As Object, Optional addBodyAsParams As Boolean = False) As TResponse

            Try
                Dim client As RestClient = Nothing
                Dim req As RestRequest = GetRequest(resource, requestBody, client, Method.Post, addBodyAsParams)
                Dim response As IRestResponse(Of TResponse) = client.Execute(Of TResponse)(req)

				HandleGetResult(response)

				Return response.Data

            Catch ex As Exception
                Logger.Error(ex)
                Return Nothing
            End Try

        End Function


        Friend Shared Function RunDelete(Of TResponse As {New, IResponseErrors})(resource As String, requestBody As Object, Optional addBodyAsParams As Boolean = False) As TResponse

            Try
                Dim client As RestClient = Nothing
                Dim req As RestRequest = GetRequest(resource, requestBody, client, Method.Delete, addBodyAsParams)
                Dim response As IRestResponse(Of TResponse) = client.Execute(Of TResponse)(req)

				HandleGetResult(response)

				Return response.Data

            Catch ex As Exception
                Logger.Error(ex)
                Return Nothing
            End Try

        End Function

#Region "Async"
        ''' <summary>
        ''' GetRequest, including the certificate store lookup, runs synchronously before the Await;
        ''' only the HTTP exchange is asynchronous.
        ''' </summary>
        Friend Shared Async Function RunGetAsync(Of T As {New, IResponseErrors})(resource As String, Optional requestObject As Object = Nothing) As Task(Of T)
            Try
                Dim client As RestClient = Nothing
                Dim req As RestRequest = GetRequest(resource, requestObject, client)
                Dim response As IRestResponse(Of T) = Await client.ExecuteAsync(Of T)(req)
				HandleGetResult(response)

				Return response.Data

            Catch ex As Exception
                Logger.Error(ex)
                Return Nothing
            End Try
        End Function

#End Region

    End Class

End Namespace
