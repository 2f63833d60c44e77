' Request and reply shapes for a vaccine batch lookup. SarzeRequest's JsonProperty name becomes a
' query parameter. SarzeResponse inherits ResponseErrorClass, so Engine can attach an error to it.
Imports Newtonsoft.Json

Namespace eOckovani.Entity
Public Class SarzeVakcin
    Public Class SarzeRequest
        <JsonProperty("kod")>
        Public Property Kod As String

    End Class
    Public Class SarzeResponse
        Inherits ResponseErrorClass
        <JsonProperty("data")>
        Public Property Sarze As List(Of Sarze)
        <JsonProperty("celkem")>
        Public Property Celkem As Integer
        <JsonProperty("posledniZmena")>
        Public Property PosledniZmena As String

    End Class
    Public Class Sarze
        <JsonProperty("kodSUKL")>
        Public Property KodSukl As String
        <JsonProperty("nazev")>
        Public Property Nazev As String
        <JsonProperty("sarze")>
        Public Property Sarze As String
        ''' <summary>
        ''' Release and expiry dates are kept as the service's raw strings and are not parsed.
        ''' </summary>
        <JsonProperty("propustenoDne")>
        Public Property PropustenoDne As String
        <JsonProperty("expirace")>
        Public Property Expirace As String


    End Class
End Class
End Namespace
