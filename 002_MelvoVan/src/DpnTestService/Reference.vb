' Declares the XML-serializable request base types and a WCF client for the IkreDpnTestService
' operation. IkrPozadavekAbstractType carries the verzeSluzby attribute and the PropertyChanged
' plumbing. IkreDpnPozadavekAbstractType adds the PozadavekHlavicka element, and concrete requests
' derive from it. IkreDpnTestServicePortTypev1Client wraps a request object in an
' IkreDpnTestServiceRequest message and sends it through the ClientBase channel; the synchronous
' call then unwraps IkreDpnTestServiceOdpoved from the response.
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace DpnTestService
    
    ''' <summary>
    ''' Root of the request hierarchy; MustInherit, so only derived types are created. XmlInclude
    ''' tells XmlSerializer which derived types it may meet through a reference of this type; it
    ''' writes them with an xsi:type attribute, and an unlisted derived type met that way makes the
    ''' serializer throw.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnTestServiceType))>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private verzeSluzbyField As String
        
        ''' <summary>
        ''' XmlAttribute writes verzeSluzby as an attribute on the request element rather than as a
        ''' child element, and a Nothing value leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                ' The setter raises PropertyChanged on every assignment, even when the new value
                ' equals the old one; every setter in both files follows this pattern.
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        ''' <summary>
        ''' The event is declared here, and a VB event can only be raised from its declaring class,
        ''' so derived setters such as PozadavekHlavicka notify through the protected
        ''' RaisePropertyChanged below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Sits in a different XML namespace from its base. XmlSerializer writes base members first, so
    ''' a derived request appears as the verzeSluzby attribute, then PozadavekHlavicka, then the
    ''' derived class's own elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnTestServiceType))>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType
        
        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType
        
        ''' <summary>
        ''' Order counts within each class, so derived classes start again at 0 and still follow
        ''' this element. Once one element member of a class has Order, every element member of that
        ''' class must have it.
        ''' </summary>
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
    ''' Typed client proxy. ClientBase builds the channel from the chosen constructor's endpoint
    ''' data and exposes it through Channel, which both Implements methods call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnTestServicePortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnTestService.IkreDpnTestServicePortTypev1)
        Implements MelvoVan.DpnTestService.IkreDpnTestServicePortTypev1
        
        ''' <summary>
        ''' Takes the single endpoint configured for this contract in the application configuration;
        ''' ClientBase throws when it finds none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string address replaces the address of the named endpoint configuration, while the
        ''' binding still comes from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: binding and address are supplied entirely in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Implements the contract with the wrapped message type. EditorBrowsable Advanced hides it
        ''' from IntelliSense, and the unwrapped overload below reaches it through an interface
        ''' cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnTestService_IkreDpnTestServicePortTypev1_IkreDpnTestService(ByVal request As MelvoVan.DpnTestService.IkreDpnTestServiceRequest) As MelvoVan.DpnTestService.IkreDpnTestServiceResponse Implements MelvoVan.DpnTestService.IkreDpnTestServicePortTypev1.IkreDpnTestService
            Return MyBase.Channel.IkreDpnTestService(request)
        End Function
        
        Public Function IkreDpnTestService(ByVal IkreDpnTestService1 As MelvoVan.DpnTestService.IkreDpnTestServiceType) As MelvoVan.DpnTestService.IkreDpnTestServiceOdpovedType
            Dim inValue As MelvoVan.DpnTestService.IkreDpnTestServiceRequest = New MelvoVan.DpnTestService.IkreDpnTestServiceRequest()
            inValue.IkreDpnTestService = IkreDpnTestService1
            ' The cast to the contract interface is needed because the public IkreDpnTestService
            ' takes a different parameter type; the cast picks the Implements method, which calls
            ' the channel. Faults and communication errors from the channel reach the caller
            ' unchanged.
            Dim retVal As MelvoVan.DpnTestService.IkreDpnTestServiceResponse = CType(Me,MelvoVan.DpnTestService.IkreDpnTestServicePortTypev1).IkreDpnTestService(inValue)
            Return retVal.IkreDpnTestServiceOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnTestService_IkreDpnTestServicePortTypev1_IkreDpnTestServiceAsync(ByVal request As MelvoVan.DpnTestService.IkreDpnTestServiceRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnTestService.IkreDpnTestServiceResponse) Implements MelvoVan.DpnTestService.IkreDpnTestServicePortTypev1.IkreDpnTestServiceAsync
            Return MyBase.Channel.IkreDpnTestServiceAsync(request)
        End Function
        
        ''' <summary>
        ''' Wraps the request just as the synchronous overload does. Unlike that overload, it
        ''' returns the whole response message, so the caller reads IkreDpnTestServiceOdpoved from
        ''' the task's result.
        ''' </summary>
        Public Function IkreDpnTestServiceAsync(ByVal IkreDpnTestService As MelvoVan.DpnTestService.IkreDpnTestServiceType) As System.Threading.Tasks.Task(Of MelvoVan.DpnTestService.IkreDpnTestServiceResponse)
            Dim inValue As MelvoVan.DpnTestService.IkreDpnTestServiceRequest = New MelvoVan.DpnTestService.IkreDpnTestServiceRequest()
            inValue.IkreDpnTestService = IkreDpnTestService
            Return CType(Me,MelvoVan.DpnTestService.IkreDpnTestServicePortTypev1).IkreDpnTestServiceAsync(inValue)
        End Function
    End Class
    
End Namespace
