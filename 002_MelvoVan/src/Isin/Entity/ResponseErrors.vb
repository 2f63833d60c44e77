' Serves as the base for response objects whose JSON may carry an errors array beside their data.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class ResponseErrors
    Implements MelvoVan.Isin.Entity.IResponseErrors

    <JsonProperty("errors")>
    Public Property Errors As List(Of ResponseError) Implements IResponseErrors.Errors
End Class
End Namespace
