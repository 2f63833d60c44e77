' Maps one JSON object, with a nested Subjekt and the inherited errors list, into typed
' properties. Every Kod value stays a raw string, and only two dates and one integer are typed.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class VakcinacniDavkaResponse
    Inherits MelvoVan.Isin.Entity.ResponseErrors

    ''' <summary>
    ''' This is a String, so the value is kept exactly as sent, with no numeric parsing.
    ''' </summary>
    <JsonProperty("cisloDavky")>
    Public Property CisloDavky As String

    <JsonProperty("cisloPacienta")>
    Public Property CisloPacienta As String

    <JsonProperty("email")>
    Public Property Email As String

    <JsonProperty("telefon")>
    Public Property Telefon As String

    <JsonProperty("ockovaciLatkaKod")>
    Public Property OckovaciLatkaKod As String

    <JsonProperty("ockovaciLatkaSUKLKod")>
    Public Property OckovaciLatkaSuklKod As String

    ''' <summary>
    ''' This is not nullable, so an absent key leaves DateTime.MinValue and a JSON null fails
    ''' deserialization, and Expirace behaves the same way.
    ''' </summary>
    <JsonProperty("datumVakcinace")>
    Public Property DatumVakcinace As DateTime

    <JsonProperty("typVakcinaceKod")>
    Public Property TypVakcinaceKod As String

    <JsonProperty("sarze")>
    Public Property Sarze As String

    <JsonProperty("aplikacniCestaKod")>
    Public Property AplikacniCestaKod As String

    <JsonProperty("mistoAplikaceKod")>
    Public Property MistoAplikaceKod As String

    <JsonProperty("zdravotniPojistovnaKod")>
    Public Property ZdravotniPojistovnaKod As String

    <JsonProperty("expirace")>
    Public Property Expirace As DateTime

    ''' <summary>
    ''' Unlike the two dates this is nullable, so an absent or null value stays Nothing rather than
    ''' zero.
    ''' </summary>
    <JsonProperty("poradiPodaneDavky")>
    Public Property PoradiPodaneDavky As Integer?

    <JsonProperty("poznamka")>
    Public Property Poznamka As String

    <JsonProperty("ockovaciLatkaNazev")>
    Public Property OckovaciLatkaNazev As String

    <JsonProperty("aplikacniCestaNazev")>
    Public Property AplikacniCestaNazev As String

    <JsonProperty("mistoAplikaceNazev")>
    Public Property MistoAplikaceNazev As String

    <JsonProperty("subjekt")>
    Public Property Subjekt As Subjekt

End Class
End Namespace
