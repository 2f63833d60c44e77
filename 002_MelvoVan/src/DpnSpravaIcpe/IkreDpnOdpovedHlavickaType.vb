' Response header with four ordered elements, written after the members of
' IkreHlavickaAbstractType because XmlSerializer emits base-class members first.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace DpnSpravaIcpe
<Serializable>
<GeneratedCode("System.Xml", "4.8.3761.0")>
<DebuggerStepThrough>
<DesignerCategory("code")>
<XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public Class IkreDpnOdpovedHlavickaType
    Inherits IkreHlavickaAbstractType

    ''' <summary>
    ''' A Nothing nested object is left out of the XML entirely rather than written as an empty
    ''' element.
    ''' </summary>
    Private pozadavekInfoField As PozadavekInfoType
    Private klientInfoField As KlientInfoType
    Private odpovedInfoField As OdpovedInfoType
    Private jednotneEvidencniCisloField As String

    <XmlElement(Order:=0)>
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set
            Me.pozadavekInfoField = value
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property

    <XmlElement(Order:=1)>
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property

    <XmlElement(Order:=2)>
    Public Property OdpovedInfo() As OdpovedInfoType
        Get
            Return Me.odpovedInfoField
        End Get
        Set
            Me.odpovedInfoField = value
            Me.RaisePropertyChanged("OdpovedInfo")
        End Set
    End Property

    ''' <summary>
    ''' This is a plain string with no DataType, so any text is kept exactly as given, and Nothing
    ''' omits the element.
    ''' </summary>
    <XmlElement(Order:=3)>
    Public Property JednotneEvidencniCislo() As String
        Get
            Return Me.jednotneEvidencniCisloField
        End Get
        Set
            Me.jednotneEvidencniCisloField = value
            Me.RaisePropertyChanged("JednotneEvidencniCislo")
        End Set
    End Property
End Class
End Namespace
