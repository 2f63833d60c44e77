' XmlSerializer classes, generated by xsd, for one request and its response in the
' PrevzetiSouboruDavekZdravPeceB2B namespace. The request identifies the sender and the submission
' date and carries one file whose bytes travel as base64; the response returns a correlation
' value, a text, an optional document and a handling state. For each value-type member with a
' Specified companion, the serializer writes the element only when that flag is True, and it sets
' the flag itself when reading a message that contains the element.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace eee

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B", IsNullable:=False)>
    Partial Public Class prevzetiSouboruDavekZdravPeceB2BPozadavek

        ''' <summary>
        ''' These map the same XML namespace as the MelvoVan.fff classes but are separate .NET
        ''' types, so an instance of one cannot be passed where the other is expected.
        ''' </summary>
        Public Property idZpravy() As String

        ''' <summary>
        ''' String and object properties left as Nothing are omitted from the XML rather than
        ''' written as empty elements.
        ''' </summary>
        Public Property idSubjektu() As String

        Public Property typSubjektu() As TypSubjektuTyp

        Public Property uzemniPracoviste() As String

        ''' <summary>
        ''' A Date cannot be Nothing, so datumPodaniSpecified alone decides whether this element is
        ''' written; leaving the flag False sends the request without a date.
        ''' </summary>
        Public Property datumPodani() As Date

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property datumPodaniSpecified() As Boolean

        Public Property soubor() As prevzetiSouboruDavekZdravPeceB2BPozadavekSoubor
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>
    Partial Public Class prevzetiSouboruDavekZdravPeceB2BPozadavekSoubor

        Public Property nazevSouboru() As String

        ''' <summary>
        ''' With no Specified companion this enum is always written with whatever value it holds,
        ''' which is the enum's zero value if it was never assigned.
        ''' </summary>
        Public Property typDatovehoObsahuSouboru() As typDatovehoObsahuSouboruTyp

        Public Property typDatovehoObsahuOdpovedSK() As TypDatovehoObsahuOdpovedSKTyp

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property typDatovehoObsahuOdpovedSKSpecified() As Boolean

        Public Property typDatovehoObsahuOdpovedVK() As TypDatovehoObsahuOdpovedVKTyp

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property typDatovehoObsahuOdpovedVKSpecified() As Boolean

        ''' <summary>
        ''' Serialized as base64 text inside the element; a Nothing array leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>
        Public Property datovyObsahSouboru() As Byte()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>
    Partial Public Class dokumentTyp

        Public Property nazev() As String

        ''' <summary>
        ''' Nothing in these classes checks that this value matches the bytes in obsah.
        ''' </summary>
        Public Property mime() As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>
        Public Property obsah() As Byte()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B", IsNullable:=False)>
    Partial Public Class prevzetiSouboruDavekZdravPeceB2BOdpoved

        Public Property korelaceZpravy() As String

        Public Property textOdpovedi() As String

        Public Property dokument() As dokumentTyp

        ''' <summary>
        ''' Always written; when a received response lacks the element, the property keeps the
        ''' enum's zero value.
        ''' </summary>
        Public Property stavVyrizeniPozadavku() As StavVyrizeniPozadavkuTyp
    End Class

End Namespace
