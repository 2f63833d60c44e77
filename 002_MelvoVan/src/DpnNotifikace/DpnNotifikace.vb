' Classes that XmlSerializer maps to and from notification request and response messages, each
' placed in one of three XML namespaces named on its type. A concrete request such as
' IkreDpnPotvrdNotifikaceType combines three parts: the verzeSluzby attribute from its root base,
' a header carrying KodSluzby, PozadavekInfo and KlientInfo, and a data part carrying Icpe and
' NotifikaceId values. OdpovedInfoType and StatusType describe a reply: its time, its request and
' reply ids, and a result code with optional detail entries. Abstract bases hold shared members
' and list their subtypes through XmlInclude, so the serializer can write and read them
' polymorphically. Every setter stores its value first and then raises PropertyChanged with the
' property's name.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnNotifikace

''' <summary>
''' Elements are written in Order 0 to 3: Cas, Status, PozadavekId, OdpovedId. XmlSerializer
''' requires an Order on every element member once any member has one, so a new property needs the
''' next Order number.
''' </summary>
<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class OdpovedInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Date is a value type, so Cas is always serialized; an instance whose Cas was never set
    ''' writes Date.MinValue rather than omitting the element.
    ''' </summary>
    Private casField As Date

    ''' <summary>
    ''' A reference member; when it is Nothing, XmlSerializer omits the Status element instead of
    ''' writing an empty one.
    ''' </summary>
    Private statusField As StatusType

    Private pozadavekIdField As String

    Private odpovedIdField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
            ' Raised after the field is stored, so handlers that read Cas see the new value. It
            ' fires on every set, even when the value is unchanged. The name string is not tied to
            ' the property, so it must be edited by hand if the property is renamed.
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property Status() As StatusType
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
            Me.RaisePropertyChanged("Status")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property PozadavekId() As String
        Get
            Return Me.pozadavekIdField
        End Get
        Set
            Me.pozadavekIdField = value
            Me.RaisePropertyChanged("PozadavekId")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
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
    ''' Used by all setters of this class. RaiseEvent does nothing when no handler is attached, so
    ''' properties can be set before anyone subscribes without failing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class StatusType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private vysledekKodField As StatusKodType

    ''' <summary>
    ''' Holds the detail entries that follow VysledekKod; Nothing means no detail entries are
    ''' written.
    ''' </summary>
    Private vysledekDetailField() As StatusTypeVysledekDetail

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property VysledekKod() As StatusKodType
        Get
            Return Me.vysledekKodField
        End Get
        Set(ByVal value As StatusKodType)
            Me.vysledekKodField = value
            Me.RaisePropertyChanged("VysledekKod")
        End Set
    End Property

    ''' <summary>
    ''' Each array entry becomes its own VysledekDetail element directly under Status, with no
    ''' wrapping element. For example, an array of three entries yields three sibling VysledekDetail
    ''' elements after VysledekKod.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)> _
    Public Property VysledekDetail() As StatusTypeVysledekDetail()
        Get
            Return Me.vysledekDetailField
        End Get
        Set(ByVal value As StatusTypeVysledekDetail())
            ' Only replacing the whole array raises this notification; assigning a single slot of
            ' the existing array raises nothing here. The entry objects raise their own events for
            ' their own properties.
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
''' AnonymousType makes this the inline type of the VysledekDetail element rather than a named
''' schema type. It therefore cannot appear as an xsi:type value and is reached only through
''' StatusType.VysledekDetail.
''' </summary>
<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class StatusTypeVysledekDetail
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private chybaSubKodField As ChybaSubKodType

    Private popisField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ChybaSubKod() As ChybaSubKodType
        Get
            Return Me.chybaSubKodField
        End Get
        Set(ByVal value As ChybaSubKodType)
            Me.chybaSubKodField = value
            Me.RaisePropertyChanged("ChybaSubKod")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Popis() As String
        Get
            Return Me.popisField
        End Get
        Set(ByVal value As String)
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
''' Abstract header base holding KodSluzby. The XmlInclude entries let a property declared as this
''' base hold either header subclass; the serializer then writes xsi:type naming the actual
''' subclass.
''' </summary>
<System.SerializableAttribute(),
 System.Xml.Serialization.XmlInclude(GetType(IkreDpnOdpovedHlavickaType)),
 System.Xml.Serialization.XmlInclude(GetType(IkreDpnPozadavekHlavickaType)),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public MustInherit Class IkreHlavickaAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private kodSluzbyField As String

    ''' <summary>
    ''' Protected, so only subclasses can construct it. XmlSerializer creates the concrete
    ''' subclasses through their implicit public parameterless constructors.
    ''' </summary>
    Protected Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Declared with the schema type xs:token, but the value is held as a plain String; no trimming
    ''' or whitespace collapsing happens in this code.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)> _
    Public Property KodSluzby() As String
        Get
            Return Me.kodSluzbyField
        End Get
        Set(ByVal value As String)
            Me.kodSluzbyField = value
            Me.RaisePropertyChanged("KodSluzby")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' XmlSerializer writes base class members first, so the element sequence is KodSluzby,
''' PozadavekInfo, KlientInfo. PozadavekInfo can also use Order 0 because Order numbering is counted
''' separately for each declaring class.
''' </summary>
<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public Class IkreDpnPozadavekHlavickaType
    Inherits IkreHlavickaAbstractType

    Private pozadavekInfoField As PozadavekInfoType

    Private klientInfoField As KlientInfoType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set(ByVal value As PozadavekInfoType)
            Me.pozadavekInfoField = value
            ' Derived setters call the base class's Protected RaisePropertyChanged, so subscribers
            ' to the base PropertyChanged event see these changes too.
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set(ByVal value As KlientInfoType)
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property
End Class

''' <summary>
''' Declares no members of its own; its distinct type name in the notification namespace is what
''' separates it from other responses when the serializer writes xsi:type.
''' </summary>
<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>
Public Class IkreDpnPotvrdNotifikaceOdpovedType
    Inherits IkreDpnOdpovedAbstractType

End Class

<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>
Public Class IkreDpnVratNotifikaceOdpovedType
    Inherits IkreDpnOdpovedAbstractType

    Private odpovedDataField As IkrDpnVratNotifikaceVystupDataType

    ''' <summary>
    ''' When OdpovedData is Nothing, the element is left out of the serialized response.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property OdpovedData() As IkrDpnVratNotifikaceVystupDataType
        Get
            Return Me.odpovedDataField
        End Get
        Set(ByVal value As IkrDpnVratNotifikaceVystupDataType)
            Me.odpovedDataField = value
            Me.RaisePropertyChanged("OdpovedData")
        End Set
    End Property
End Class

''' <summary>
''' Declares no data members, only the change-notification plumbing shared by its subclasses. The
''' XmlInclude entries let a property declared as this base carry either input data type
''' polymorphically.
''' </summary>
<System.SerializableAttribute() _
, System.Xml.Serialization.XmlInclude(GetType(IkrDpnPotvrdNotifikaceVstupDataType)) _
, System.Xml.Serialization.XmlInclude(GetType(IkrDpnVratNotifikaceVstupDataType)) _
, System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0") _
, System.Diagnostics.DebuggerStepThroughAttribute _
, System.ComponentModel.DesignerCategoryAttribute("code") _
, System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public MustInherit Class IkrPozadavekDataAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Protected Sub New()
        MyBase.New
    End Sub

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Serialized as one Icpe element followed by one NotifikaceId element per array entry.
''' </summary>
<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>
Public Class IkrDpnPotvrdNotifikaceVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private icpeField As String

    Private notifikaceIdField() As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property

    ''' <summary>
    ''' The schema type is nonNegativeInteger, but the values are held as strings, so this code
    ''' performs no numeric conversion. For example, {"1", "2"} becomes two NotifikaceId elements
    ''' after Icpe, and Nothing writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NotifikaceId", DataType:="nonNegativeInteger", Order:=1)> _
    Public Property NotifikaceId() As String()
        Get
            Return Me.notifikaceIdField
        End Get
        Set
            ' Only replacing the whole array raises this notification; editing entries inside the
            ' existing array raises nothing.
            Me.notifikaceIdField = value
            Me.RaisePropertyChanged("NotifikaceId")
        End Set
    End Property
End Class

''' <summary>
''' Root of the request hierarchy. XmlInclude lists the intermediate abstract type and both concrete
''' requests, so a serializer built for this base can handle any of them.
''' </summary>
<System.SerializableAttribute() _
, System.Xml.Serialization.XmlInclude(GetType(IkreDpnPozadavekAbstractType)) _
, System.Xml.Serialization.XmlInclude(GetType(IkreDpnPotvrdNotifikaceType)) _
, System.Xml.Serialization.XmlInclude(GetType(IkreDpnVratNotifikaceType)) _
, System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0") _
, System.Diagnostics.DebuggerStepThroughAttribute _
, System.ComponentModel.DesignerCategoryAttribute("code") _
, System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public MustInherit Class IkrPozadavekAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private verzeSluzbyField As String

    Protected Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Written as an XML attribute on the request element rather than as a child element. No name
    ''' is given, so the attribute uses the property name verzeSluzby exactly, lowercase first
    ''' letter included. A Nothing value omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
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
''' Adds the request header. It repeats the concrete types in its own XmlInclude list, so a
''' serializer created directly for this type also recognizes them.
''' </summary>
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlInclude(GetType(IkreDpnPotvrdNotifikaceType))> _
<System.Xml.Serialization.XmlInclude(GetType(IkreDpnVratNotifikaceType))> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public MustInherit Class IkreDpnPozadavekAbstractType
    Inherits IkrPozadavekAbstractType

    ''' <summary>
    ''' Because base members are serialized first, this header element precedes any PozadavekData
    ''' element declared in a subclass.
    ''' </summary>
    Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

    Protected Sub New()
        MyBase.New
    End Sub

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
        Get
            Return Me.pozadavekHlavickaField
        End Get
        Set(ByVal value As IkreDpnPozadavekHlavickaType)
            Me.pozadavekHlavickaField = value
            Me.RaisePropertyChanged("PozadavekHlavicka")
        End Set
    End Property
End Class

''' <summary>
''' A complete confirmation request: the verzeSluzby attribute from the root base, then
''' PozadavekHlavicka, then PozadavekData. Each of those elements takes the namespace of the class
''' that declares it.
''' </summary>
<System.SerializableAttribute()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlType([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>
Public Class IkreDpnPotvrdNotifikaceType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnPotvrdNotifikaceVstupDataType

    ''' <summary>
    ''' Order 0 here does not conflict with the header's Order 0, because each class numbers its own
    ''' members and inherited elements are always written first.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property PozadavekData() As IkrDpnPotvrdNotifikaceVstupDataType
        Get
            Return Me.pozadavekDataField
        End Get
        Set(ByVal value As IkrDpnPotvrdNotifikaceVstupDataType)
            Me.pozadavekDataField = value
            Me.RaisePropertyChanged("PozadavekData")
        End Set
    End Property
End Class

End Namespace
