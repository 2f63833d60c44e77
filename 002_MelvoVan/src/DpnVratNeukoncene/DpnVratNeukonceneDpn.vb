' Defines the XML-serializable request and response classes and a WCF client for two service
' operations: one takes a DleRc body, the other takes Icpe plus CisloRozhodnuti. Each concrete
' request body derives from IkreDpnPozadavekAbstractType. That class adds a PozadavekHlavicka
' header on top of the verzeSluzby attribute inherited from IkrPozadavekAbstractType. XmlInclude
' attributes on the abstract bases let XmlSerializer write and read the concrete subtypes through
' base-typed references. Every property setter stores its value and then raises PropertyChanged
' through a protected helper declared once per root base class. The client wraps a body in a
' request message, sends it over the ClientBase channel and, for the synchronous calls, unwraps
' the response body.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel

Namespace DpnVratNeukoncene

    ''' <summary>
    ''' XmlInclude registers the two header subclasses, so a header held in a variable of this
    ''' abstract type is written with an xsi:type naming the concrete class and can be read back as
    ''' that class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType))>  _
    Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing store for KodSluzby; it stays Nothing until set, and XmlSerializer then omits
        ''' the element.
        ''' </summary>
        Private kodSluzbyField As String

        ''' <summary>
        ''' DataType token maps the string to xsd:token. XmlSerializer writes base-class elements
        ''' before derived ones, so KodSluzby comes ahead of PozadavekInfo and KlientInfo in a
        ''' request header.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)>  _
        Public Property KodSluzby() As String
            Get
                Return Me.kodSluzbyField
            End Get
            Set
                Me.kodSluzbyField = value
                ' The event is raised after the assignment, so handlers read the new value. There
                ' is no equality check, so assigning the same value still raises it.
                Me.RaisePropertyChanged("KodSluzby")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so that subclasses such as IkreDpnPozadavekHlavickaType can notify from their
        ''' own setters, because VB lets only the declaring class raise the event directly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed
            ' here.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType

        ''' <summary>
        ''' Request header part; the serializer writes it first among this class's own elements
        ''' because of Order 0.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType

        ''' <summary>
        ''' Client header part, written after PozadavekInfo because of Order 1.
        ''' </summary>
        Private klientInfoField As KlientInfoType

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
    End Class

    ''' <summary>
    ''' This base lives in the IkrMessageTypes namespace, while its subclasses use IkreDpnMessages
    ''' or IkreDpnVratNeukonceneDpn. It includes both the intermediate abstract class and the two
    ''' concrete request types, so any of them can be serialized through a reference of this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNeukonceneDpnDleRcType))>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing store for the verzeSluzby attribute. When it is Nothing, the attribute is left
        ''' out of the XML.
        ''' </summary>
        Private verzeSluzbyField As String

        ''' <summary>
        ''' XmlAttribute makes this a verzeSluzby attribute on the request element rather than a
        ''' child element, so element Order does not apply to it.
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
    ''' Repeats the includes for the two concrete request types, so serializing through this
    ''' intermediate type also resolves them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNeukonceneDpnDleRcType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType))>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType

        ''' <summary>
        ''' Header shared by every request body that derives from this class. Through inheritance it
        ''' is written before the body's PozadavekData element.
        ''' </summary>
        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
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
    ''' The response body for this service uses the operation-specific namespace, unlike the shared
    ''' header classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratNeukonceneDpn:v1")>  _
    Public Class IkreDpnVratNeukonceneDpnOdpovedType
        Inherits IkreDpnOdpovedAbstractType

        ''' <summary>
        ''' Payload of the response; the client's synchronous methods return the object that holds
        ''' it.
        ''' </summary>
        Private odpovedDataField As IkrDpnVratNeukonceneDpnVystupDataType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnVratNeukonceneDpnVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratNeukonceneDpn:v1")>  _
    Public Class IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' Payload for the lookup keyed by Icpe and CisloRozhodnuti; it follows PozadavekHlavicka
        ''' in the serialized body.
        ''' </summary>
        Private pozadavekDataField As IkrDpnVratNeukonceneDpnDleCislaRozhodnutiVstupDataType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratNeukonceneDpnDleCislaRozhodnutiVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratNeukonceneDpn:v1")>  _
    Public Class IkrDpnVratNeukonceneDpnDleCislaRozhodnutiVstupDataType
        Inherits IkrPozadavekDataAbstractType

        ''' <summary>
        ''' Plain string with no DataType, so it maps to xsd:string and is written unchanged.
        ''' </summary>
        Private icpeField As String

        Private cisloRozhodnutiField As String

        ''' <summary>
        ''' Order 0 and 1 fix the element sequence as Icpe then CisloRozhodnuti, regardless of the
        ''' order in which the properties are set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' ClientBase opens and caches the channel that implements the service contract, and the
    ''' methods below forward to it. Because the instance holds a channel, it is normally closed or
    ''' aborted by the caller after use.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnVratNeukonceneDpnPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1)
        Implements MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1

        ''' <summary>
        ''' Each constructor passes its arguments straight to ClientBase, which resolves the binding
        ''' and address either from named endpoint configuration or from the explicit Binding and
        ''' EndpointAddress.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' This is the interface implementation hidden from IntelliSense. It sends the complete
        ''' request wrapper unchanged over the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratNeukoncene_IkreDpnVratNeukonceneDpnPortTypev1_IkreDpnVratNeukonceneDpnDleRc(ByVal request As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest) As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse Implements MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleRc
            Return MyBase.Channel.IkreDpnVratNeukonceneDpnDleRc(request)
        End Function

        ''' <summary>
        ''' Convenience overload: it wraps the body in a new request message, sends it, and returns
        ''' only the response body.
        ''' </summary>
        Public Function IkreDpnVratNeukonceneDpnDleRc(ByVal IkreDpnVratNeukonceneDpnDleRc1 As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcType) As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnOdpovedType
            Dim inValue As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest = New MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest()
            inValue.IkreDpnVratNeukonceneDpnDleRc = IkreDpnVratNeukonceneDpnDleRc1
            ' Casting Me to the contract interface dispatches to the hidden implementation above,
            ' which in turn reaches MyBase.Channel.
            Dim retVal As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse = CType(Me,MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1).IkreDpnVratNeukonceneDpnDleRc(inValue)
            ' The caller receives only the inner IkreDpnVratNeukonceneDpnOdpoved, so anything else
            ' in the response wrapper is dropped here.
            Return retVal.IkreDpnVratNeukonceneDpnOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratNeukoncene_IkreDpnVratNeukonceneDpnPortTypev1_IkreDpnVratNeukonceneDpnDleRcAsync(ByVal request As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse) Implements MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleRcAsync
            Return MyBase.Channel.IkreDpnVratNeukonceneDpnDleRcAsync(request)
        End Function

        ''' <summary>
        ''' Unlike the synchronous overload, this returns a task of the whole response wrapper, so
        ''' callers read IkreDpnVratNeukonceneDpnOdpoved from the result themselves.
        ''' </summary>
        Public Function IkreDpnVratNeukonceneDpnDleRcAsync(ByVal IkreDpnVratNeukonceneDpnDleRc As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse)
            Dim inValue As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest = New MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest()
            inValue.IkreDpnVratNeukonceneDpnDleRc = IkreDpnVratNeukonceneDpnDleRc
            Return CType(Me,MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1).IkreDpnVratNeukonceneDpnDleRcAsync(inValue)
        End Function

        ''' <summary>
        ''' Like the DleRc operation, this returns IkreDpnVratNeukonceneDpnDleRcResponse, so both
        ''' lookups share one response wrapper and the same body type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratNeukoncene_IkreDpnVratNeukonceneDpnPortTypev1_IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(ByVal request As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest) As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse Implements MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti
            Return MyBase.Channel.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(request)
        End Function

        ''' <summary>
        ''' Same wrap, send and unwrap sequence as the DleRc overload, using the CisloRozhodnuti
        ''' request message.
        ''' </summary>
        Public Function IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(ByVal IkreDpnVratNeukonceneDpnDleCislaRozhodnuti1 As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType) As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnOdpovedType
            Dim inValue As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest = New MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest()
            inValue.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti = IkreDpnVratNeukonceneDpnDleCislaRozhodnuti1
            Dim retVal As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse = CType(Me,MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1).IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(inValue)
            Return retVal.IkreDpnVratNeukonceneDpnOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratNeukoncene_IkreDpnVratNeukonceneDpnPortTypev1_IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync(ByVal request As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse) Implements MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync
            Return MyBase.Channel.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync(request)
        End Function

        ''' <summary>
        ''' Returns the task of the full response wrapper without unwrapping it, the same as the
        ''' other async overload.
        ''' </summary>
        Public Function IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync(ByVal IkreDpnVratNeukonceneDpnDleCislaRozhodnuti As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse)
            Dim inValue As MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest = New MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest()
            inValue.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti = IkreDpnVratNeukonceneDpnDleCislaRozhodnuti
            Return CType(Me,MelvoVan.DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1).IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync(inValue)
        End Function
    End Class
End Namespace
