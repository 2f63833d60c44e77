' Wraps a WCF ClientBase channel for the CuzoWebServiceSoap contract so callers can invoke each of
' its SOAP operations, either synchronously or as a Task. Every operation appears as a pair. A
' hidden method satisfies the interface and hands the message-contract request straight to
' MyBase.Channel. A public convenience method takes only the inner payload, wraps it in a new
' Request object, and calls back through an interface cast. The synchronous wrappers unwrap the
' response payload for the caller, whereas the Async wrappers return the whole Response message.
' All calls go through the one channel owned by the base class, so opening, closing and fault
' handling follow ClientBase rules; once that channel has faulted, the client cannot be used for
' further calls.
Option Strict On
Option Explicit On


Namespace EOckovaniServiceReference
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class CuzoWebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap)
        Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap
        
        ''' <summary>
        ''' Takes binding and address from the client endpoint configured for this contract in the
        ''' application configuration, so a matching endpoint entry must exist there for the client
        ''' to be usable.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, for when the configuration defines
        ''' several endpoints for this contract and one must be chosen explicitly.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviours of the named configuration entry but replaces its
        ''' address with the given string. This lets the same settings point at another server; the
        ''' string has to parse as an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except that an EndpointAddress can carry an identity and
        ''' address headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, with no configuration lookup. Binding settings such
        ''' as security mode, timeouts and message size limits therefore have to be set on the
        ''' binding passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Interface implementation for SeznamOckovani, hidden from IntelliSense by the Advanced
        ''' browsable state so callers see the simpler overload below. It forwards the
        ''' message-contract request unchanged and returns the response message exactly as the
        ''' channel produced it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_SeznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.SeznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.SeznamOckovani
            ' MyBase.Channel is the proxy the base class creates from its channel factory; calling
            ' through it opens the client if the caller has not called Open first.
            Return MyBase.Channel.SeznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Public entry point that takes just the query payload. It builds a fresh
        ''' SeznamOckovaniRequest on every call, so no request object is shared between calls or
        ''' threads. Casting Me to the contract interface dispatches to the hidden method above
        ''' through its Implements clause.
        ''' </summary>
        Public Function SeznamOckovani(ByVal SeznamOckovaniDotaz As MelvoVan.EOckovaniServiceReference.seznam_dokladu_dotaz_type) As MelvoVan.EOckovaniServiceReference.seznam_ockovani_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest()
            inValue.SeznamOckovaniDotaz = SeznamOckovaniDotaz
            ' Blocks the calling thread until the service replies or the binding's send timeout
            ' expires. SOAP faults and communication errors surface here as exceptions, not as a
            ' returned value.
            Dim retVal As MelvoVan.EOckovaniServiceReference.SeznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).SeznamOckovani(inValue)
            ' Hands back the payload held inside the response message rather than the message
            ' object itself, which is the opposite of what the Async overload below does.
            Return retVal.SeznamOckovaniOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based counterpart of the hidden SeznamOckovani implementation. The task completes
        ''' when the reply arrives, and a fault from the service is observed when the task is
        ''' awaited.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_SeznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.SeznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.SeznamOckovaniAsync
            Return MyBase.Channel.SeznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The return type is a Task of the full SeznamOckovaniResponse, not of
        ''' seznam_ockovani_odpoved_type as in the synchronous overload, so an awaiting caller has
        ''' to read SeznamOckovaniOdpoved from the result itself.
        ''' </summary>
        Public Function SeznamOckovaniAsync(ByVal SeznamOckovaniDotaz As MelvoVan.EOckovaniServiceReference.seznam_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.SeznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest()
            inValue.SeznamOckovaniDotaz = SeznamOckovaniDotaz
            ' Routes to the hidden SeznamOckovaniAsync above, which returns the channel's task
            ' directly without awaiting it, so this wrapper adds no continuation of its own.
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).SeznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of NacistZaznamOckovani; it passes the request message to the
        ''' channel as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_NacistZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.NacistZaznamOckovani
            Return MyBase.Channel.NacistZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Uses the same wrapping pattern as SeznamOckovani, with nacteni_dokladu_dotaz_type as the
        ''' payload. StahnoutZaznamOckovani further down accepts that same payload type, so one
        ''' query object can be built once and passed to both calls.
        ''' </summary>
        Public Function NacistZaznamOckovani(ByVal NacteniOckovaniDotaz As MelvoVan.EOckovaniServiceReference.nacteni_dokladu_dotaz_type) As MelvoVan.EOckovaniServiceReference.nacteni_ockovani_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest()
            inValue.NacteniOckovaniDotaz = NacteniOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).NacistZaznamOckovani(inValue)
            ' Returns whatever NacteniOckovaniOdpoved holds; if the deserialized reply left it
            ' unset, the caller receives Nothing rather than an exception from this line.
            Return retVal.NacteniOckovaniOdpoved
        End Function
        
        ''' <summary>
        ''' Hidden asynchronous implementation of NacistZaznamOckovani; it returns the channel's
        ''' task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_NacistZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.NacistZaznamOckovaniAsync
            Return MyBase.Channel.NacistZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' As with the other Async overloads, the task carries the NacistZaznamOckovaniResponse
        ''' wrapper, whose NacteniOckovaniOdpoved property holds the payload the synchronous version
        ''' returns directly.
        ''' </summary>
        Public Function NacistZaznamOckovaniAsync(ByVal NacteniOckovaniDotaz As MelvoVan.EOckovaniServiceReference.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest()
            inValue.NacteniOckovaniDotaz = NacteniOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).NacistZaznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of PripravitZaznamOckovani, reached from the public wrapper below
        ''' through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_PripravitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.PripravitZaznamOckovani
            Return MyBase.Channel.PripravitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Takes priprava_ockovani_dotaz_type and returns priprava_ockovani_odpoved_type.
        ''' PripravaOckovaniDotaz is the only field this method sets on the new request message
        ''' before sending it.
        ''' </summary>
        Public Function PripravitZaznamOckovani(ByVal PripravaOckovaniDotaz As MelvoVan.EOckovaniServiceReference.priprava_ockovani_dotaz_type) As MelvoVan.EOckovaniServiceReference.priprava_ockovani_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest()
            inValue.PripravaOckovaniDotaz = PripravaOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).PripravitZaznamOckovani(inValue)
            Return retVal.PripravaOckovaniOdpoved
        End Function
        
        ''' <summary>
        ''' Hidden asynchronous implementation of PripravitZaznamOckovani; it hands the channel's
        ''' task back as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_PripravitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.PripravitZaznamOckovaniAsync
            Return MyBase.Channel.PripravitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns before the service has answered, once the request message is built and the send
        ''' has been started. Faults returned by the service arrive through the task, so a caller
        ''' that never awaits or inspects it will not see them.
        ''' </summary>
        Public Function PripravitZaznamOckovaniAsync(ByVal PripravaOckovaniDotaz As MelvoVan.EOckovaniServiceReference.priprava_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest()
            inValue.PripravaOckovaniDotaz = PripravaOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).PripravitZaznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of ZalozitZaznamOckovani; it forwards the request message
        ''' unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_ZalozitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.ZalozitZaznamOckovani
            Return MyBase.Channel.ZalozitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Wraps zalozeni_ockovani_dotaz_type in ZalozeniOckovaniDotaz. Its result type,
        ''' ulozeni_dokladu_odpoved_type, is shared with ZmenitZaznamOckovani, so code that handles
        ''' this result can serve both operations.
        ''' </summary>
        Public Function ZalozitZaznamOckovani(ByVal ZalozeniOckovaniDotaz As MelvoVan.EOckovaniServiceReference.zalozeni_ockovani_dotaz_type) As MelvoVan.EOckovaniServiceReference.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest()
            inValue.ZalozeniOckovaniDotaz = ZalozeniOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).ZalozitZaznamOckovani(inValue)
            Return retVal.ZalozeniOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_ZalozitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.ZalozitZaznamOckovaniAsync
            Return MyBase.Channel.ZalozitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The task result is the ZalozitZaznamOckovaniResponse message; the
        ''' ulozeni_dokladu_odpoved_type payload sits in its ZalozeniOckovaniOdpoved property.
        ''' </summary>
        Public Function ZalozitZaznamOckovaniAsync(ByVal ZalozeniOckovaniDotaz As MelvoVan.EOckovaniServiceReference.zalozeni_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest()
            inValue.ZalozeniOckovaniDotaz = ZalozeniOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).ZalozitZaznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of ZmenitZaznamOckovani; it forwards the request message
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_ZmenitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.ZmenitZaznamOckovani
            Return MyBase.Channel.ZmenitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Sends zmena_ockovani_dotaz_type in ZmenaOckovaniDotaz and reads ZmenaOckovaniOdpoved
        ''' back. Because the return type matches ZalozitZaznamOckovani, the result alone does not
        ''' show which of the two operations produced it.
        ''' </summary>
        Public Function ZmenitZaznamOckovani(ByVal ZmenaOckovaniDotaz As MelvoVan.EOckovaniServiceReference.zmena_ockovani_dotaz_type) As MelvoVan.EOckovaniServiceReference.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest()
            inValue.ZmenaOckovaniDotaz = ZmenaOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).ZmenitZaznamOckovani(inValue)
            Return retVal.ZmenaOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_ZmenitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.ZmenitZaznamOckovaniAsync
            Return MyBase.Channel.ZmenitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Async variant of ZmenitZaznamOckovani; callers unwrap ZmenaOckovaniOdpoved from the
        ''' ZmenitZaznamOckovaniResponse themselves.
        ''' </summary>
        Public Function ZmenitZaznamOckovaniAsync(ByVal ZmenaOckovaniDotaz As MelvoVan.EOckovaniServiceReference.zmena_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest()
            inValue.ZmenaOckovaniDotaz = ZmenaOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).ZmenitZaznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of ZrusitZaznamOckovani; it forwards the request message
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_ZrusitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.ZrusitZaznamOckovani
            Return MyBase.Channel.ZrusitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' The payload goes in as ZruseniOckovaniDotaz of type zruseni_dokladu_dotaz_type, but the
        ''' reply is read from ZruseniDokladuOdpoved. The two property names do not share a stem
        ''' here, so a change to either message type has to keep both names in step with this
        ''' method.
        ''' </summary>
        Public Function ZrusitZaznamOckovani(ByVal ZruseniOckovaniDotaz As MelvoVan.EOckovaniServiceReference.zruseni_dokladu_dotaz_type) As MelvoVan.EOckovaniServiceReference.zruseni_dokladu_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest()
            inValue.ZruseniOckovaniDotaz = ZruseniOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).ZrusitZaznamOckovani(inValue)
            Return retVal.ZruseniDokladuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_ZrusitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.ZrusitZaznamOckovaniAsync
            Return MyBase.Channel.ZrusitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns a task of ZrusitZaznamOckovaniResponse; the payload in its result is under
        ''' ZruseniDokladuOdpoved, not under a name matching ZruseniOckovaniDotaz.
        ''' </summary>
        Public Function ZrusitZaznamOckovaniAsync(ByVal ZruseniOckovaniDotaz As MelvoVan.EOckovaniServiceReference.zruseni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest()
            inValue.ZruseniOckovaniDotaz = ZruseniOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).ZrusitZaznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of NacistVypisProvedenehoOckovani; it forwards the request message
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_NacistVypisProvedenehoOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest) As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.NacistVypisProvedenehoOckovani
            Return MyBase.Channel.NacistVypisProvedenehoOckovani(request)
        End Function
        
        ''' <summary>
        ''' Takes vypis_provedeneho_ockovani_dotaz_type, the same payload type
        ''' StahnoutVypisProvedenehoOckovani accepts, and returns
        ''' vypis_provedeneho_ockovani_odpoved_type read from VypisProvedenehoOckovaniOdpoved.
        ''' </summary>
        Public Function NacistVypisProvedenehoOckovani(ByVal VypisProvedenehoOckovaniDotaz As MelvoVan.EOckovaniServiceReference.vypis_provedeneho_ockovani_dotaz_type) As MelvoVan.EOckovaniServiceReference.vypis_provedeneho_ockovani_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest = New MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest()
            inValue.VypisProvedenehoOckovaniDotaz = VypisProvedenehoOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).NacistVypisProvedenehoOckovani(inValue)
            Return retVal.VypisProvedenehoOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_NacistVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.NacistVypisProvedenehoOckovaniAsync
            Return MyBase.Channel.NacistVypisProvedenehoOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The task result is the NacistVypisProvedenehoOckovaniResponse wrapper, with the payload
        ''' under VypisProvedenehoOckovaniOdpoved.
        ''' </summary>
        Public Function NacistVypisProvedenehoOckovaniAsync(ByVal VypisProvedenehoOckovaniDotaz As MelvoVan.EOckovaniServiceReference.vypis_provedeneho_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest = New MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest()
            inValue.VypisProvedenehoOckovaniDotaz = VypisProvedenehoOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).NacistVypisProvedenehoOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of StahnoutZaznamOckovani; it forwards the request message
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_StahnoutZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.StahnoutZaznamOckovani
            Return MyBase.Channel.StahnoutZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Takes nacteni_dokladu_dotaz_type, like NacistZaznamOckovani, but returns
        ''' stazeni_souboru_odpoved_type, the result type StahnoutVypisProvedenehoOckovani also
        ''' uses. The whole reply comes back in one SOAP message, so a large reply is subject to the
        ''' binding's maximum received message size.
        ''' </summary>
        Public Function StahnoutZaznamOckovani(ByVal StazeniZaznamOckovaniDotaz As MelvoVan.EOckovaniServiceReference.nacteni_dokladu_dotaz_type) As MelvoVan.EOckovaniServiceReference.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest()
            inValue.StazeniZaznamOckovaniDotaz = StazeniZaznamOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).StahnoutZaznamOckovani(inValue)
            Return retVal.StazeniZaznamOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_StahnoutZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.StahnoutZaznamOckovaniAsync
            Return MyBase.Channel.StahnoutZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Async variant; the task result is the StahnoutZaznamOckovaniResponse wrapper, with the
        ''' payload under StazeniZaznamOckovaniOdpoved.
        ''' </summary>
        Public Function StahnoutZaznamOckovaniAsync(ByVal StazeniZaznamOckovaniDotaz As MelvoVan.EOckovaniServiceReference.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest = New MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest()
            inValue.StazeniZaznamOckovaniDotaz = StazeniZaznamOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).StahnoutZaznamOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of StahnoutVypisProvedenehoOckovani; it forwards the request
        ''' message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_StahnoutVypisProvedenehoOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest) As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.StahnoutVypisProvedenehoOckovani
            Return MyBase.Channel.StahnoutVypisProvedenehoOckovani(request)
        End Function
        
        ''' <summary>
        ''' The parameter and request field are named StazeniSeznamuOckovaniDotaz and the reply is
        ''' read from StazeniSeznamuOckovaniOdpoved, so these names do not follow the method name as
        ''' they do elsewhere in this class.
        ''' </summary>
        Public Function StahnoutVypisProvedenehoOckovani(ByVal StazeniSeznamuOckovaniDotaz As MelvoVan.EOckovaniServiceReference.vypis_provedeneho_ockovani_dotaz_type) As MelvoVan.EOckovaniServiceReference.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest = New MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest()
            inValue.StazeniSeznamuOckovaniDotaz = StazeniSeznamuOckovaniDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).StahnoutVypisProvedenehoOckovani(inValue)
            Return retVal.StazeniSeznamuOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_StahnoutVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.StahnoutVypisProvedenehoOckovaniAsync
            Return MyBase.Channel.StahnoutVypisProvedenehoOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The task result is the StahnoutVypisProvedenehoOckovaniResponse wrapper, whose
        ''' StazeniSeznamuOckovaniOdpoved property holds the stazeni_souboru_odpoved_type payload.
        ''' </summary>
        Public Function StahnoutVypisProvedenehoOckovaniAsync(ByVal StazeniSeznamuOckovaniDotaz As MelvoVan.EOckovaniServiceReference.vypis_provedeneho_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest = New MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest()
            inValue.StazeniSeznamuOckovaniDotaz = StazeniSeznamuOckovaniDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).StahnoutVypisProvedenehoOckovaniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of GetAppInfo; it forwards the request message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_GetAppInfo(ByVal request As MelvoVan.EOckovaniServiceReference.GetAppInfoRequest) As MelvoVan.EOckovaniServiceReference.GetAppInfoResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.GetAppInfo
            Return MyBase.Channel.GetAppInfo(request)
        End Function
        
        ''' <summary>
        ''' Wraps app_info_dotaz_type in AppInfoDotaz and returns AppInfoOdpoved. Unlike several of
        ''' the record operations, its payload and result types are used by no other method here.
        ''' </summary>
        Public Function GetAppInfo(ByVal AppInfoDotaz As MelvoVan.EOckovaniServiceReference.app_info_dotaz_type) As MelvoVan.EOckovaniServiceReference.app_info_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.GetAppInfoRequest = New MelvoVan.EOckovaniServiceReference.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.GetAppInfoResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).GetAppInfo(inValue)
            Return retVal.AppInfoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_GetAppInfoAsync(ByVal request As MelvoVan.EOckovaniServiceReference.GetAppInfoRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.GetAppInfoResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.GetAppInfoAsync
            Return MyBase.Channel.GetAppInfoAsync(request)
        End Function
        
        ''' <summary>
        ''' Async variant; callers read AppInfoOdpoved from the GetAppInfoResponse themselves.
        ''' </summary>
        Public Function GetAppInfoAsync(ByVal AppInfoDotaz As MelvoVan.EOckovaniServiceReference.app_info_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.GetAppInfoResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.GetAppInfoRequest = New MelvoVan.EOckovaniServiceReference.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).GetAppInfoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of AppPing; it forwards the request message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_AppPing(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingRequest) As MelvoVan.EOckovaniServiceReference.AppPingResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.AppPing
            Return MyBase.Channel.AppPing(request)
        End Function
        
        ''' <summary>
        ''' Sends zprava_bez_dotaz_type and returns zprava_bez_odpoved_type. It travels over the
        ''' same channel and endpoint as every other call here, so a successful reply shows that the
        ''' configured binding and address reach the service.
        ''' </summary>
        Public Function AppPing(ByVal AppPingDotaz As MelvoVan.EOckovaniServiceReference.zprava_bez_dotaz_type) As MelvoVan.EOckovaniServiceReference.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.AppPingRequest = New MelvoVan.EOckovaniServiceReference.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.AppPingResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).AppPing(inValue)
            Return retVal.AppPingOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_AppPingAsync(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.AppPingResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.AppPingAsync
            Return MyBase.Channel.AppPingAsync(request)
        End Function
        
        ''' <summary>
        ''' The task result is the AppPingResponse wrapper, with the payload under AppPingOdpoved.
        ''' </summary>
        Public Function AppPingAsync(ByVal AppPingDotaz As MelvoVan.EOckovaniServiceReference.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.AppPingResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.AppPingRequest = New MelvoVan.EOckovaniServiceReference.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).AppPingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden implementation of AppPingZEP; it forwards the request message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_AppPingZEP(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingZEPRequest) As MelvoVan.EOckovaniServiceReference.AppPingZEPResponse Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.AppPingZEP
            Return MyBase.Channel.AppPingZEP(request)
        End Function
        
        ''' <summary>
        ''' Takes zprava_zep_dotaz_type instead of AppPing's zprava_bez_dotaz_type, yet returns the
        ''' same zprava_bez_odpoved_type, so one piece of code can handle the replies of both pings.
        ''' </summary>
        Public Function AppPingZEP(ByVal AppPingZEPDotaz As MelvoVan.EOckovaniServiceReference.zprava_zep_dotaz_type) As MelvoVan.EOckovaniServiceReference.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.EOckovaniServiceReference.AppPingZEPRequest = New MelvoVan.EOckovaniServiceReference.AppPingZEPRequest()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            Dim retVal As MelvoVan.EOckovaniServiceReference.AppPingZEPResponse = CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).AppPingZEP(inValue)
            Return retVal.AppPingZEPOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EOckovaniServiceReference_CuzoWebServiceSoap_AppPingZEPAsync(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingZEPRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.AppPingZEPResponse) Implements MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap.AppPingZEPAsync
            Return MyBase.Channel.AppPingZEPAsync(request)
        End Function
        
        ''' <summary>
        ''' Like every other Async wrapper here, it returns the response message rather than the
        ''' payload; the zprava_bez_odpoved_type result is in the AppPingZEPOdpoved property of the
        ''' completed task's value.
        ''' </summary>
        Public Function AppPingZEPAsync(ByVal AppPingZEPDotaz As MelvoVan.EOckovaniServiceReference.zprava_zep_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.AppPingZEPResponse)
            Dim inValue As MelvoVan.EOckovaniServiceReference.AppPingZEPRequest = New MelvoVan.EOckovaniServiceReference.AppPingZEPRequest()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            Return CType(Me,MelvoVan.EOckovaniServiceReference.CuzoWebServiceSoap).AppPingZEPAsync(inValue)
        End Function
    End Class
    
End Namespace
