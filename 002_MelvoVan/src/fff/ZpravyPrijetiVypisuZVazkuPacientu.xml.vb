' A second set of xsd-generated XmlSerializer classes for the same request and response, with the
' same element names, order, namespace and attributes as the eee classes. The request nests one
' file element holding its name, content-type enums and base64 bytes; the response nests an
' optional document with a name, a mime string and base64 contents.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace fff

  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B"),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B", IsNullable:=false)>  _
  Partial Public Class prevzetiSouboruDavekZdravPeceB2BPozadavek
    ''' <summary>
    ''' idZpravy and korelaceZpravy are plain strings; nothing in these classes ties a response's
    ''' correlation value to the request's message id.
    ''' </summary>
    Public Property idZpravy() As String
    Public Property idSubjektu() As String
    Public Property typSubjektu() As TypSubjektuTyp
    Public Property uzemniPracoviste() As String
    Public Property datumPodani() As Date
    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML; it only tells the serializer whether datumPodani is
    ''' written, and it is set True on reading when that element is present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property datumPodaniSpecified() As Boolean
    Public Property soubor() As prevzetiSouboruDavekZdravPeceB2BPozadavekSoubor
  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
  Partial Public Class prevzetiSouboruDavekZdravPeceB2BPozadavekSoubor
    Public Property nazevSouboru() As String
    Public Property typDatovehoObsahuSouboru() As typDatovehoObsahuSouboruTyp
    ''' <summary>
    ''' The SK and VK response types are each optional: their Specified flag must be set True, or
    ''' the element is skipped even when a value was assigned.
    ''' </summary>
    Public Property typDatovehoObsahuOdpovedSK() As TypDatovehoObsahuOdpovedSKTyp
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property typDatovehoObsahuOdpovedSKSpecified() As Boolean
    Public Property typDatovehoObsahuOdpovedVK() As TypDatovehoObsahuOdpovedVKTyp
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property typDatovehoObsahuOdpovedVKSpecified() As Boolean
    ''' <summary>
    ''' The serializer does the base64 encoding itself, so this takes the raw file bytes; bytes that
    ''' are already base64 text would be encoded a second time.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
    Public Property datovyObsahSouboru() As Byte()
  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
  Partial Public Class dokumentTyp
    Public Property nazev() As String
    Public Property mime() As String
    ''' <summary>
    ''' Deserializing decodes the base64 back to bytes; the mime string is returned exactly as
    ''' received.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
    Public Property obsah() As Byte()
  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B"),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B", IsNullable:=false)>  _
  Partial Public Class prevzetiSouboruDavekZdravPeceB2BOdpoved
    Public Property korelaceZpravy() As String
    Public Property textOdpovedi() As String
    Public Property dokument() As dokumentTyp
    ''' <summary>
    ''' Having no Specified flag, this state is always present in serialized output.
    ''' </summary>
    Public Property stavVyrizeniPozadavku() As StavVyrizeniPozadavkuTyp
  End Class

End Namespace
