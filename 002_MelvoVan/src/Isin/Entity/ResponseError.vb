' Each entry of the Errors lists pairs a field name with its message.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public NotInheritable Class ResponseError
    <JsonProperty("fieldName")>
    Public Property FieldName As String

    <JsonProperty("message")>
    Public Property Message As String
End Class
End Namespace
