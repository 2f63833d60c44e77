' A typed list that also exposes an Errors list through IResponseErrors, as ResponseErrors does.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class ResponseList(Of T)
    Inherits List(Of T)
    Implements MelvoVan.Isin.Entity.IResponseErrors

    <JsonProperty("errors")>
    Public Property Errors As List(Of ResponseError) Implements IResponseErrors.Errors
End Class
End Namespace
