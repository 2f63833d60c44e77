' Holds a list of Vysetreni items plus any errors sent in the same JSON object.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class SeznamDgAriResponse
    Inherits MelvoVan.Isin.Entity.ResponseErrors

    <JsonProperty("seznamVysetreni")>
    Public Property SeznamVysetreni As List(Of Vysetreni)
End Class
End Namespace
