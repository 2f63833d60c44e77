' Defines XmlSerializer data types for one request and its response. XmlType attributes map each
' type to an XML namespace, and Order values fix the sequence of child elements. Every property
' setter stores the value and then raises PropertyChanged with the property name, so observers see
' each assignment. The response side is a chain: a base with a version attribute, then a subclass
' that adds a header and an application status. XmlInclude attributes let the serializer handle
' the derived response types wherever a base type is declared.
Imports System.Xml.Serialization

Namespace DpnTestService
''' <summary>
''' Written as three child elements in order: request data, the signature-check flag, then the
''' signature.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnTestService:v1")>  _
Public Class IkreDpnTestServiceType
    Inherits IkreDpnPozadavekAbstractType
    Private pozadavekDataField As IkrDpnTestServiceVstupDataType
    
    ''' <summary>
    ''' Because Boolean cannot be Nothing, this value is written only when OveritPodpisSpecified is
    ''' True. Example: OveritPodpis = True with the flag still False produces no OveritPodpis
    ''' element at all.
    ''' </summary>
    Private overitPodpisField As Boolean
    
    ''' <summary>
    ''' Set to True by the serializer when the element is present in incoming XML, and left False
    ''' when it is absent.
    ''' </summary>
    Private overitPodpisFieldSpecified As Boolean
    
    Private signatureField As SignatureType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkrDpnTestServiceVstupDataType
        Get
            Return Me.pozadavekDataField
        End Get
        Set
            Me.pozadavekDataField = value
            Me.RaisePropertyChanged("PozadavekData")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property OveritPodpis() As Boolean
        Get
            Return Me.overitPodpisField
        End Get
        Set
            Me.overitPodpisField = value
            Me.RaisePropertyChanged("OveritPodpis")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it only through the Specified
    ''' naming convention to decide about OveritPodpis.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OveritPodpisSpecified() As Boolean
        Get
            Return Me.overitPodpisFieldSpecified
        End Get
        Set
            Me.overitPodpisFieldSpecified = value
            Me.RaisePropertyChanged("OveritPodpisSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the other elements, this one is qualified with the XML-DSig namespace rather than the
    ''' type's own namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
    Public Property Signature() As SignatureType
        Get
            Return Me.signatureField
        End Get
        Set
            Me.signatureField = value
            Me.RaisePropertyChanged("Signature")
        End Set
    End Property
End Class

''' <summary>
''' Has no data members, so an instance serializes as an empty element; it carries only the
''' change-notification plumbing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnTestService:v1")>  _
Public Class IkrDpnTestServiceVstupDataType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' RaiseEvent with no subscribed handlers does nothing, so setters work the same with or
    ''' without observers.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Abstract base for response data. XmlInclude registers IkrDpnTestServiceVystupDataType so that a
''' member declared as this base can hold that subtype, which is written with an xsi:type attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnTestServiceVystupDataType)),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public MustInherit Class IkrOdpovedDataAbstractType
    Inherits System.Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnTestService:v1")>  _
Public Class IkrDpnTestServiceVystupDataType
    Inherits IkrOdpovedDataAbstractType
    ''' <summary>
    ''' Holds a single string that is written as the Vysledek element; Nothing omits the element.
    ''' </summary>
    Private vysledekField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Vysledek() As String
        Get
            Return Me.vysledekField
        End Get
        Set
            Me.vysledekField = value
            Me.RaisePropertyChanged("Vysledek")
        End Set
    End Property
End Class

''' <summary>
''' Holds one value that may appear under any of three element names, plus an optional description.
''' ItemElementName records which name is used.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class VysledekDetailType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private itemField As String
    
    Private itemElementNameField As ItemChoiceType
    
    Private popisField As String
    
    ''' <summary>
    ''' Writing picks the element name from ItemElementName, and reading fills ItemElementName from
    ''' the name it meets. Example: Item = "X" with ItemElementName set to its VarovaniSubKod value
    ''' writes a VarovaniSubKod element containing X. Item and ItemElementName must be set
    ''' consistently.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),  _
     System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),  _
     System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
            Me.RaisePropertyChanged("Item")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this discriminator out of the XML even though an Order is also given; it
    ''' exists only so XmlChoiceIdentifier can name it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
     System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
            Me.RaisePropertyChanged("ItemElementName")
        End Set
    End Property
    
    ''' <summary>
    ''' The description follows the chosen code element; Nothing omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Popis() As String
        Get
            Return Me.popisField
        End Get
        Set
            Me.popisField = value
            Me.RaisePropertyChanged("Popis")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Pairs a result code with any number of detail entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class AplikacniStatusType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private vysledekKodField As AplikacniStatusKodType
    
    Private vysledekDetailField() As VysledekDetailType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property VysledekKod() As AplikacniStatusKodType
        Get
            Return Me.vysledekKodField
        End Get
        Set
            Me.vysledekKodField = value
            Me.RaisePropertyChanged("VysledekKod")
        End Set
    End Property
    
    ''' <summary>
    ''' Because XmlElement sits on an array, each entry becomes a repeated sibling VysledekDetail
    ''' element with no wrapper element. A Nothing or empty array writes none. Only replacing the
    ''' array raises PropertyChanged; changing its entries in place does not.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
    Public Property VysledekDetail() As VysledekDetailType()
        Get
            Return Me.vysledekDetailField
        End Get
        Set
            Me.vysledekDetailField = value
            Me.RaisePropertyChanged("VysledekDetail")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Root of the response hierarchy. Its only data is verzeSluzby, and the two XmlInclude entries let
''' the serializer recognise both response subtypes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnTestServiceOdpovedType)),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public MustInherit Class IkrOdpovedAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private verzeSluzbyField As String
    
    ''' <summary>
    ''' Written as an XML attribute on the element rather than as a child element; Nothing omits the
    ''' attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property verzeSluzby() As String
        Get
            Return Me.verzeSluzbyField
        End Get
        Set
            Me.verzeSluzbyField = value
            Me.RaisePropertyChanged("verzeSluzby")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Adds the header and the application status in front of whatever a subclass appends; verzeSluzby
''' stays an attribute from the base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnTestServiceOdpovedType)),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
Public MustInherit Class IkreDpnOdpovedAbstractType
    Inherits IkrOdpovedAbstractType
    Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
    
    Private aplikacniStatusField As AplikacniStatusType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
        Get
            Return Me.odpovedHlavickaField
        End Get
        Set
            Me.odpovedHlavickaField = value
            Me.RaisePropertyChanged("OdpovedHlavicka")
        End Set
    End Property
    
    ''' <summary>
    ''' Written in the message-types namespace instead of this type's own namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>  _
    Public Property AplikacniStatus() As AplikacniStatusType
        Get
            Return Me.aplikacniStatusField
        End Get
        Set
            Me.aplikacniStatusField = value
            Me.RaisePropertyChanged("AplikacniStatus")
        End Set
    End Property
End Class

''' <summary>
''' Response header made of four elements in fixed order: request info, client info, response info,
''' then the string number.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
Public Class IkreDpnOdpovedHlavickaType
    Inherits IkreHlavickaAbstractType
    Private pozadavekInfoField As PozadavekInfoType
    
    Private klientInfoField As KlientInfoType
    
    Private odpovedInfoField As OdpovedInfoType
    
    Private jednotneEvidencniCisloField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set
            Me.pozadavekInfoField = value
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
    ''' Written last in the header as plain text; Nothing omits the element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
