' Defines the XML-serializable data classes for a response message. An abstract root carries a
' service-version attribute. An abstract subclass adds a response header and an application
' status. The header groups request, client and response information, and the status holds a
' result code with any number of detail entries. Every class implements INotifyPropertyChanged,
' and every setter stores the value before raising PropertyChanged with the property's name.
' XmlSerializer maps each property to an element or attribute using the namespaces and Order
' values given in the attributes.
Imports System.Xml.Serialization

Namespace DpnVratPripady

''' <summary>
''' One detail entry of an application status: a sub-code written under one of three element names,
''' followed by an optional description.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class VysledekDetailType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds only the sub-code text. Which of the three elements it belongs to is kept in
    ''' itemElementNameField, so the two fields together describe one value.
    ''' </summary>
    Private itemField As String
    
    Private itemElementNameField As ItemChoiceType
    
    Private popisField As String
    
    ''' <summary>
    ''' The three XmlElement attributes form a choice, so all three share Order 0 because they
    ''' occupy one position. On write, XmlSerializer reads ItemElementName to pick the element name;
    ''' on read, it fills both properties. Setting Item alone keeps the previous element name, so
    ''' switching to another kind of sub-code needs both setters.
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
    ''' XmlIgnore keeps this value out of the XML, so its Order is never used for output. It exists
    ''' only as the choice identifier named by the string in Item's XmlChoiceIdentifier, and
    ''' renaming this property means changing that string too.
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
    ''' Written after the sub-code at position 2. A Nothing value writes no element.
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
    
    ''' <summary>
    ''' Raised by every setter after the field is assigned. When no handler is attached, RaiseEvent
    ''' does nothing.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The name passed is a literal string in each setter, so it must match the property name
    ''' exactly for listeners that look the property up by name. The event fires on every
    ''' assignment, including one that stores the same value, because no setter compares old and new
    ''' values.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Application-level result of a response: one result code followed by zero or more detail entries.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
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
    ''' The array maps to repeated sibling VysledekDetail elements with no wrapping element, and a
    ''' Nothing array writes none. Replacing the array raises this object's event. Changing an entry
    ''' inside the array raises only that entry's own event, not this one.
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
''' Root of the response hierarchy. The XmlInclude attributes let a serializer created for this base
''' type write and read the listed derived types, marked with xsi:type. XmlSerializer rejects a
''' derived type that is not known this way.
''' </summary>
<System.Serializable(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadyOdpovedType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public MustInherit Class IkrOdpovedAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private verzeSluzbyField As String
    
    ''' <summary>
    ''' Mapped to an XML attribute on the response element rather than a child element. A Nothing
    ''' value omits the attribute. The lowercase name is also the string sent in the change event.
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
''' Adds the header and application status to the root. It remains MustInherit, so only a concrete
''' derived type can be created or deserialized. Its own XmlInclude lets a serializer built directly
''' for this type recognise the listed derived type.
''' </summary>
<System.Serializable(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadyOdpovedType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
Public MustInherit Class IkreDpnOdpovedAbstractType
    Inherits IkrOdpovedAbstractType
    
    Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
    
    Private aplikacniStatusField As AplikacniStatusType
    
    ''' <summary>
    ''' Order numbering starts again at 0 here. The base class contributes only an attribute, so no
    ''' element positions collide. XmlSerializer expects every element member of a type to carry an
    ''' Order once any member does.
    ''' </summary>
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
    ''' The namespace is set explicitly so this element is written in the IkrMessageTypes namespace,
    ''' while the header beside it stays in the IkreDpnMessages namespace of this class.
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
''' Response header. It declares no PropertyChanged event or RaisePropertyChanged of its own, so its
''' setters call the RaisePropertyChanged inherited from IkreHlavickaAbstractType.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
Public Class IkreDpnOdpovedHlavickaType
    Inherits IkreHlavickaAbstractType
    
    Private pozadavekInfoField As PozadavekInfoType
    
    Private klientInfoField As KlientInfoType
    
    Private odpovedInfoField As OdpovedInfoType
    
    ''' <summary>
    ''' A plain string with no DataType, so the text is serialized exactly as set.
    ''' </summary>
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

''' <summary>
''' Describes the request being answered: its time, reason, description, the channel it arrived on
''' and the channel requested for the reply.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PozadavekInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private casField As Date
    
    Private duvodUcelField As String
    
    Private popisField As String
    
    Private vstupniKanalIdField As KanalIdType
    
    Private pozadovanyVystupniKanalIdField As KanalIdType
    
    ''' <summary>
    ''' A non-nullable Date with no companion Specified member, so this element is always written.
    ''' An instance whose Cas was never set writes Date.MinValue, 0001-01-01T00:00:00.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property DuvodUcel() As String
        Get
            Return Me.duvodUcelField
        End Get
        Set
            Me.duvodUcelField = value
            Me.RaisePropertyChanged("DuvodUcel")
        End Set
    End Property
    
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
    
    ''' <summary>
    ''' This property and PozadovanyVystupniKanalId share one type. Only their positions, 3 and 4,
    ''' tell them apart in the XML, so swapping Order values swaps their meaning.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property VstupniKanalId() As KanalIdType
        Get
            Return Me.vstupniKanalIdField
        End Get
        Set
            Me.vstupniKanalIdField = value
            Me.RaisePropertyChanged("VstupniKanalId")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property PozadovanyVystupniKanalId() As KanalIdType
        Get
            Return Me.pozadovanyVystupniKanalIdField
        End Get
        Set
            Me.pozadovanyVystupniKanalIdField = value
            Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Identifies the client behind the request: client type, identifier, user name, optional
''' organisation details and a mailbox identifier.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class KlientInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private typKlientaField As TypKlientaType
    
    Private klientIdField As String
    
    Private jmenoUzivateleField As String
    
    Private organizaceInfoField As KlientInfoTypeOrganizaceInfo
    
    Private identifikatorDatoveSchrankyField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property TypKlienta() As TypKlientaType
        Get
            Return Me.typKlientaField
        End Get
        Set
            Me.typKlientaField = value
            Me.RaisePropertyChanged("TypKlienta")
        End Set
    End Property
    
    ''' <summary>
    ''' DataType token maps the string to xs:token. The property still holds whatever string is
    ''' assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=1)>  _
    Public Property KlientId() As String
        Get
            Return Me.klientIdField
        End Get
        Set
            Me.klientIdField = value
            Me.RaisePropertyChanged("KlientId")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property JmenoUzivatele() As String
        Get
            Return Me.jmenoUzivateleField
        End Get
        Set
            Me.jmenoUzivateleField = value
            Me.RaisePropertyChanged("JmenoUzivatele")
        End Set
    End Property
    
    ''' <summary>
    ''' A nested element typed by KlientInfoTypeOrganizaceInfo. A Nothing value writes no element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
        Get
            Return Me.organizaceInfoField
        End Get
        Set
            Me.organizaceInfoField = value
            Me.RaisePropertyChanged("OrganizaceInfo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=4)>  _
    Public Property IdentifikatorDatoveSchranky() As String
        Get
            Return Me.identifikatorDatoveSchrankyField
        End Get
        Set
            Me.identifikatorDatoveSchrankyField = value
            Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' AnonymousType True maps this class to the unnamed complex type declared inline under the
''' OrganizaceInfo element, not to a named schema type.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", AnonymousType:=True)>  _
Public Class KlientInfoTypeOrganizaceInfo
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private nazevOrganizaceField As String
    
    Private iCOField As String
    
    Private variabilniSymbolField As String
    
    Private cisloCertifikatuField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property NazevOrganizace() As String
        Get
            Return Me.nazevOrganizaceField
        End Get
        Set
            Me.nazevOrganizaceField = value
            Me.RaisePropertyChanged("NazevOrganizace")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ICO() As String
        Get
            Return Me.iCOField
        End Get
        Set
            Me.iCOField = value
            Me.RaisePropertyChanged("ICO")
        End Set
    End Property
    
    ''' <summary>
    ''' The schema type is nonNegativeInteger, but the property is a String. This class does no
    ''' numeric check or conversion, so the text assigned is the text kept.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)>  _
    Public Property VariabilniSymbol() As String
        Get
            Return Me.variabilniSymbolField
        End Get
        Set
            Me.variabilniSymbolField = value
            Me.RaisePropertyChanged("VariabilniSymbol")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property CisloCertifikatu() As String
        Get
            Return Me.cisloCertifikatuField
        End Get
        Set
            Me.cisloCertifikatuField = value
            Me.RaisePropertyChanged("CisloCertifikatu")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Response metadata: when the response was produced, its status, and identifiers of the request
''' and the response.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class OdpovedInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private casField As Date
    
    Private statusField As StatusType
    
    Private pozadavekIdField As String
    
    Private odpovedIdField As String
    
    ''' <summary>
    ''' Like PozadavekInfoType.Cas, this element is always serialized, and an unset value writes
    ''' Date.MinValue.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusType
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
            Me.RaisePropertyChanged("Status")
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in these classes links this value to the request described in PozadavekInfoType;
    ''' keeping them consistent is up to the code that fills the header.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property PozadavekId() As String
        Get
            Return Me.pozadavekIdField
        End Get
        Set
            Me.pozadavekIdField = value
            Me.RaisePropertyChanged("PozadavekId")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property OdpovedId() As String
        Get
            Return Me.odpovedIdField
        End Get
        Set
            Me.odpovedIdField = value
            Me.RaisePropertyChanged("OdpovedId")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Same pattern as the other classes: the literal name in each setter must match its property
    ''' for listeners that resolve it by name.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
