' Holds the header data objects of an XML message in the
' urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1 namespace. XmlSerializer maps them to XML through
' the attributes on each class and property. KlientInfoType nests a KlientInfoTypeOrganizaceInfo,
' and StatusType nests an array of StatusTypeVysledekDetail, so a serialized object graph becomes
' nested elements of the same shape. Each class declares its own PropertyChanged event. Every
' property setter stores the value in its private field before raising the event, so a listener
' reading the property sees the new value. No setter checks or converts what it is given.
Imports System.Xml.Serialization

Namespace NpVratNeukonceneNp
''' <summary>
''' Request metadata: a timestamp, two descriptive texts, and the input and requested output channel
''' IDs as KanalIdType, written as child elements in the sequence fixed by Order 0 to 4. Changing
''' these Order values changes the element sequence the serializer writes and expects when reading.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PozadavekInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Date is a value type, so an instance whose Cas was never set holds Date.MinValue. With no
    ''' Specified companion property, the serializer still writes that value rather than omitting
    ''' the element.
    ''' </summary>
    Private casField As Date
    
    Private duvodUcelField As String
    
    Private popisField As String
    
    Private vstupniKanalIdField As KanalIdType
    
    Private pozadovanyVystupniKanalIdField As KanalIdType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
            ' The event is raised after the assignment. With no subscribers, RaiseEvent does
            ' nothing. There is no equality check, so assigning the same value again still
            ' notifies.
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
    
    ''' <summary>
    ''' Visual Basic lets an event be raised only inside its declaring class, which is why the
    ''' setters go through RaisePropertyChanged instead of raising it directly.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Sends this instance as sender with the given name wrapped in PropertyChangedEventArgs. The
    ''' literal names passed by the setters, for example "Cas", must match the property names
    ''' exactly for listeners that look properties up by name.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Client identification: a TypKlientaType value, two token strings, a user name and a nested
''' organization block, emitted in Order 0 to 4.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
    ''' DataType token declares the element as xs:token. The property still holds an ordinary
    ''' String, and this setter neither trims nor collapses whitespace.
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
    ''' A reference property, so when it is Nothing the serializer writes no OrganizaceInfo element
    ''' at all instead of an empty one.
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
''' AnonymousType:=true marks this as the unnamed inline type of the OrganizaceInfo element, so it
''' has no type name of its own in the schema and appears only nested inside KlientInfoType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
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
    ''' The xs:nonNegativeInteger value is kept as a String, so text such as 0042 is stored and
    ''' written exactly as given, and no numeric or range check happens here.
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
''' Response metadata: a timestamp, a StatusType result, and the request and response identifiers as
''' plain string elements, Order 0 to 3.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class OdpovedInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private casField As Date
    
    Private statusField As StatusType
    
    Private pozadavekIdField As String
    
    Private odpovedIdField As String
    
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
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Result status: one StatusKodType code followed by zero or more detail entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class StatusType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private vysledekKodField As StatusKodType
    
    Private vysledekDetailField() As StatusTypeVysledekDetail
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property VysledekKod() As StatusKodType
        Get
            Return Me.vysledekKodField
        End Get
        Set
            Me.vysledekKodField = value
            Me.RaisePropertyChanged("VysledekKod")
        End Set
    End Property
    
    ''' <summary>
    ''' Naming the element without an XmlArray wrapper makes each array item its own repeated
    ''' VysledekDetail element directly under the status element. A Nothing or empty array writes no
    ''' detail elements. The setter keeps the caller's array reference, so later changes to its
    ''' items raise no PropertyChanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
    Public Property VysledekDetail() As StatusTypeVysledekDetail()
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
''' The inline type of one VysledekDetail element: a ChybaSubKodType sub-code followed by a
''' description text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class StatusTypeVysledekDetail
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private chybaSubKodField As ChybaSubKodType
    
    Private popisField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ChybaSubKod() As ChybaSubKodType
        Get
            Return Me.chybaSubKodField
        End Get
        Set
            Me.chybaSubKodField = value
            Me.RaisePropertyChanged("ChybaSubKod")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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

End Namespace
