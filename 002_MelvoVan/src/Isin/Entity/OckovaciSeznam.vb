' Holds three strings mapped from JSON keys and is deserialized as the NaOckovaciSeznamu items of
' VakcinacePacienta.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class OckovaciSeznam
    <JsonProperty("praktikIco")>
    Public Property PraktikIco As String

    <JsonProperty("praktikPcz")>
    Public Property PraktikPcz As String

    <JsonProperty("praktikNazev")>
    Public Property PraktikNazev As String
End Class
End Namespace
