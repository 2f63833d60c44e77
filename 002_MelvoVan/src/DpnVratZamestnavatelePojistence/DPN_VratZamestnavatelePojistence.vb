' Defines the XML-serializable request header and response shapes for one SOAP operation, plus a
' WCF client that sends it. A caller builds an IkreDpnVratZamestnavatelePojistenceType and passes
' it to the client. The client wraps it in an IkreDpnVratZamestnavatelePojistenceRequest, sends it
' through the channel and returns the response part that holds OdpovedData. Every setter stores
' its value and then raises PropertyChanged, so bound views see each assignment. Which endpoint
' the client uses depends only on the constructor chosen.
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace DpnVratZamestnavatelePojistence
    ''' <summary>
    ''' Response body returned by the synchronous client overload. XmlSerializer writes base-class
    ''' members first, so OdpovedData, at Order 0, follows whatever IkreDpnOdpovedAbstractType
    ''' emits.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratZamestnavatelePojistence:v1")>  _
    Public Class IkreDpnVratZamestnavatelePojistenceOdpovedType
        Inherits IkreDpnOdpovedAbstractType

        Private odpovedDataField As IkrDpnVratZamestnavatelePojistenceVystupDataType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnVratZamestnavatelePojistenceVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set(ByVal value As IkrDpnVratZamestnavatelePojistenceVystupDataType)
                ' The field is assigned before the event fires, so a handler that reads
                ' OdpovedData already sees the new value. The event fires on every set, even when
                ' the value is unchanged.
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the request hierarchy. The XmlInclude entries let XmlSerializer accept the listed
    ''' derived types wherever this abstract base is expected, telling them apart with xsi:type. A
    ''' subclass that is not listed fails to serialize through a base-typed reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratZamestnavatelePojistenceType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private verzeSluzbyField As String

        ''' <summary>
        ''' Written as an attribute on the request element rather than as a child element. A Nothing
        ''' value leaves the attribute out entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set(ByVal value As String)
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Derived setters such as PozadavekHlavicka call this because a VB event can only be
        ''' raised from its declaring class. When nothing has subscribed, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Adds the request header to every request built on it. Base members are serialized before
    ''' subclass members, so this header element comes ahead of a subclass's own elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratZamestnavatelePojistenceType))>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType

        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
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
    ''' Request header. The Order values write PozadavekInfo before KlientInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType

        Private pozadavekInfoField As PozadavekInfoType

        Private klientInfoField As KlientInfoType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set(ByVal value As PozadavekInfoType)
                Me.pozadavekInfoField = value
                ' RaisePropertyChanged here is inherited through IkreHlavickaAbstractType, not
                ' from the request base above.
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
    ''' WCF proxy whose constructors pass straight to ClientBase. The endpoint is chosen by
    ''' configuration name, by name plus an address override, or by an explicit binding and address.
    ''' Each operation appears twice: once as an interface member taking the wrapped request, and
    ''' once as an overload that does the wrapping.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnVratZamestnavatelePojistencePortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1)
        Implements MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1

        ''' <summary>
        ''' Reads the endpoint from configuration. In this form ClientBase expects exactly one
        ''' endpoint entry for this contract.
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

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratZamestnavatelePojistence_IkreDpnVratZamestnavatelePojistencePortTypev1_IkreDpnVratZamestnavatelePojistence(ByVal request As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest) As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse Implements MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1.IkreDpnVratZamestnavatelePojistence
            ' Sends the whole request envelope over the channel. ClientBase opens the channel on
            ' first use.
            Return MyBase.Channel.IkreDpnVratZamestnavatelePojistence(request)
        End Function

        ''' <summary>
        ''' Wraps the body in a fresh request and calls the interface member through a cast, because
        ''' that member is only reachable under its interface name. It then unwraps the response, so
        ''' callers never handle the envelope types. A service fault surfaces as an exception from
        ''' the channel call.
        ''' </summary>
        Public Function IkreDpnVratZamestnavatelePojistence(ByVal IkreDpnVratZamestnavatelePojistence1 As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceType) As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceOdpovedType
            Dim inValue As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest = New MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest()
            inValue.IkreDpnVratZamestnavatelePojistence = IkreDpnVratZamestnavatelePojistence1
            Dim retVal As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse = CType(Me, MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1).IkreDpnVratZamestnavatelePojistence(inValue)
            Return retVal.IkreDpnVratZamestnavatelePojistenceOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratZamestnavatelePojistence_IkreDpnVratZamestnavatelePojistencePortTypev1_IkreDpnVratZamestnavatelePojistenceAsync(ByVal request As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse) Implements MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1.IkreDpnVratZamestnavatelePojistenceAsync
            Return MyBase.Channel.IkreDpnVratZamestnavatelePojistenceAsync(request)
        End Function

        ''' <summary>
        ''' Unlike the synchronous overload, this returns a Task of the whole response envelope.
        ''' Awaiting callers must read IkreDpnVratZamestnavatelePojistenceOdpoved from it
        ''' themselves.
        ''' </summary>
        Public Function IkreDpnVratZamestnavatelePojistenceAsync(ByVal IkreDpnVratZamestnavatelePojistence As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse)
            Dim inValue As MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest = New MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest()
            inValue.IkreDpnVratZamestnavatelePojistence = IkreDpnVratZamestnavatelePojistence
            Return CType(Me, MelvoVan.DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1).IkreDpnVratZamestnavatelePojistenceAsync(inValue)
        End Function
    End Class

End Namespace
