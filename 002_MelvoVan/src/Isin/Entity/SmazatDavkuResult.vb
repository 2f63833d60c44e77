' Holds one message string plus any errors from the same JSON object.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class SmazatDavkuResult
    Inherits MelvoVan.Isin.Entity.ResponseErrors

    <JsonProperty("message")>
    Public Property Message As String
End Class
End Namespace
