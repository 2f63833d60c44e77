' Nested classes map JSON bodies through Newtonsoft attributes. Request classes carry only the
' fields they send. The create, load-by-id and apply responses add nothing to LekovaZadanka, so
' all three read the same record shape, and patient lists arrive through ResponseList(Of
' LekovaZadanka). Most requests inherit Pracovnik, while VytvorZadankuRequest nests a Pracovnik2
' instead.
Imports Newtonsoft.Json

Namespace Isin.Entity
Public Class LekoveZadanky

    ''' <summary>
    ''' Its Date properties are not nullable. With Newtonsoft, a field absent from the JSON leaves
    ''' Date.MinValue, and an explicit null fails deserialization.
    ''' </summary>
    Public Class LekovaZadanka
        Inherits ResponseErrors
        <JsonProperty("pacientId")>
        Public Property PacientId As String
        <JsonProperty("lekKod")>
        Public Property LekKod As String
        <JsonProperty("indikaceDatum")>
        Public Property IndikaceDatum As Date
        <JsonProperty("akce")>
        Public Property Akce As String
        <JsonProperty("indikovalOrdinaceEmail")>
        Public Property IndikovalOrdinaceEmail As String
        <JsonProperty("indikovalOrdinaceTelefon")>
        Public Property IndikovalOrdinaceTelefon As String
        <JsonProperty("indikovalOrdinaceIcp")>
        Public Property IndikovalOrdinaceIcp As String
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("pacientZdravotniPojistovnaKod")>
        Public Property PacientZdravotniPojistovnaKod As String
        <JsonProperty("stav")>
        Public Property Stav As String
        <JsonProperty("indikoval")>
        Public Property Indikoval As Subjekt
        <JsonProperty("aplikoval")>
        Public Property Aplikoval As Subjekt
        <JsonProperty("aplikaceDatum")>
        Public Property AplikaceDatum As Date
        <JsonProperty("platnostDo")>
        Public Property PlatnostDo As Date
    End Class

    Public Class ZkontrolovatPacientaRequest
        Inherits Pracovnik
        ''' <summary>
        ''' This property has no JsonProperty attribute, so under default settings it serializes as
        ''' "PacientId", unlike the camel-case names used elsewhere.
        ''' </summary>
        Public Property PacientId As String
    End Class

    Public Class ZkontrolovatPacientaResponse
        Inherits ResponseErrors
        <JsonProperty("messages")>
        Public Property Messages As List(Of String)
    End Class


    ''' <summary>
    ''' Unlike the other requests, this one does not inherit Pracovnik. The worker data goes out as
    ''' a nested object under "pracovnik".
    ''' </summary>
    Public Class VytvorZadankuRequest
        <JsonProperty("pacientId")>
        Public Property PacientId As String
        <JsonProperty("lekKod")>
        Public Property LekKod As String
        <JsonProperty("indikaceDatum")>
        Public Property IndikaceDatum As Date
        <JsonProperty("akce")>
        Public Property Akce As String
        <JsonProperty("indikovalOrdinaceEmail")>
        Public Property IndikovalOrdinaceEmail As String
        <JsonProperty("indikovalOrdinaceTelefon")>
        Public Property IndikovalOrdinaceTelefon As String
        <JsonProperty("indikovalOrdinaceIcp")>
        Public Property IndikovalOrdinaceIcp As String
        <JsonProperty("pracovnik")>
        Public Property Pracovnik As Pracovnik2
    End Class

    Public Class VytvorZadankuResponse
        Inherits LekovaZadanka
    End Class


    Public Class NactiZadankyPacientaRequest
        Inherits Pracovnik
        Public Property PacientId As String
    End Class

    ''' <summary>
    ''' The records of the list are deserialized as LekovaZadanka, so each one carries the same
    ''' fields, including the inherited ResponseErrors members.
    ''' </summary>
    Public Class NactiZadankyPacientaResponse
        Inherits ResponseList(Of LekovaZadanka)
    End Class

    Public Class NactiZadankuDleIdRequest
        Inherits Pracovnik
        Public Property Id As String
    End Class

    Public Class NactiZadankuDleIdResponse
        Inherits LekovaZadanka
    End Class

    Public Class AplikovatLekRequest
        Inherits Pracovnik
        ''' <summary>
        ''' JsonIgnore keeps Id and AplikaceDatum out of the serialized body in both directions.
        ''' Callers can set them on the object, but JSON never carries them.
        ''' </summary>
        <JsonIgnore>
        Public Property Id As String
        <JsonIgnore>
        Public Property AplikaceDatum As Date
        <JsonProperty("lekKod")>
        Public Property LekKod As String
        <JsonProperty("akce")>
        Public Property Akce As String
    End Class

    Public Class AplikovatLekResponse
        Inherits LekovaZadanka
    End Class

End Class
End Namespace
