' Stand-in for UseNewtonsoftJson of RestSharp.Serializers.NewtonsoftJson, whose served build fits only
' RestSharp 108: the same extension for RestSharp 106, registering a serializer over Newtonsoft.Json
' so that the entities' JsonProperty names and converters hold for bodies and answers.
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json
Imports RestSharp
Imports RestSharp.Serialization

Namespace RestSharp.Serializers.NewtonsoftJson

    Public Module RestClientExtensions
        <Extension()>
        Public Function UseNewtonsoftJson(ByVal client As IRestClient) As IRestClient
            Return client.UseSerializer(Function() New JsonNetSerializer)
        End Function
    End Module

    Public Class JsonNetSerializer
        Implements IRestSerializer

        Public Property ContentType As String = "application/json" Implements Global.RestSharp.Serializers.ISerializer.ContentType

        Public ReadOnly Property DataFormat As DataFormat Implements IRestSerializer.DataFormat
            Get
                Return Global.RestSharp.DataFormat.Json
            End Get
        End Property

        Public ReadOnly Property SupportedContentTypes As String() Implements IRestSerializer.SupportedContentTypes
            Get
                Return {"application/json", "text/json", "text/x-json", "text/javascript", "*+json"}
            End Get
        End Property

        Public Function Serialize(ByVal obj As Object) As String Implements Global.RestSharp.Serializers.ISerializer.Serialize
            ' Serializes with Newtonsoft's default settings. The library's own serializer differs:
            ' it camel-cases property names that have no JsonProperty and leaves out null values.
            Return JsonConvert.SerializeObject(obj)
        End Function

        Public Function Serialize(ByVal parameter As Parameter) As String Implements IRestSerializer.Serialize
            Return Serialize(parameter.Value)
        End Function

        Public Function Deserialize(Of T)(ByVal response As IRestResponse) As T Implements Global.RestSharp.Deserializers.IDeserializer.Deserialize
            If String.IsNullOrEmpty(response.Content) Then Return Nothing
            Return JsonConvert.DeserializeObject(Of T)(response.Content)
        End Function
    End Class

End Namespace
