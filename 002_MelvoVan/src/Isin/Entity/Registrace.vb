' Maps two JSON string keys, and Rezervace uses the same two keys and adds a DateTime.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class Registrace
    <JsonProperty("idVakcinacnihoCentra")>
    Public Property IdVakcinacnihoCentra As String

    <JsonProperty("icoVakcinacnihoCentra")>
    Public Property IcoVakcinacnihoCentra As String
End Class
End Namespace
