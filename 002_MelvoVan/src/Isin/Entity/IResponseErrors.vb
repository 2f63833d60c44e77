' Declares an errors list mapped by Json.NET attribute to the JSON property errors.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Interface IResponseErrors
    <JsonProperty("errors")>
    Property Errors As List(Of ResponseError)
End Interface
End Namespace
