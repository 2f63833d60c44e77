' Defines the object model that XmlSerializer maps to and from a service's XML request and
' response messages. Abstract bases hold the shared parts: the service-version attribute, the
' request header and the property-change plumbing. Each concrete request type wraps exactly one
' input-data type, and the input-data types are registered on their abstract base with XmlInclude.
' Every setter stores its value in a private field and then calls the protected
' RaisePropertyChanged of its hierarchy's root, which raises INotifyPropertyChanged for any
' subscriber. Order values fix the XML element sequence, and each optional Boolean element is
' written only when its paired Specified flag is True.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace DpnVratPripady

#Region "Common Models"
''' <summary>
''' Result block holding one code and any number of detail entries; its schema type name is
''' qualified by the message-types namespace rather than the service namespace used by the request
''' data classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class StatusType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing field for the result code; StatusKodType's values are defined elsewhere and are not
    ''' interpreted here.
    ''' </summary>
    Private vysledekKodField As StatusKodType

    ''' <summary>
    ''' Array rather than list. Replacing it through the setter is the only change that raises
    ''' PropertyChanged, so editing an element in place notifies no one.
    ''' </summary>
    Private vysledekDetailField() As StatusTypeVysledekDetail

    ''' <summary>
    ''' Order 0 puts the code before any detail entries. XmlSerializer requires Order on every
    ''' serialized member of a class once any member uses it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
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
    ''' A named XmlElement on an array makes each entry a repeated sibling VysledekDetail element
    ''' with no wrapper. If the array is Nothing or empty, no VysledekDetail element is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>
    Public Property VysledekDetail() As StatusTypeVysledekDetail()
        Get
            Return Me.vysledekDetailField
        End Get
        Set
            Me.vysledekDetailField = value
            Me.RaisePropertyChanged("VysledekDetail")
        End Set
    End Property

    ''' <summary>
    ''' Declared here and not in any subclass. The compiler backs it with the hidden
    ''' PropertyChangedEvent field that RaisePropertyChanged reads.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises on every set, even when the new value equals the old one, so subscribers must
    ''' tolerate repeated notifications.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' Copies the delegate into a local first, so a handler removed on another thread between
        ' the null check and the call cannot turn the call into a null dereference.
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        ' With no subscribers the delegate is Nothing, and setting a property only stores the
        ' value.
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If

    End Sub

End Class

''' <summary>
''' AnonymousType means this class stands for the unnamed complex type nested inside StatusType's
''' VysledekDetail element, so it has no schema type name of its own to appear in xsi:type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class StatusTypeVysledekDetail
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Sub-code of one detail entry; Order 0 places it ahead of the text description.
    ''' </summary>
    Private chybaSubKodField As ChybaSubKodType

    ''' <summary>
    ''' A Nothing value leaves out the Popis element entirely, because the element is not marked
    ''' nullable.
    ''' </summary>
    Private popisField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property ChybaSubKod() As ChybaSubKodType
        Get
            Return Me.chybaSubKodField
        End Get
        Set
            Me.chybaSubKodField = value
            Me.RaisePropertyChanged("ChybaSubKod")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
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
    ''' This class has its own event and raise method; it does not share them with StatusType, since
    ''' neither inherits from the other.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Same snapshot-then-invoke pattern as in StatusType, kept separate because each class owns
    ''' its own event field.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If

    End Sub
End Class
#End Region

#Region "DPN Common Models"
''' <summary>
''' Abstract header base. The XmlInclude entries let XmlSerializer recognise the listed subclasses
''' when a property is typed as this base, writing and reading them with xsi:type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType))>
Public MustInherit Class IkreHlavickaAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds the service code that every header subclass inherits.
    ''' </summary>
    Private kodSluzbyField As String

    ''' <summary>
    ''' DataType token maps the string to the XML Schema token type. As a base-class member with
    ''' Order 0, KodSluzby is written before any element declared in a subclass.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)>
    Public Property KodSluzby() As String
        Get
            Return Me.kodSluzbyField
        End Get
        Set
            Me.kodSluzbyField = value
            Me.RaisePropertyChanged("KodSluzby")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Subclasses have no PropertyChanged of their own; their setters route through this Protected
    ''' method, so changing its signature or access breaks every header subclass.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If

    End Sub
End Class

''' <summary>
''' Request header: adds request and client information after the inherited KodSluzby element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
Public Class IkreDpnPozadavekHlavickaType
    Inherits IkreHlavickaAbstractType

    ''' <summary>
    ''' The PozadavekInfo and KlientInfo types are declared elsewhere; this class only holds the
    ''' references and serializes them as child elements.
    ''' </summary>
    Private pozadavekInfoField As PozadavekInfoType

    Private klientInfoField As KlientInfoType

    ''' <summary>
    ''' Order restarts at 0 in a subclass. XmlSerializer writes inherited elements first, so the
    ''' effective sequence is KodSluzby, PozadavekInfo, KlientInfo.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set
            Me.pozadavekInfoField = value
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property
End Class

#End Region

#Region "IKRE Message Types"
''' <summary>
''' Concrete response carrying the service's output data; its PropertyChanged plumbing and any
''' header come from IkreDpnOdpovedAbstractType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkreDpnVratPripadyOdpovedType
    Inherits IkreDpnOdpovedAbstractType

    ''' <summary>
    ''' Reference to the output payload. Nothing here suppresses or validates it, and a Nothing
    ''' value omits the OdpovedData element.
    ''' </summary>
    Private odpovedDataField As IkrDpnVratPripadyVystupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property OdpovedData() As IkrDpnVratPripadyVystupDataType
        Get
            Return Me.odpovedDataField
        End Get
        Set
            Me.odpovedDataField = value
            Me.RaisePropertyChanged("OdpovedData")
        End Set
    End Property
End Class
#End Region

#Region "IKR Types"
''' <summary>
''' Abstract root of all request input-data types. It declares no data members and exists so a
''' base-typed property can hold any of the XmlInclude-registered subclasses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratCiziPripadDleCislaRozhodnutiVstupDataType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPripadDleCislaRozhodnutiVstupDataType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratCiziPripadyDleRcVstupDataType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPripadyDleRcVstupDataType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPripadyDleIcpeVstupDataType))>
Public MustInherit Class IkrPozadavekDataAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Shared by all input-data subclasses through inheritance; they raise it via the Protected
    ''' method below.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If

    End Sub
End Class

''' <summary>
''' Input data that looks a case up by decision number, with an optional Boolean filter named
''' NeukoncenyPripad.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkrDpnVratCiziPripadDleCislaRozhodnutiVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private icpeField As String

    Private cisloRozhodnutiField As String

    ''' <summary>
    ''' A value type, so it always has a value (False by default). Whether it reaches the XML is
    ''' decided by the Specified flag below, not by this field.
    ''' </summary>
    Private neukoncenyPripadField As Boolean

    ''' <summary>
    ''' Controls emission of NeukoncenyPripad. The serializer reads this field through the Specified
    ''' property and sets it to True when the element is present on input.
    ''' </summary>
    Private neukoncenyPripadFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property

    ''' <summary>
    ''' Example: NeukoncenyPripad = True with NeukoncenyPripadSpecified left False serializes Icpe
    ''' and CisloRozhodnuti only, and the True value is lost.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property NeukoncenyPripad() As Boolean
        Get
            Return Me.neukoncenyPripadField
        End Get
        Set
            Me.neukoncenyPripadField = value
            Me.RaisePropertyChanged("NeukoncenyPripad")
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML itself. XmlSerializer still finds it by the name
    ''' pattern member-plus-Specified, so renaming either property breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property NeukoncenyPripadSpecified() As Boolean
        Get
            Return Me.neukoncenyPripadFieldSpecified
        End Get
        Set
            Me.neukoncenyPripadFieldSpecified = value
            Me.RaisePropertyChanged("NeukoncenyPripadSpecified")
        End Set
    End Property
End Class

''' <summary>
''' Same lookup shape as the previous class, but the optional third element is BezPodani rather than
''' NeukoncenyPripad.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkrDpnVratPripadDleCislaRozhodnutiVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private icpeField As String

    Private cisloRozhodnutiField As String

    ''' <summary>
    ''' Defaults to False and is sent only when BezPodaniSpecified is True.
    ''' </summary>
    Private bezPodaniField As Boolean

    ''' <summary>
    ''' On deserialization, stays False when the BezPodani element is absent, which separates an
    ''' absent value from an explicit false.
    ''' </summary>
    Private bezPodaniFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property BezPodani() As Boolean
        Get
            Return Me.bezPodaniField
        End Get
        Set
            Me.bezPodaniField = value
            Me.RaisePropertyChanged("BezPodani")
        End Set
    End Property

    ''' <summary>
    ''' Set this to True whenever BezPodani must be sent, including when the value to send is False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property BezPodaniSpecified() As Boolean
        Get
            Return Me.bezPodaniFieldSpecified
        End Get
        Set
            Me.bezPodaniFieldSpecified = value
            Me.RaisePropertyChanged("BezPodaniSpecified")
        End Set
    End Property
End Class

''' <summary>
''' Input data that looks up cases by the RodneCislo string, with an optional NeukoncenyPripad
''' filter and a paging block.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkrDpnVratCiziPripadyDleRcVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private icpeField As String

    Private rodneCisloField As String

    Private neukoncenyPripadField As Boolean

    Private neukoncenyPripadFieldSpecified As Boolean

    ''' <summary>
    ''' Paging parameters go last (Order 3), after the optional Boolean; a Nothing reference omits
    ''' the element.
    ''' </summary>
    Private strankovaniField As StrankovaniType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property RodneCislo() As String
        Get
            Return Me.rodneCisloField
        End Get
        Set
            Me.rodneCisloField = value
            Me.RaisePropertyChanged("RodneCislo")
        End Set
    End Property

    ''' <summary>
    ''' Order 2 sits between RodneCislo and Strankovani. When its Specified flag is False, the
    ''' output goes from RodneCislo straight to Strankovani.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property NeukoncenyPripad() As Boolean
        Get
            Return Me.neukoncenyPripadField
        End Get
        Set
            Me.neukoncenyPripadField = value
            Me.RaisePropertyChanged("NeukoncenyPripad")
        End Set
    End Property

    ''' <summary>
    ''' Pairs with NeukoncenyPripad by name for the serializer; XmlIgnore keeps it from being
    ''' written as its own element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property NeukoncenyPripadSpecified() As Boolean
        Get
            Return Me.neukoncenyPripadFieldSpecified
        End Get
        Set
            Me.neukoncenyPripadFieldSpecified = value
            Me.RaisePropertyChanged("NeukoncenyPripadSpecified")
        End Set
    End Property

    ''' <summary>
    ''' StrankovaniType is defined elsewhere; this class only places it as the final child element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property Strankovani() As StrankovaniType
        Get
            Return Me.strankovaniField
        End Get
        Set
            Me.strankovaniField = value
            Me.RaisePropertyChanged("Strankovani")
        End Set
    End Property
End Class

''' <summary>
''' RodneCislo lookup whose element sequence differs from the previous class: Icpe, BezPodani,
''' RodneCislo, Strankovani. Changing Order values here changes the wire format.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkrDpnVratPripadyDleRcVstupDataType
    Inherits IkrPozadavekDataAbstractType

    Private icpeField As String

    ''' <summary>
    ''' Optional flag sent before RodneCislo, unlike the filter in the previous class, which follows
    ''' it.
    ''' </summary>
    Private bezPodaniField As Boolean

    ''' <summary>
    ''' False by default, so BezPodani is omitted unless the caller sets BezPodaniSpecified.
    ''' </summary>
    Private bezPodaniFieldSpecified As Boolean

    Private rodneCisloField As String

    Private strankovaniField As StrankovaniType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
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
    ''' Order 1 places BezPodani directly after Icpe when it is emitted.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property BezPodani() As Boolean
        Get
            Return Me.bezPodaniField
        End Get
        Set
            Me.bezPodaniField = value
            Me.RaisePropertyChanged("BezPodani")
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property BezPodaniSpecified() As Boolean
        Get
            Return Me.bezPodaniFieldSpecified
        End Get
        Set
            Me.bezPodaniFieldSpecified = value
            Me.RaisePropertyChanged("BezPodaniSpecified")
        End Set
    End Property

    ''' <summary>
    ''' RodneCislo follows BezPodani here; if BezPodani is omitted, it follows Icpe directly.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property RodneCislo() As String
        Get
            Return Me.rodneCisloField
        End Get
        Set
            Me.rodneCisloField = value
            Me.RaisePropertyChanged("RodneCislo")
        End Set
    End Property

    ''' <summary>
    ''' Paging block is last in both RodneCislo variants, at Order 3.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property Strankovani() As StrankovaniType
        Get
            Return Me.strankovaniField
        End Get
        Set
            Me.strankovaniField = value
            Me.RaisePropertyChanged("Strankovani")
        End Set
    End Property
End Class

#End Region

#Region "Service Types with Parameters"

''' <summary>
''' Root of all request messages. Its XmlInclude list covers the intermediate abstract class and
''' every concrete request, so a property typed as this base can round-trip any of them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratCiziPripadDleCislaRozhodnutiType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadDleCislaRozhodnutiType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratCiziPripadyDleRcType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadyDleRcType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadyDleIcpeType))>
Public MustInherit Class IkrPozadavekAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds the service version string, inherited by every request type.
    ''' </summary>
    Private verzeSluzbyField As String

    ''' <summary>
    ''' Written as an XML attribute on the request element, not as a child element, so it does not
    ''' take part in element Order. A Nothing value omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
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
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If

    End Sub
End Class

''' <summary>
''' Intermediate base that adds the request header. It repeats the concrete XmlInclude entries, so
''' serializing against this type also resolves the subclasses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratCiziPripadDleCislaRozhodnutiType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadDleCislaRozhodnutiType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratCiziPripadyDleRcType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadyDleRcType)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratPripadyDleIcpeType))>
Public MustInherit Class IkreDpnPozadavekAbstractType
    Inherits IkrPozadavekAbstractType

    ''' <summary>
    ''' Header object shared in shape by all concrete requests. It is serialized as a nested element
    ''' with its own KodSluzby, PozadavekInfo and KlientInfo sequence.
    ''' </summary>
    Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

    ''' <summary>
    ''' As an inherited member at Order 0, PozadavekHlavicka precedes each subclass's PozadavekData,
    ''' giving the sequence header, then data.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
        Get
            Return Me.pozadavekHlavickaField
        End Get
        Set
            Me.pozadavekHlavickaField = value
            Me.RaisePropertyChanged("PozadavekHlavicka")
        End Set
    End Property
End Class

''' <summary>
''' Request that binds the header to IkrDpnVratCiziPripadDleCislaRozhodnutiVstupDataType. The
''' property is typed to that exact class, not to the abstract data base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkreDpnVratCiziPripadDleCislaRozhodnutiType
    Inherits IkreDpnPozadavekAbstractType

    ''' <summary>
    ''' Because the field is concretely typed, assigning a different input-data subclass is rejected
    ''' at compile time.
    ''' </summary>
    Private pozadavekDataField As IkrDpnVratCiziPripadDleCislaRozhodnutiVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PozadavekData() As IkrDpnVratCiziPripadDleCislaRozhodnutiVstupDataType
        Get
            Return Me.pozadavekDataField
        End Get
        Set
            Me.pozadavekDataField = value
            Me.RaisePropertyChanged("PozadavekData")
        End Set
    End Property
End Class

''' <summary>
''' Request pairing the header with the decision-number input that carries the BezPodani option.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkreDpnVratPripadDleCislaRozhodnutiType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnVratPripadDleCislaRozhodnutiVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PozadavekData() As IkrDpnVratPripadDleCislaRozhodnutiVstupDataType
        Get
            Return Me.pozadavekDataField
        End Get
        Set
            Me.pozadavekDataField = value
            Me.RaisePropertyChanged("PozadavekData")
        End Set
    End Property
End Class

''' <summary>
''' Request pairing the header with the RodneCislo input that carries NeukoncenyPripad and paging.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkreDpnVratCiziPripadyDleRcType
    Inherits IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkrDpnVratCiziPripadyDleRcVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PozadavekData() As IkrDpnVratCiziPripadyDleRcVstupDataType
        Get
            Return Me.pozadavekDataField
        End Get
        Set
            Me.pozadavekDataField = value
            Me.RaisePropertyChanged("PozadavekData")
        End Set
    End Property
End Class

''' <summary>
''' Request pairing the header with the RodneCislo input whose BezPodani element precedes
''' RodneCislo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>
Public Class IkreDpnVratPripadyDleRcType
    Inherits IkreDpnPozadavekAbstractType

    ''' <summary>
    ''' A Nothing value omits PozadavekData, leaving a request that contains only the version
    ''' attribute and the header.
    ''' </summary>
    Private pozadavekDataField As IkrDpnVratPripadyDleRcVstupDataType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PozadavekData() As IkrDpnVratPripadyDleRcVstupDataType
        Get
            Return Me.pozadavekDataField
        End Get
        Set
            Me.pozadavekDataField = value
            Me.RaisePropertyChanged("PozadavekData")
        End Set
    End Property
End Class

#End Region

End Namespace
