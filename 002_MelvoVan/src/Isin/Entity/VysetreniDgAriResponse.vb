' Holds a nullable ID and a status code string, plus errors from the same JSON object.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class VysetreniDgAriResponse
    Inherits MelvoVan.Isin.Entity.ResponseErrors

    <JsonProperty("idVysetreni")>
    Public Property IdVysetreni As Long?

    <JsonProperty("stavKod")>
    Public Property StavKod As String
End Class
End Namespace
