' Wraps two SOAP operations for WCF callers. The first namespace defines processRequest and
' processResponse as message contracts, and the client puts loose arguments into a processRequest,
' sends it through the ClientBase channel and unpacks the processResponse into ByRef arguments and
' a return value. The second namespace's client works the same way, except that its request and
' response each carry one object. Each client takes its endpoint from configuration, or from a
' binding and address passed to its constructor.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace B2BOdeslaniZprav

    ''' <summary>
    ''' IsWrapped set to true puts both body members inside a single odeslaniZpravPozadavek element.
    ''' Order 0 and 1 put typZpravy ahead of the pozadavek elements on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="odeslaniZpravPozadavek", WrapperNamespace:="http://www.gem.com/b2b/wss/2", IsWrapped:=true)>  _
    Public Class processRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.gem.com/b2b/wss/2", Order:=0)>  _
        Public typZpravy As String

        ''' <summary>
        ''' XmlElementAttribute("pozadavek") writes each array item as its own pozadavek element
        ''' directly under the wrapper, instead of nesting the items in a container element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.gem.com/b2b/wss/2", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute("pozadavek")>  _
        Public pozadavek() As PozadavekTyp

        ''' <summary>
        ''' This constructor leaves both members Nothing, so they must be set before sending, as the
        ''' process overload in the client does.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal typZpravy As String, ByVal pozadavek() As PozadavekTyp)
            MyBase.New
            Me.typZpravy = typZpravy
            Me.pozadavek = pozadavek
        End Sub
    End Class

    ''' <summary>
    ''' The response mirrors the request, but its items are PozadavekOdpovedTyp. It adds
    ''' stavVyrizeniPozadavku at Order 2, which places it after the repeated pozadavek elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="odeslaniZpravOdpoved", WrapperNamespace:="http://www.gem.com/b2b/wss/2", IsWrapped:=true)>  _
    Public Class processResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.gem.com/b2b/wss/2", Order:=0)>  _
        Public typZpravy As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.gem.com/b2b/wss/2", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute("pozadavek")>  _
        Public pozadavek() As PozadavekOdpovedTyp

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.gem.com/b2b/wss/2", Order:=2)>  _
        Public stavVyrizeniPozadavku As StavVyrizeniPozadavkuTyp

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal typZpravy As String, ByVal pozadavek() As PozadavekOdpovedTyp, ByVal stavVyrizeniPozadavku As StavVyrizeniPozadavkuTyp)
            MyBase.New
            Me.typZpravy = typZpravy
            Me.pozadavek = pozadavek
            Me.stavVyrizeniPozadavku = stavVyrizeniPozadavku
        End Sub
    End Class

    ''' <summary>
    ''' The client is typed on OdeslaniZpravPortType. Each call goes through the channel that
    ''' ClientBase opens for the configured or supplied endpoint.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class OdeslaniZpravPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.B2BOdeslaniZprav.OdeslaniZpravPortType)
        Implements MelvoVan.B2BOdeslaniZprav.OdeslaniZpravPortType

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' The remoteAddress string replaces the address from the named configuration, while the
        ''' binding still comes from that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' The binding and the address are both given in code, so no configuration entry is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' The Advanced setting hides this message-level method from IntelliSense in favour of the
        ''' unpacked overload below. This method passes the whole message to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function process(ByVal request As MelvoVan.B2BOdeslaniZprav.processRequest) As MelvoVan.B2BOdeslaniZprav.processResponse Implements MelvoVan.B2BOdeslaniZprav.OdeslaniZpravPortType.process
            Return MyBase.Channel.process(request)
        End Function

        ''' <summary>
        ''' typZpravy is ByRef and works in both directions. For example, a value "A" is sent as "A"
        ''' and is then overwritten with the typZpravy from the response. The incoming value of
        ''' stavVyrizeniPozadavku is never read; it only receives the response's status.
        ''' </summary>
        Public Function process(ByRef typZpravy As String, ByVal pozadavek() As PozadavekTyp, ByRef stavVyrizeniPozadavku As StavVyrizeniPozadavkuTyp) As PozadavekOdpovedTyp()
            Dim inValue As processRequest = New processRequest()
            inValue.typZpravy = typZpravy
            inValue.pozadavek = pozadavek
            ' The cast to the interface is needed to call the message-level process, because this
            ' class has two methods named process.
            Dim retVal As processResponse = CType(Me,OdeslaniZpravPortType).process(inValue)
            typZpravy = retVal.typZpravy
            stavVyrizeniPozadavku = retVal.stavVyrizeniPozadavku
            Return retVal.pozadavek
        End Function

        ''' <summary>
        ''' This method returns a task of the whole response message. After awaiting, callers read
        ''' typZpravy, pozadavek and stavVyrizeniPozadavku from the result themselves.
        ''' </summary>
        Public Function processAsync(ByVal request As MelvoVan.B2BOdeslaniZprav.processRequest) As System.Threading.Tasks.Task(Of MelvoVan.B2BOdeslaniZprav.processResponse) Implements MelvoVan.B2BOdeslaniZprav.OdeslaniZpravPortType.processAsync
            Return MyBase.Channel.processAsync(request)
        End Function
    End Class
End Namespace

Namespace B2BPrubehPojisteniDruh

    ''' <summary>
    ''' This client follows the same pattern for PrubehPojisteniDruhB2B, but each request and
    ''' response wraps a single object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PrubehPojisteniDruhB2BClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.B2BPrubehPojisteniDruh.PrubehPojisteniDruhB2B)
        Implements MelvoVan.B2BPrubehPojisteniDruh.PrubehPojisteniDruhB2B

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
        ''' The interface method has a name prefixed with its namespace and is mapped to the
        ''' contract's process through Implements. This frees the public name process for the
        ''' one-argument overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function B2BPrubehPojisteniDruh_PrubehPojisteniDruhB2B_process(ByVal request As MelvoVan.B2BPrubehPojisteniDruh.processRequest) As MelvoVan.B2BPrubehPojisteniDruh.processResponse Implements MelvoVan.B2BPrubehPojisteniDruh.PrubehPojisteniDruhB2B.process
            Return MyBase.Channel.process(request)
        End Function

        ''' <summary>
        ''' The method wraps the single request object in a processRequest, sends it, and returns
        ''' only the response's prubehPojisteniDruhB2BOdpoved member.
        ''' </summary>
        Public Function process(ByVal prubehPojisteniDruhB2BPozadavek As prubehPojisteniDruhB2BPozadavek) As prubehPojisteniDruhB2BOdpoved
            Dim inValue As processRequest = New processRequest()
            inValue.prubehPojisteniDruhB2BPozadavek = prubehPojisteniDruhB2BPozadavek
            ' The cast to PrubehPojisteniDruhB2B is the only way to reach the message-level
            ' process, because this class exposes that method only under its prefixed name.
            Dim retVal As processResponse = CType(Me,PrubehPojisteniDruhB2B).process(inValue)
            Return retVal.prubehPojisteniDruhB2BOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function B2BPrubehPojisteniDruh_PrubehPojisteniDruhB2B_processAsync(ByVal request As MelvoVan.B2BPrubehPojisteniDruh.processRequest) As System.Threading.Tasks.Task(Of MelvoVan.B2BPrubehPojisteniDruh.processResponse) Implements MelvoVan.B2BPrubehPojisteniDruh.PrubehPojisteniDruhB2B.processAsync
            Return MyBase.Channel.processAsync(request)
        End Function

        ''' <summary>
        ''' Unlike process, this method returns a task of the whole processResponse. Callers read
        ''' prubehPojisteniDruhB2BOdpoved from the result after awaiting.
        ''' </summary>
        Public Function processAsync(ByVal prubehPojisteniDruhB2BPozadavek As prubehPojisteniDruhB2BPozadavek) As System.Threading.Tasks.Task(Of processResponse)
            Dim inValue As processRequest = New processRequest()
            inValue.prubehPojisteniDruhB2BPozadavek = prubehPojisteniDruhB2BPozadavek
            Return CType(Me,PrubehPojisteniDruhB2B).processAsync(inValue)
        End Function
    End Class
End Namespace
