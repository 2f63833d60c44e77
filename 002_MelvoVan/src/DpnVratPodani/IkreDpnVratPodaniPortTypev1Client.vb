' Wraps one remote service contract in a WCF client built on ClientBase. Each of the four
' operations appears three times. A hidden member implements the contract interface and hands a
' request message to MyBase.Channel. A public synchronous overload wraps a body object into a new
' request message and returns only the body of the reply. A public Async overload wraps the body
' the same way but returns the task of the whole response message. The public overloads reach the
' hidden members by casting Me to the contract interface, so every call ends at the same channel.
Imports System.ServiceModel


Namespace DpnVratPodani
    
    ''' <summary>
    ''' The class both derives from ClientBase and implements the contract it is typed with, so its
    ''' wrappers can call the contract through Me. An instance keeps one channel, which ClientBase
    ''' creates on first use of Channel. Once that channel faults, the instance cannot be used again
    ''' and a new client has to be built.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnVratPodaniPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1)
        Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1
        
        ''' <summary>
        ''' Takes binding and address from the application configuration. ClientBase throws when
        ''' that configuration does not hold exactly one endpoint for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a configured endpoint by its name, which is needed when the configuration lists
        ''' several endpoints for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the named endpoint's binding but replaces its address with the given string, which
        ''' ClientBase turns into an EndpointAddress. A string that is not a valid URI fails at
        ''' construction.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same override of the configured address, given as an EndpointAddress that can also carry
        ''' identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry at all, because binding and address both come from code.
        ''' Both must therefore be complete before the first call.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' EditorBrowsable Advanced keeps this member out of default completion lists, so the
        ''' body-level overloads are what callers see. This member passes the full request message
        ''' straight to the channel, where serialization and the network call happen. Transport and
        ''' SOAP faults surface there as exceptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratPodaniDleIcpe(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest) As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleIcpe
            Return MyBase.Channel.IkreDpnVratPodaniDleIcpe(request)
        End Function
        
        ''' <summary>
        ''' The body object becomes the single member of a new request message, and only the body of
        ''' the reply is returned, so the caller never handles message wrappers. A Nothing argument
        ''' is not checked here and travels into the request as is.
        ''' </summary>
        Public Function IkreDpnVratPodaniDleIcpe(ByVal IkreDpnVratPodaniDleIcpe1 As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeType) As MelvoVan.DpnVratPodani.IkreDpnVratPodaniOdpovedType
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest = New MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest()
            inValue.IkreDpnVratPodaniDleIcpe = IkreDpnVratPodaniDleIcpe1
            ' Casting Me to the contract interface dispatches to the hidden implementing member
            ' above, not to this overload, and that member forwards to the channel. The call
            ' blocks until the reply arrives or the binding's timeout expires.
            Dim retVal As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse = CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratPodaniDleIcpe(inValue)
            Return retVal.IkreDpnVratPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratPodaniDleIcpeAsync(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse) Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleIcpeAsync
            Return MyBase.Channel.IkreDpnVratPodaniDleIcpeAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous overload, this returns the task of the whole response message, so
        ''' awaiting code must read IkreDpnVratPodaniOdpoved from the result itself. The returned
        ''' task is the channel's own task with nothing added.
        ''' </summary>
        Public Function IkreDpnVratPodaniDleIcpeAsync(ByVal IkreDpnVratPodaniDleIcpe As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest = New MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest()
            inValue.IkreDpnVratPodaniDleIcpe = IkreDpnVratPodaniDleIcpe
            Return CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratPodaniDleIcpeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Takes its own request message but declares the same response message type,
        ''' IkreDpnVratPodaniDleIcpeResponse, as the operation above. Their replies therefore have
        ''' one shape and are unwrapped the same way.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratPodaniDleRc(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcRequest) As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleRc
            Return MyBase.Channel.IkreDpnVratPodaniDleRc(request)
        End Function
        
        ''' <summary>
        ''' Same wrap, call and unwrap sequence as IkreDpnVratPodaniDleIcpe, with
        ''' IkreDpnVratPodaniDleRcType as the body.
        ''' </summary>
        Public Function IkreDpnVratPodaniDleRc(ByVal IkreDpnVratPodaniDleRc1 As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcType) As MelvoVan.DpnVratPodani.IkreDpnVratPodaniOdpovedType
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcRequest = New MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcRequest()
            inValue.IkreDpnVratPodaniDleRc = IkreDpnVratPodaniDleRc1
            Dim retVal As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse = CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratPodaniDleRc(inValue)
            Return retVal.IkreDpnVratPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratPodaniDleRcAsync(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse) Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleRcAsync
            Return MyBase.Channel.IkreDpnVratPodaniDleRcAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the shared IkreDpnVratPodaniDleIcpeResponse, not the unwrapped
        ''' reply.
        ''' </summary>
        Public Function IkreDpnVratPodaniDleRcAsync(ByVal IkreDpnVratPodaniDleRc As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcRequest = New MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleRcRequest()
            inValue.IkreDpnVratPodaniDleRc = IkreDpnVratPodaniDleRc
            Return CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratPodaniDleRcAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Third operation that answers with IkreDpnVratPodaniDleIcpeResponse; only its request
        ''' message differs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratPodaniPripadu(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduRequest) As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniPripadu
            Return MyBase.Channel.IkreDpnVratPodaniPripadu(request)
        End Function
        
        Public Function IkreDpnVratPodaniPripadu(ByVal IkreDpnVratPodaniPripadu1 As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduType) As MelvoVan.DpnVratPodani.IkreDpnVratPodaniOdpovedType
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduRequest = New MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduRequest()
            inValue.IkreDpnVratPodaniPripadu = IkreDpnVratPodaniPripadu1
            Dim retVal As MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse = CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratPodaniPripadu(inValue)
            Return retVal.IkreDpnVratPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratPodaniPripaduAsync(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse) Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniPripaduAsync
            Return MyBase.Channel.IkreDpnVratPodaniPripaduAsync(request)
        End Function
        
        Public Function IkreDpnVratPodaniPripaduAsync(ByVal IkreDpnVratPodaniPripadu As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduRequest = New MelvoVan.DpnVratPodani.IkreDpnVratPodaniPripaduRequest()
            inValue.IkreDpnVratPodaniPripadu = IkreDpnVratPodaniPripadu
            Return CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratPodaniPripaduAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The detail operation has its own request and response messages. Its reply body is
        ''' IkreDpnVratDetailPodaniOdpovedType, not the type shared by the three operations above.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratDetailPodani(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniRequest) As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniResponse Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratDetailPodani
            Return MyBase.Channel.IkreDpnVratDetailPodani(request)
        End Function
        
        Public Function IkreDpnVratDetailPodani(ByVal IkreDpnVratDetailPodani1 As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniType) As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniOdpovedType
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniRequest = New MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniRequest()
            inValue.IkreDpnVratDetailPodani = IkreDpnVratDetailPodani1
            Dim retVal As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniResponse = CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratDetailPodani(inValue)
            Return retVal.IkreDpnVratDetailPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DpnVratPodani_IkreDpnVratPodaniPortTypev1_IkreDpnVratDetailPodaniAsync(ByVal request As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniResponse) Implements MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratDetailPodaniAsync
            Return MyBase.Channel.IkreDpnVratDetailPodaniAsync(request)
        End Function
        
        ''' <summary>
        ''' As with the other Async overloads, the result is the full
        ''' IkreDpnVratDetailPodaniResponse.
        ''' </summary>
        Public Function IkreDpnVratDetailPodaniAsync(ByVal IkreDpnVratDetailPodani As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniResponse)
            Dim inValue As MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniRequest = New MelvoVan.DpnVratPodani.IkreDpnVratDetailPodaniRequest()
            inValue.IkreDpnVratDetailPodani = IkreDpnVratDetailPodani
            Return CType(Me,MelvoVan.DpnVratPodani.IkreDpnVratPodaniPortTypev1).IkreDpnVratDetailPodaniAsync(inValue)
        End Function
    End Class
End Namespace
