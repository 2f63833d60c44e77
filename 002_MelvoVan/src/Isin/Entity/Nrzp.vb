' JSON-mapped types for the ISIN API. Pracovnik inherits ResponseErrors so it can be a Run method
' result, and Pracovnici is a ResponseList of it. The JsonProperty name on NactiPracovnikaRequest
' becomes a query parameter through FillParams.
Imports Newtonsoft.Json

Namespace Isin.Entity
    Public Class Nrzp

        Public Class Pracovnici
            Inherits ResponseList(Of Pracovnik)
        End Class

        Public Class Pracovnik
            Inherits ResponseErrors

            <JsonProperty(PropertyName:="cislo")> Public Property Cislo As String
            <JsonProperty(PropertyName:="jmeno")> Public Property Jmeno As String
            <JsonProperty(PropertyName:="prijmeni")> Public Property Prijmeni As String
            ''' <summary>
            ''' Not nullable, so an absent value deserializes to the default Date.
            ''' </summary>
            <JsonProperty(PropertyName:="datumNarozeni")> Public Property DatumNarozeni As Date
            <JsonProperty(PropertyName:="rodneCislo")> Public Property RodneCislo As String

        End Class

        Public Class NactiPracovnikaRequest
            <JsonProperty(PropertyName:="pracovnikCislo")> Public Property PracovnikCislo As String
        End Class

    End Class


End Namespace
