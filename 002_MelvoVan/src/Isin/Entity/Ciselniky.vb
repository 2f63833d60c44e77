' Defines the shapes of JSON code-list data exchanged with a service, read and written by
' Newtonsoft.Json, with JsonProperty binding each property to a lower camel case JSON name.
' Ciselnik holds the shared code, name and validity range, and most item classes inherit it to add
' their own fields. DgAri1 and IcoIcp1 repeat some of those fields instead of inheriting. Each
' response class only fixes the item type of ResponseList, so one generic path can deserialize
' every list. MestoPscRequest is the only request shape, and Info extends ResponseErrors rather
' than ResponseList.
Imports Newtonsoft.Json

Namespace Isin.Entity
''' <summary>
''' The outer class holds no members of its own and only groups the nested types, which are reached
''' as Ciselniky.Name.
''' </summary>
Public Class Ciselniky
    ''' <summary>
    ''' The validity dates are nullable, so an absent or null date deserializes to Nothing instead
    ''' of failing.
    ''' </summary>
    Public Class Ciselnik
        <JsonProperty("kod")> Public Property Kod As String
        <JsonProperty("nazev")> Public Property Nazev As String
        <JsonProperty("platnostOd")> Public Property PlatnostOd As Nullable(Of Date)
        <JsonProperty("platnostDo")> Public Property PlatnostDo As Nullable(Of Date)
    End Class
    ''' <summary>
    ''' This class does not inherit Ciselnik, so it can't stand where a Ciselnik is expected; it
    ''' identifies an entry by Ico and Icp instead of Kod.
    ''' </summary>
    Public Class IcoIcp1
        <JsonProperty("ico")> Public Property Ico As Nullable(Of Integer)
        <JsonProperty("icp")> Public Property Icp As String
        <JsonProperty("nazev")> Public Property Nazev As String
        <JsonProperty("platnostOd")> Public Property PlatnostOd As Nullable(Of Date)
        <JsonProperty("platnostDo")> Public Property PlatnostDo As Nullable(Of Date)
    End Class
    ''' <summary>
    ''' Because Newtonsoft includes inherited properties, one flat JSON object carries both the base
    ''' fields and the fields below.
    ''' </summary>
    Public Class OckovaciLatky1
        Inherits Ciselnik

        <JsonProperty("optimalniDoba")> Public Property OptimalniDoba As Nullable(Of Integer)
        <JsonProperty("minimalniDoba")> Public Property MinimalniDoba As Nullable(Of Integer)
        <JsonProperty("maximalniDoba")> Public Property MaximalniDoba As Nullable(Of Integer)
        <JsonProperty("minVek")> Public Property MinVek As Nullable(Of Integer)
        <JsonProperty("maxVek")> Public Property MaxVek As Nullable(Of Integer)
        <JsonProperty("kodSukl")> Public Property KodSukl As String
    End Class
    Public Class Lek1
        Inherits Ciselnik

        ''' <summary>
        ''' Each flag has three states: True, False, or Nothing when the JSON omits it or sends
        ''' null.
        ''' </summary>
        <JsonProperty("praktikZadat")> Public Property PraktikZadat As Nullable(Of Boolean)
        <JsonProperty("medikaceZadat")> Public Property MedikaceZadat As Nullable(Of Boolean)
        <JsonProperty("medikaceAplikace")> Public Property MedikaceAplikace As Nullable(Of Boolean)
        <JsonProperty("medikacePoskytnuti")> Public Property MedikacePoskytnuti As Nullable(Of Boolean)
    End Class
    Public Class DgAri1
        <JsonProperty("kod")> Public Property Kod As String
        <JsonProperty("nazev")> Public Property Nazev As String
    End Class

    Public Class AplikacniCesty
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class IcoIcp
        Inherits ResponseList(Of IcoIcp1)

    End Class
    Public Class Indikace
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class Lek
        Inherits ResponseList(Of Lek1)
    End Class
    ''' <summary>
    ''' This class has the same shape as MistoAplikace2, but the two are distinct types and can't be
    ''' assigned to each other.
    ''' </summary>
    Public Class MistoAplikace1
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class OckovaciLatky
        Inherits ResponseList(Of OckovaciLatky1)
    End Class
    Public Class TypyOckovani
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class TypyVykonu
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class Zeme
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class ZdravotniPojistovna1
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class Info
        Inherits ResponseErrors

        ''' <summary>
        ''' SubjektIco, unlike the other numbers here, is not nullable, so a missing value reads as
        ''' 0.
        ''' </summary>
        <JsonProperty("verzeAplikace")> Public Property VerzeAplikace As String
        <JsonProperty("subjektIco")> Public Property SubjektIco As Integer
        <JsonProperty("nazevPracoviste")> Public Property NazevPracoviste As String
    End Class
    Public Class DgAri
        Inherits ResponseList(Of DgAri1)
    End Class
    Public Class AplikacniCesta1
        Inherits Ciselnik

        <JsonProperty("suklKod")> Public Property SuklKod As String
    End Class
    Public Class MestoPsc1
        Inherits Ciselnik
        <JsonProperty("celyNazev")> Public Property CelyNazev As String
        ''' <summary>
        ''' The postal code is held as a nullable Double, so it is compared as a number and keeps no
        ''' leading zeros or text formatting.
        ''' </summary>
        <JsonProperty("psc")> Public Property Psc As Nullable(Of Double)

    End Class
    Public Class OckovaciLatka1
        Inherits Ciselnik
        <JsonProperty("kodSukl")> Public Property KodSukl As String
        ''' <summary>
        ''' KodDg and NemociNazev are separate lists, and nothing here ties their orders together.
        ''' Each is Nothing when the JSON leaves it out.
        ''' </summary>
        <JsonProperty("kodDg")> Public Property KodDg As List(Of String)
        <JsonProperty("nemociNazev")> Public Property NemociNazev As List(Of String)


    End Class
    Public Class AplikacniCesta
        Inherits ResponseList(Of AplikacniCesta1)

    End Class
    ''' <summary>
    ''' This request is sent to the service. Its count fields are nullable, so a caller can leave
    ''' them unset.
    ''' </summary>
    Public Class MestoPscRequest
        <JsonProperty("maxPocetZaznamu")> Public Property MaxPocetZaznamu As Nullable(Of Integer)
        <JsonProperty("vynechPocetZaznamu")> Public Property VynechPocetZaznamu As Nullable(Of Integer)
        <JsonProperty("textKVyhledani")> Public Property TextKVyhledani As String

    End Class
    Public Class MestoPscResponse
        Inherits ResponseList(Of MestoPsc1)
    End Class
    Public Class MistoAplikace2
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class OckovaciLatka
        Inherits ResponseList(Of OckovaciLatka1)
    End Class
    Public Class Stat
        Inherits ResponseList(Of Ciselnik)
    End Class
    Public Class TypVakcinace
        Inherits ResponseList(Of Ciselnik)
    End Class
    ''' <summary>
    ''' This class has the same shape as ZdravotniPojistovna1, but it is a separate type.
    ''' </summary>
    Public Class ZdravotniPojistovna2
        Inherits ResponseList(Of Ciselnik)
    End Class



End Class
End Namespace
