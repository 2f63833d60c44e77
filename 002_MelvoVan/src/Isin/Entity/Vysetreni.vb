' Maps one item of SeznamDgAriResponse.SeznamVysetreni.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class Vysetreni
    ''' <summary>
    ''' This is a Long?, so absent or null IDs stay Nothing, while a null in either DateTime field
    ''' fails deserialization.
    ''' </summary>
    <JsonProperty("idVysetreni")>
    Public Property IdVysetreni As Long?

    <JsonProperty("datumVysetreni")>
    Public Property DatumVysetreni As DateTime

    <JsonProperty("pacientRID")>
    Public Property PacientRid As Long?

    <JsonProperty("datumNarozeni")>
    Public Property DatumNarozeni As DateTime
End Class
End Namespace
