' Deserialized from one JSON object with nested Subjekt, Davka, Rezervace and OckovaciSeznam items
' and the inherited errors, while DisplayMember builds the list text from Id and Stav.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class VakcinacePacienta
    Inherits MelvoVan.Isin.Entity.ResponseErrors

    <JsonProperty("stav")>
    Public Property Stav As String

    <JsonProperty("typOckovaniNazev")>
    Public Property TypOckovaniNazev As String

    <JsonProperty("stavVakcinaceString")>
    Public Property StavVakcinaceString As String

    <JsonProperty("subjekt")>
    Public Property Subjekt As Subjekt

    <JsonProperty("davky")>
    Public Property Davky As List(Of Davka)

    <JsonProperty("id")>
    Public Property Id As String

    <JsonProperty("pacientId")>
    Public Property PacientId As String

    <JsonProperty("typOckovaniKod")>
    Public Property TypOckovaniKod As String

    <JsonProperty("indikace")>
    Public Property Indikace As List(Of String)

    <JsonProperty("indikaceJina")>
    Public Property IndikaceJina As String

    ''' <summary>
    ''' A missing key leaves False, so an absent key and an explicit false look the same.
    ''' </summary>
    <JsonProperty("zaregistrovan")>
    Public Property Zaregistrovan As Boolean

    <JsonProperty("seznamRezervaci")>
    Public Property SeznamRezervaci As List(Of Rezervace)

    <JsonProperty("naOckovaciSeznamu")>
    Public Property NaOckovaciSeznamu As List(Of OckovaciSeznam)

    ''' <summary>
    ''' This has no JsonProperty, so it is still serialized under its own name, and any value
    ''' assigned to it is discarded.
    ''' </summary>
    Public Property DisplayMember As String
        Get
            ' The text is recomputed on each read, so Id "42" with Stav "X" gives "42 - X", and a
            ' part that is Nothing formats as empty, giving " - X".
            Return String.Format("{0} - {1}", Id, Stav)
        End Get

        Set(value As String)
            ' Na tuhle property se vyplní položka v ComboBoxu

        End Set
    End Property

End Class
End Namespace
