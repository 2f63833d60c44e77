' Wraps a WCF service contract in a ClientBase proxy, so callers can invoke each remote operation
' either with a full request message or with just its body element. For every operation the
' convenience method builds the matching Request wrapper and sets its single body member. It then
' calls through the contract interface, which lands in the explicitly implemented method that
' forwards to the ClientBase channel. The synchronous convenience methods unwrap
' IkreNpPripravPodaniOdpoved from the response, while the asynchronous ones return the task of the
' whole response. All calls share the one channel owned by the ClientBase instance, so endpoint
' settings must be fixed before the first call.
Namespace NpPripravPodani
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, so to trace a call, break in
    ''' the caller. The generic argument ties the channel type to the contract interface that every
    ''' forwarding method below calls on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IkreNpPripravPodaniPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1)
        Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1
        
        ''' <summary>
        ''' Uses the endpoint in the application configuration whose contract matches this
        ''' interface. WCF throws InvalidOperationException when none matches, or when more than one
        ''' matches and no name is given.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint by its name attribute, which lets one configuration file
        ''' carry several endpoints for this contract and choose between them at run time.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviours from the named configuration but replaces its address.
        ''' The string is parsed into an endpoint address, so it must be a well-formed absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but takes an EndpointAddress already built, which can also
        ''' carry an identity or address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client with no configuration file at all. Security, timeouts and message size
        ''' limits are whatever the supplied binding sets.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Forwards a full request message to the channel unchanged. The first access to Channel
        ''' creates the channel from the factory, after which the endpoint and its behaviours can no
        ''' longer be changed, so set ClientCredentials and Endpoint before calling any operation.
        ''' EditorBrowsable Advanced hides this member from IntelliSense, steering callers to the
        ''' body-only overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpdp1(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Request) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp1
            Return MyBase.Channel.IkreNpPripravPodaniRpdp1(request)
        End Function
        
        ''' <summary>
        ''' Builds the request wrapper around the given body and returns only the
        ''' IkreNpPripravPodaniOdpoved element of the reply, so callers never handle the message
        ''' classes. The parameter name ends in 1 because a Visual Basic parameter may not share the
        ''' name of its own Function.
        ''' </summary>
        Public Function IkreNpPripravPodaniRpdp1(ByVal IkreNpPripravPodaniRpdp11 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Type) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Request()
            inValue.IkreNpPripravPodaniRpdp1 = IkreNpPripravPodaniRpdp11
            ' The cast to the interface is needed because the implementing method has a different
            ' public name. On Me, the only member named IkreNpPripravPodaniRpdp1 is this wrapper,
            ' which takes the body type and not the request. Through the interface the call
            ' reaches the forwarding method and so the channel. A service fault or transport error
            ' surfaces here as an exception, not as a returned value.
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpdp1(inValue)
            ' No check is made on the inner element, so a reply that carries no such element
            ' yields Nothing to the caller.
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the forwarding method. The returned task completes when the reply
        ''' arrives and, when awaited, rethrows faults and communication errors.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpdp1Async(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Request) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp1Async
            Return MyBase.Channel.IkreNpPripravPodaniRpdp1Async(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous wrapper, this one returns the task of the whole response, so the
        ''' caller reads IkreNpPripravPodaniOdpoved from the result after awaiting it.
        ''' </summary>
        Public Function IkreNpPripravPodaniRpdp1Async(ByVal IkreNpPripravPodaniRpdp1 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Type) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Request()
            ' The parameter shares its name with the synchronous wrapper method, but inside this
            ' body the parameter takes precedence, so the assignment reads the argument.
            inValue.IkreNpPripravPodaniRpdp1 = IkreNpPripravPodaniRpdp1
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpdp1Async(inValue)
        End Function
        
        ''' <summary>
        ''' This operation has its own request type yet still returns
        ''' IkreNpPripravPodaniRpdp1Response. Every operation of this contract shares that reply
        ''' type, so one piece of result handling serves all of them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpdp2(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Request) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp2
            Return MyBase.Channel.IkreNpPripravPodaniRpdp2(request)
        End Function
        
        ''' <summary>
        ''' Same build, call and unwrap sequence as the Rpdp1 wrapper, differing only in the request
        ''' class and its body member.
        ''' </summary>
        Public Function IkreNpPripravPodaniRpdp2(ByVal IkreNpPripravPodaniRpdp21 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Type) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Request()
            inValue.IkreNpPripravPodaniRpdp2 = IkreNpPripravPodaniRpdp21
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpdp2(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpdp2Async(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Request) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp2Async
            Return MyBase.Channel.IkreNpPripravPodaniRpdp2Async(request)
        End Function
        
        ''' <summary>
        ''' Async counterpart of the wrapper above. Like every async wrapper here, it returns the
        ''' response task without unwrapping.
        ''' </summary>
        Public Function IkreNpPripravPodaniRpdp2Async(ByVal IkreNpPripravPodaniRpdp2 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Type) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp2Request()
            inValue.IkreNpPripravPodaniRpdp2 = IkreNpPripravPodaniRpdp2
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpdp2Async(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the Pdp request message to the channel. It blocks the calling thread until the
        ''' reply arrives or the binding's send timeout expires.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniPdp(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpRequest) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPdp
            Return MyBase.Channel.IkreNpPripravPodaniPdp(request)
        End Function
        
        Public Function IkreNpPripravPodaniPdp(ByVal IkreNpPripravPodaniPdp1 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpType) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpRequest()
            inValue.IkreNpPripravPodaniPdp = IkreNpPripravPodaniPdp1
            ' Worked trace: a call with body x creates a PdpRequest whose IkreNpPripravPodaniPdp
            ' is x. The interface dispatches it to the forwarding method above, which passes it to
            ' Channel. The reply r comes back here and the method returns
            ' r.IkreNpPripravPodaniOdpoved.
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniPdp(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniPdpAsync(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPdpAsync
            Return MyBase.Channel.IkreNpPripravPodaniPdpAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds a PdpRequest and starts the call. The caller must await the task to observe the
        ''' reply or any fault.
        ''' </summary>
        Public Function IkreNpPripravPodaniPdpAsync(ByVal IkreNpPripravPodaniPdp As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpType) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniPdpRequest()
            inValue.IkreNpPripravPodaniPdp = IkreNpPripravPodaniPdp
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniPdpAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpop1(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Request) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop1
            Return MyBase.Channel.IkreNpPripravPodaniRpop1(request)
        End Function
        
        ''' <summary>
        ''' Wrapper for the Rpop1 operation. The request class holds the body in a property named
        ''' after the operation, which is what the assignment below fills.
        ''' </summary>
        Public Function IkreNpPripravPodaniRpop1(ByVal IkreNpPripravPodaniRpop11 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Type) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Request()
            inValue.IkreNpPripravPodaniRpop1 = IkreNpPripravPodaniRpop11
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpop1(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        ''' <summary>
        ''' Concurrent calls from several tasks go through this client's single channel. Closing or
        ''' disposing the client before those tasks finish makes the pending calls fail.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpop1Async(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Request) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop1Async
            Return MyBase.Channel.IkreNpPripravPodaniRpop1Async(request)
        End Function
        
        Public Function IkreNpPripravPodaniRpop1Async(ByVal IkreNpPripravPodaniRpop1 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Type) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop1Request()
            inValue.IkreNpPripravPodaniRpop1 = IkreNpPripravPodaniRpop1
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpop1Async(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpop2(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Request) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop2
            Return MyBase.Channel.IkreNpPripravPodaniRpop2(request)
        End Function
        
        ''' <summary>
        ''' Same pattern for Rpop2: wrap the body, call through the interface, and return the inner
        ''' reply element.
        ''' </summary>
        Public Function IkreNpPripravPodaniRpop2(ByVal IkreNpPripravPodaniRpop21 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Type) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Request()
            inValue.IkreNpPripravPodaniRpop2 = IkreNpPripravPodaniRpop21
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpop2(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniRpop2Async(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Request) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop2Async
            Return MyBase.Channel.IkreNpPripravPodaniRpop2Async(request)
        End Function
        
        Public Function IkreNpPripravPodaniRpop2Async(ByVal IkreNpPripravPodaniRpop2 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Type) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Request = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpop2Request()
            inValue.IkreNpPripravPodaniRpop2 = IkreNpPripravPodaniRpop2
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniRpop2Async(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the PtNp request message to the channel without inspecting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniPtNp(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpRequest) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPtNp
            Return MyBase.Channel.IkreNpPripravPodaniPtNp(request)
        End Function
        
        ''' <summary>
        ''' The body is passed on as given, including Nothing. This method does no validation before
        ''' sending.
        ''' </summary>
        Public Function IkreNpPripravPodaniPtNp(ByVal IkreNpPripravPodaniPtNp1 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpType) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpRequest()
            inValue.IkreNpPripravPodaniPtNp = IkreNpPripravPodaniPtNp1
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniPtNp(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniPtNpAsync(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPtNpAsync
            Return MyBase.Channel.IkreNpPripravPodaniPtNpAsync(request)
        End Function
        
        Public Function IkreNpPripravPodaniPtNpAsync(ByVal IkreNpPripravPodaniPtNp As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpType) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniPtNpRequest()
            inValue.IkreNpPripravPodaniPtNp = IkreNpPripravPodaniPtNp
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniPtNpAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the Phdzd request message to the channel; the reply type is the same shared
        ''' response class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniPhdzd(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdRequest) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPhdzd
            Return MyBase.Channel.IkreNpPripravPodaniPhdzd(request)
        End Function
        
        Public Function IkreNpPripravPodaniPhdzd(ByVal IkreNpPripravPodaniPhdzd1 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdType) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdRequest()
            inValue.IkreNpPripravPodaniPhdzd = IkreNpPripravPodaniPhdzd1
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniPhdzd(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniPhdzdAsync(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPhdzdAsync
            Return MyBase.Channel.IkreNpPripravPodaniPhdzdAsync(request)
        End Function
        
        ''' <summary>
        ''' Async wrapper for Phdzd. The task result is the full response, not the inner element.
        ''' </summary>
        Public Function IkreNpPripravPodaniPhdzdAsync(ByVal IkreNpPripravPodaniPhdzd As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdType) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniPhdzdRequest()
            inValue.IkreNpPripravPodaniPhdzd = IkreNpPripravPodaniPhdzd
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniPhdzdAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the HolNp request message to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniHolNp(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpRequest) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniHolNp
            Return MyBase.Channel.IkreNpPripravPodaniHolNp(request)
        End Function
        
        ''' <summary>
        ''' Synchronous HolNp wrapper, returning only the IkreNpPripravPodaniOdpoved element of the
        ''' reply.
        ''' </summary>
        Public Function IkreNpPripravPodaniHolNp(ByVal IkreNpPripravPodaniHolNp1 As MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpType) As MelvoVan.NpPripravPodani.IkreNpPripravPodaniOdpovedType
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpRequest()
            inValue.IkreNpPripravPodaniHolNp = IkreNpPripravPodaniHolNp1
            Dim retVal As MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response = CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniHolNp(inValue)
            Return retVal.IkreNpPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpPripravPodani_IkreNpPripravPodaniPortTypev1_IkreNpPripravPodaniHolNpAsync(ByVal request As MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response) Implements MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniHolNpAsync
            Return MyBase.Channel.IkreNpPripravPodaniHolNpAsync(request)
        End Function
        
        ''' <summary>
        ''' Async HolNp wrapper. Each operation of the contract appears as four members: a sync
        ''' forwarder, an async forwarder, a sync body wrapper and an async body wrapper. A new
        ''' operation needs all four.
        ''' </summary>
        Public Function IkreNpPripravPodaniHolNpAsync(ByVal IkreNpPripravPodaniHolNp As MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpType) As System.Threading.Tasks.Task(Of MelvoVan.NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
            Dim inValue As MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpRequest = New MelvoVan.NpPripravPodani.IkreNpPripravPodaniHolNpRequest()
            inValue.IkreNpPripravPodaniHolNp = IkreNpPripravPodaniHolNp
            Return CType(Me,MelvoVan.NpPripravPodani.IkreNpPripravPodaniPortTypev1).IkreNpPripravPodaniHolNpAsync(inValue)
        End Function
    End Class
End Namespace
