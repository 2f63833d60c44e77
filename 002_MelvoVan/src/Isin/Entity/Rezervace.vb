' Maps two string keys and a timestamp.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class Rezervace
    <JsonProperty("idVakcinacnihoCentra")>
    Public Property IdVakcinacnihoCentra As String

    <JsonProperty("icoVakcinacnihoCentra")>
    Public Property IcoVakcinacnihoCentra As String

    ''' <summary>
    ''' This is not nullable, so an absent key leaves DateTime.MinValue and a JSON null fails
    ''' deserialization.
    ''' </summary>
    <JsonProperty("casRezervace")>
    Public Property CasRezervace As DateTime
End Class
End Namespace
