' Gives the program a WCF client for the service described by the CuzoWebServiceSoap contract,
' built on ClientBase so that the framework creates the channel and manages its lifetime. Each
' remote operation appears as four public members: an interface implementation that takes the
' whole request message and hands it to MyBase.Channel, a synchronous wrapper that takes only the
' body value, and an asynchronous pair of the same two shapes. Every wrapper builds a new request
' object, sets its single body member, and calls back through the interface, so whichever member a
' caller picks, the call ends at the channel. Synchronous wrappers return only the response's body
' member, while asynchronous ones return the Task of the whole response message. A caller chooses
' a constructor to fix endpoint and binding, makes calls, and closes or aborts the client when
' finished.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.ServiceModel


Namespace CUZOService
    
    ''' <summary>
    ''' Client proxy for the CuzoWebServiceSoap contract, holding no fields of its own: all state
    ''' (binding, address, channel, open or faulted status) lives in ClientBase, so the class is
    ''' only as reusable as its channel. DebuggerStepThrough makes the debugger step over every
    ''' member here, so to watch a call, set a breakpoint in the calling code instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CuzoWebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.CUZOService.CuzoWebServiceSoap)
        Implements MelvoVan.CUZOService.CuzoWebServiceSoap
        
        ''' <summary>
        ''' Takes binding and address from the application's configuration file. ClientBase looks
        ''' for the single client endpoint declared for this contract and throws at construction if
        ''' there is none or more than one, which is the case the named overloads below are for.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the client endpoint element whose name attribute equals
        ''' endpointConfigurationName, for configurations that declare several endpoints of this
        ''' contract, for example one per server or security setting.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviors of the named configuration entry but replaces its
        ''' address with remoteAddress, given as a URI string, so one configuration entry can serve
        ''' several servers chosen at run time. A string that is not a valid URI fails here, before
        ''' any call is made.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except that an EndpointAddress can carry an endpoint
        ''' identity and address headers in addition to the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The only constructor that ignores the configuration file: binding (transport, security,
        ''' message size limits, timeouts) and address are supplied in code, so every setting the
        ''' configuration would otherwise give must be set on the Binding object before it is passed
        ''' in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Every interface member in this class follows this shape: it passes the already built
        ''' request message to MyBase.Channel untouched, so the request and response message classes
        ''' alone decide the SOAP envelope layout. The prefixed name keeps it apart from the simpler
        ''' public wrapper of the same operation, and EditorBrowsable Advanced keeps it out of
        ''' default completion lists; callers normally reach it through the interface type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_SeznamOckovani(ByVal request As MelvoVan.CUZOService.SeznamOckovaniRequest) As MelvoVan.CUZOService.SeznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.SeznamOckovani
            ' MyBase.Channel is the proxy that ClientBase creates on first use. If an earlier call
            ' left the channel faulted, this call fails as well, and a new client instance is
            ' needed rather than a retry on this one.
            Return MyBase.Channel.SeznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Synchronous form for callers that only have the query body: the SeznamOckovaniRequest
        ''' and SeznamOckovaniResponse envelopes stay hidden. The calling thread is blocked until
        ''' the reply arrives or the binding's send timeout expires, in which case an exception from
        ''' the channel propagates out of this method.
        ''' </summary>
        Public Function SeznamOckovani(ByVal SeznamOckovaniDotaz As MelvoVan.CUZOService.seznam_dokladu_dotaz_type) As MelvoVan.CUZOService.seznam_ockovani_odpoved_type
            ' A fresh request object is created on every call, so calls share nothing except the
            ' underlying channel, and the caller's query value is never held after the call
            ' returns.
            Dim inValue As MelvoVan.CUZOService.SeznamOckovaniRequest = New MelvoVan.CUZOService.SeznamOckovaniRequest()
            ' The argument is stored as it is, without any check; a Nothing value is passed on to
            ' serialization like any other.
            inValue.SeznamOckovaniDotaz = SeznamOckovaniDotaz
            ' The CType to the interface routes the call to
            ' CUZOService_CuzoWebServiceSoap_SeznamOckovani above, which is the single point that
            ' touches the channel for this operation; keeping that route means a change made there
            ' also applies to this wrapper.
            Dim retVal As MelvoVan.CUZOService.SeznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).SeznamOckovani(inValue)
            ' Only the SeznamOckovaniOdpoved member is returned and the response object itself is
            ' dropped, so a caller needing anything else on the message must call the interface
            ' member instead.
            Return retVal.SeznamOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_SeznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.SeznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.SeznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.SeznamOckovaniAsync
            ' The channel's Task is returned directly, without awaiting, so faults from the remote
            ' call show up when the caller awaits the Task or reads its Result.
            Return MyBase.Channel.SeznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous wrapper, the Task's result is the whole SeznamOckovaniResponse,
        ''' so after awaiting it the caller reads SeznamOckovaniOdpoved itself. The request object
        ''' is built on the calling thread before the Task is handed back.
        ''' </summary>
        Public Function SeznamOckovaniAsync(ByVal SeznamOckovaniDotaz As MelvoVan.CUZOService.seznam_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.SeznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.SeznamOckovaniRequest = New MelvoVan.CUZOService.SeznamOckovaniRequest()
            inValue.SeznamOckovaniDotaz = SeznamOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).SeznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_NacistZaznamOckovani(ByVal request As MelvoVan.CUZOService.NacistZaznamOckovaniRequest) As MelvoVan.CUZOService.NacistZaznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.NacistZaznamOckovani
            Return MyBase.Channel.NacistZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Takes nacteni_dokladu_dotaz_type, the same query type as StahnoutZaznamOckovani, so one
        ''' query value can be passed to both: here the answer comes back as
        ''' nacteni_ockovani_odpoved_type, there as stazeni_souboru_odpoved_type.
        ''' </summary>
        Public Function NacistZaznamOckovani(ByVal NacteniOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type) As MelvoVan.CUZOService.nacteni_ockovani_odpoved_type
            Dim inValue As MelvoVan.CUZOService.NacistZaznamOckovaniRequest = New MelvoVan.CUZOService.NacistZaznamOckovaniRequest()
            inValue.NacteniOckovaniDotaz = NacteniOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.NacistZaznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).NacistZaznamOckovani(inValue)
            Return retVal.NacteniOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_NacistZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.NacistZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.NacistZaznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.NacistZaznamOckovaniAsync
            Return MyBase.Channel.NacistZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Like every asynchronous wrapper here, it accepts no cancellation token; a pending call
        ''' ends only by reply, by the binding's timeouts, or by closing or aborting the client.
        ''' </summary>
        Public Function NacistZaznamOckovaniAsync(ByVal NacteniOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.NacistZaznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.NacistZaznamOckovaniRequest = New MelvoVan.CUZOService.NacistZaznamOckovaniRequest()
            inValue.NacteniOckovaniDotaz = NacteniOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).NacistZaznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_PripravitZaznamOckovani(ByVal request As MelvoVan.CUZOService.PripravitZaznamOckovaniRequest) As MelvoVan.CUZOService.PripravitZaznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.PripravitZaznamOckovani
            Return MyBase.Channel.PripravitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' The query and answer types here, priprava_ockovani_dotaz_type and
        ''' priprava_ockovani_odpoved_type, are used by no other operation in this class.
        ''' </summary>
        Public Function PripravitZaznamOckovani(ByVal PripravaOckovaniDotaz As MelvoVan.CUZOService.priprava_ockovani_dotaz_type) As MelvoVan.CUZOService.priprava_ockovani_odpoved_type
            Dim inValue As MelvoVan.CUZOService.PripravitZaznamOckovaniRequest = New MelvoVan.CUZOService.PripravitZaznamOckovaniRequest()
            inValue.PripravaOckovaniDotaz = PripravaOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.PripravitZaznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).PripravitZaznamOckovani(inValue)
            Return retVal.PripravaOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_PripravitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.PripravitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PripravitZaznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.PripravitZaznamOckovaniAsync
            Return MyBase.Channel.PripravitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Awaiting the returned Task yields PripravitZaznamOckovaniResponse, whose
        ''' PripravaOckovaniOdpoved member holds what the synchronous form returns directly.
        ''' </summary>
        Public Function PripravitZaznamOckovaniAsync(ByVal PripravaOckovaniDotaz As MelvoVan.CUZOService.priprava_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PripravitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.PripravitZaznamOckovaniRequest = New MelvoVan.CUZOService.PripravitZaznamOckovaniRequest()
            inValue.PripravaOckovaniDotaz = PripravaOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).PripravitZaznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_ZalozitZaznamOckovani(ByVal request As MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest) As MelvoVan.CUZOService.ZalozitZaznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.ZalozitZaznamOckovani
            Return MyBase.Channel.ZalozitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Returns ulozeni_dokladu_odpoved_type, the same answer type as ZmenitZaznamOckovani, so
        ''' one routine can handle the answers of both even though their query types differ
        ''' (zalozeni_ockovani_dotaz_type here, zmena_ockovani_dotaz_type there).
        ''' </summary>
        Public Function ZalozitZaznamOckovani(ByVal ZalozeniOckovaniDotaz As MelvoVan.CUZOService.zalozeni_ockovani_dotaz_type) As MelvoVan.CUZOService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest = New MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest()
            inValue.ZalozeniOckovaniDotaz = ZalozeniOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.ZalozitZaznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).ZalozitZaznamOckovani(inValue)
            Return retVal.ZalozeniOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_ZalozitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZalozitZaznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.ZalozitZaznamOckovaniAsync
            Return MyBase.Channel.ZalozitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The request member set here is ZalozeniOckovaniDotaz, the same name the synchronous form
        ''' uses, so both forms send identical messages for the same query value.
        ''' </summary>
        Public Function ZalozitZaznamOckovaniAsync(ByVal ZalozeniOckovaniDotaz As MelvoVan.CUZOService.zalozeni_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZalozitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest = New MelvoVan.CUZOService.ZalozitZaznamOckovaniRequest()
            inValue.ZalozeniOckovaniDotaz = ZalozeniOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).ZalozitZaznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_ZmenitZaznamOckovani(ByVal request As MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest) As MelvoVan.CUZOService.ZmenitZaznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.ZmenitZaznamOckovani
            Return MyBase.Channel.ZmenitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Shares its answer type with ZalozitZaznamOckovani but reads it from the
        ''' ZmenaOckovaniOdpoved member of its own response class.
        ''' </summary>
        Public Function ZmenitZaznamOckovani(ByVal ZmenaOckovaniDotaz As MelvoVan.CUZOService.zmena_ockovani_dotaz_type) As MelvoVan.CUZOService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest = New MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest()
            inValue.ZmenaOckovaniDotaz = ZmenaOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.ZmenitZaznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).ZmenitZaznamOckovani(inValue)
            Return retVal.ZmenaOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_ZmenitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZmenitZaznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.ZmenitZaznamOckovaniAsync
            Return MyBase.Channel.ZmenitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the whole ZmenitZaznamOckovaniResponse; its ZmenaOckovaniOdpoved member is the
        ''' ulozeni_dokladu_odpoved_type the synchronous form returns.
        ''' </summary>
        Public Function ZmenitZaznamOckovaniAsync(ByVal ZmenaOckovaniDotaz As MelvoVan.CUZOService.zmena_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZmenitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest = New MelvoVan.CUZOService.ZmenitZaznamOckovaniRequest()
            inValue.ZmenaOckovaniDotaz = ZmenaOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).ZmenitZaznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_ZrusitZaznamOckovani(ByVal request As MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest) As MelvoVan.CUZOService.ZrusitZaznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.ZrusitZaznamOckovani
            Return MyBase.Channel.ZrusitZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Member names here do not mirror each other: the query goes into ZruseniOckovaniDotaz
        ''' while the answer is read from ZruseniDokladuOdpoved, and both types,
        ''' zruseni_dokladu_dotaz_type and zruseni_dokladu_odpoved_type, follow the document naming
        ''' rather than the method name. When adding or renaming operations, check each message
        ''' class instead of inferring member names from the method.
        ''' </summary>
        Public Function ZrusitZaznamOckovani(ByVal ZruseniOckovaniDotaz As MelvoVan.CUZOService.zruseni_dokladu_dotaz_type) As MelvoVan.CUZOService.zruseni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest = New MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest()
            inValue.ZruseniOckovaniDotaz = ZruseniOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.ZrusitZaznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).ZrusitZaznamOckovani(inValue)
            Return retVal.ZruseniDokladuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_ZrusitZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZrusitZaznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.ZrusitZaznamOckovaniAsync
            Return MyBase.Channel.ZrusitZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the caller must read ZruseniDokladuOdpoved, not a member named after the
        ''' method, to get the zruseni_dokladu_odpoved_type value.
        ''' </summary>
        Public Function ZrusitZaznamOckovaniAsync(ByVal ZruseniOckovaniDotaz As MelvoVan.CUZOService.zruseni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.ZrusitZaznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest = New MelvoVan.CUZOService.ZrusitZaznamOckovaniRequest()
            inValue.ZruseniOckovaniDotaz = ZruseniOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).ZrusitZaznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_NacistVypisProvedenehoOckovani(ByVal request As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest) As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.NacistVypisProvedenehoOckovani
            Return MyBase.Channel.NacistVypisProvedenehoOckovani(request)
        End Function
        
        ''' <summary>
        ''' Takes vypis_provedeneho_ockovani_dotaz_type, also the query type of
        ''' StahnoutVypisProvedenehoOckovani, while the answer type
        ''' vypis_provedeneho_ockovani_odpoved_type is unique to this operation.
        ''' </summary>
        Public Function NacistVypisProvedenehoOckovani(ByVal VypisProvedenehoOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type) As MelvoVan.CUZOService.vypis_provedeneho_ockovani_odpoved_type
            Dim inValue As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest = New MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest()
            inValue.VypisProvedenehoOckovaniDotaz = VypisProvedenehoOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).NacistVypisProvedenehoOckovani(inValue)
            Return retVal.VypisProvedenehoOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_NacistVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.NacistVypisProvedenehoOckovaniAsync
            Return MyBase.Channel.NacistVypisProvedenehoOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The Task yields NacistVypisProvedenehoOckovaniResponse; the answer body is its
        ''' VypisProvedenehoOckovaniOdpoved member.
        ''' </summary>
        Public Function NacistVypisProvedenehoOckovaniAsync(ByVal VypisProvedenehoOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest = New MelvoVan.CUZOService.NacistVypisProvedenehoOckovaniRequest()
            inValue.VypisProvedenehoOckovaniDotaz = VypisProvedenehoOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).NacistVypisProvedenehoOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_StahnoutZaznamOckovani(ByVal request As MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest) As MelvoVan.CUZOService.StahnoutZaznamOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.StahnoutZaznamOckovani
            Return MyBase.Channel.StahnoutZaznamOckovani(request)
        End Function
        
        ''' <summary>
        ''' Uses the same query type as NacistZaznamOckovani but stores it in a differently named
        ''' member, StazeniZaznamOckovaniDotaz, of its own request class. The answer is
        ''' stazeni_souboru_odpoved_type, the type shared by all three Stahnout operations, so one
        ''' routine can handle their results.
        ''' </summary>
        Public Function StahnoutZaznamOckovani(ByVal StazeniZaznamOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type) As MelvoVan.CUZOService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest = New MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest()
            inValue.StazeniZaznamOckovaniDotaz = StazeniZaznamOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.StahnoutZaznamOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).StahnoutZaznamOckovani(inValue)
            Return retVal.StazeniZaznamOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_StahnoutZaznamOckovaniAsync(ByVal request As MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutZaznamOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.StahnoutZaznamOckovaniAsync
            Return MyBase.Channel.StahnoutZaznamOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Awaiting yields StahnoutZaznamOckovaniResponse, whose StazeniZaznamOckovaniOdpoved
        ''' member holds the stazeni_souboru_odpoved_type value.
        ''' </summary>
        Public Function StahnoutZaznamOckovaniAsync(ByVal StazeniZaznamOckovaniDotaz As MelvoVan.CUZOService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutZaznamOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest = New MelvoVan.CUZOService.StahnoutZaznamOckovaniRequest()
            inValue.StazeniZaznamOckovaniDotaz = StazeniZaznamOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).StahnoutZaznamOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_StahnoutVypisProvedenehoOckovani(ByVal request As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest) As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.StahnoutVypisProvedenehoOckovani
            Return MyBase.Channel.StahnoutVypisProvedenehoOckovani(request)
        End Function
        
        ''' <summary>
        ''' Reuses the query type of NacistVypisProvedenehoOckovani, yet the parameter and request
        ''' member are called StazeniSeznamuOckovaniDotaz, so a search for the method name will not
        ''' find them. The answer is again stazeni_souboru_odpoved_type.
        ''' </summary>
        Public Function StahnoutVypisProvedenehoOckovani(ByVal StazeniSeznamuOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type) As MelvoVan.CUZOService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest = New MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest()
            inValue.StazeniSeznamuOckovaniDotaz = StazeniSeznamuOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).StahnoutVypisProvedenehoOckovani(inValue)
            Return retVal.StazeniSeznamuOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_StahnoutVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.StahnoutVypisProvedenehoOckovaniAsync
            Return MyBase.Channel.StahnoutVypisProvedenehoOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The answer body on the awaited response is StazeniSeznamuOckovaniOdpoved, named after
        ''' the parameter, not the method.
        ''' </summary>
        Public Function StahnoutVypisProvedenehoOckovaniAsync(ByVal StazeniSeznamuOckovaniDotaz As MelvoVan.CUZOService.vypis_provedeneho_ockovani_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest = New MelvoVan.CUZOService.StahnoutVypisProvedenehoOckovaniRequest()
            inValue.StazeniSeznamuOckovaniDotaz = StazeniSeznamuOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).StahnoutVypisProvedenehoOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_PripravitDavkyOckovani(ByVal request As MelvoVan.CUZOService.PripravitDavkyOckovaniRequest) As MelvoVan.CUZOService.PripravitDavkyOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.PripravitDavkyOckovani
            Return MyBase.Channel.PripravitDavkyOckovani(request)
        End Function
        
        ''' <summary>
        ''' Member names differ from the method name here too: the query goes into
        ''' PripravaVydejuDotaz and the answer is read from PripravaVydejuOdpoved. The query type
        ''' davka_dokladu_dotaz_type is shared with StahnoutDavkyOckovani and PrevzitDavkyOckovani,
        ''' and the answer type zprava_bez_odpoved_type with PrevzitDavkyOckovani, AppPing and
        ''' AppPingZEP.
        ''' </summary>
        Public Function PripravitDavkyOckovani(ByVal PripravaVydejuDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type) As MelvoVan.CUZOService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUZOService.PripravitDavkyOckovaniRequest = New MelvoVan.CUZOService.PripravitDavkyOckovaniRequest()
            inValue.PripravaVydejuDotaz = PripravaVydejuDotaz
            Dim retVal As MelvoVan.CUZOService.PripravitDavkyOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).PripravitDavkyOckovani(inValue)
            Return retVal.PripravaVydejuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_PripravitDavkyOckovaniAsync(ByVal request As MelvoVan.CUZOService.PripravitDavkyOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PripravitDavkyOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.PripravitDavkyOckovaniAsync
            Return MyBase.Channel.PripravitDavkyOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, read PripravaVydejuOdpoved from the response to get what the synchronous
        ''' form returns.
        ''' </summary>
        Public Function PripravitDavkyOckovaniAsync(ByVal PripravaVydejuDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PripravitDavkyOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.PripravitDavkyOckovaniRequest = New MelvoVan.CUZOService.PripravitDavkyOckovaniRequest()
            inValue.PripravaVydejuDotaz = PripravaVydejuDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).PripravitDavkyOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_StahnoutDavkyOckovani(ByVal request As MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest) As MelvoVan.CUZOService.StahnoutDavkyOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.StahnoutDavkyOckovani
            Return MyBase.Channel.StahnoutDavkyOckovani(request)
        End Function
        
        ''' <summary>
        ''' Same query type as the other two Davky operations, so one davka_dokladu_dotaz_type value
        ''' can be sent to all three; only this one returns stazeni_souboru_odpoved_type.
        ''' </summary>
        Public Function StahnoutDavkyOckovani(ByVal StazeniDavekOckovaniDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type) As MelvoVan.CUZOService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest = New MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest()
            inValue.StazeniDavekOckovaniDotaz = StazeniDavekOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.StahnoutDavkyOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).StahnoutDavkyOckovani(inValue)
            Return retVal.StazeniDavekOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_StahnoutDavkyOckovaniAsync(ByVal request As MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutDavkyOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.StahnoutDavkyOckovaniAsync
            Return MyBase.Channel.StahnoutDavkyOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response exposes its answer as StazeniDavekOckovaniOdpoved.
        ''' </summary>
        Public Function StahnoutDavkyOckovaniAsync(ByVal StazeniDavekOckovaniDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.StahnoutDavkyOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest = New MelvoVan.CUZOService.StahnoutDavkyOckovaniRequest()
            inValue.StazeniDavekOckovaniDotaz = StazeniDavekOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).StahnoutDavkyOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_PrevzitDavkyOckovani(ByVal request As MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest) As MelvoVan.CUZOService.PrevzitDavkyOckovaniResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.PrevzitDavkyOckovani
            Return MyBase.Channel.PrevzitDavkyOckovani(request)
        End Function
        
        ''' <summary>
        ''' Returns zprava_bez_odpoved_type, as PripravitDavkyOckovani does, read here from the
        ''' PrevzetiDavekOckovaniOdpoved member.
        ''' </summary>
        Public Function PrevzitDavkyOckovani(ByVal PrevzetiDavekOckovaniDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type) As MelvoVan.CUZOService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest = New MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest()
            inValue.PrevzetiDavekOckovaniDotaz = PrevzetiDavekOckovaniDotaz
            Dim retVal As MelvoVan.CUZOService.PrevzitDavkyOckovaniResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).PrevzitDavkyOckovani(inValue)
            Return retVal.PrevzetiDavekOckovaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_PrevzitDavkyOckovaniAsync(ByVal request As MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PrevzitDavkyOckovaniResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.PrevzitDavkyOckovaniAsync
            Return MyBase.Channel.PrevzitDavkyOckovaniAsync(request)
        End Function
        
        ''' <summary>
        ''' Awaiting yields PrevzitDavkyOckovaniResponse; its PrevzetiDavekOckovaniOdpoved member
        ''' holds the answer body.
        ''' </summary>
        Public Function PrevzitDavkyOckovaniAsync(ByVal PrevzetiDavekOckovaniDotaz As MelvoVan.CUZOService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.PrevzitDavkyOckovaniResponse)
            Dim inValue As MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest = New MelvoVan.CUZOService.PrevzitDavkyOckovaniRequest()
            inValue.PrevzetiDavekOckovaniDotaz = PrevzetiDavekOckovaniDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).PrevzitDavkyOckovaniAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_GetAppInfo(ByVal request As MelvoVan.CUZOService.GetAppInfoRequest) As MelvoVan.CUZOService.GetAppInfoResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.GetAppInfo
            Return MyBase.Channel.GetAppInfo(request)
        End Function
        
        ''' <summary>
        ''' Query and answer types app_info_dotaz_type and app_info_odpoved_type belong to this
        ''' operation only; the request member is AppInfoDotaz and the answer member AppInfoOdpoved.
        ''' </summary>
        Public Function GetAppInfo(ByVal AppInfoDotaz As MelvoVan.CUZOService.app_info_dotaz_type) As MelvoVan.CUZOService.app_info_odpoved_type
            Dim inValue As MelvoVan.CUZOService.GetAppInfoRequest = New MelvoVan.CUZOService.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            Dim retVal As MelvoVan.CUZOService.GetAppInfoResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).GetAppInfo(inValue)
            Return retVal.AppInfoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_GetAppInfoAsync(ByVal request As MelvoVan.CUZOService.GetAppInfoRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.GetAppInfoResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.GetAppInfoAsync
            Return MyBase.Channel.GetAppInfoAsync(request)
        End Function
        
        ''' <summary>
        ''' The Task yields the whole GetAppInfoResponse, so the caller unwraps AppInfoOdpoved after
        ''' awaiting.
        ''' </summary>
        Public Function GetAppInfoAsync(ByVal AppInfoDotaz As MelvoVan.CUZOService.app_info_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.GetAppInfoResponse)
            Dim inValue As MelvoVan.CUZOService.GetAppInfoRequest = New MelvoVan.CUZOService.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).GetAppInfoAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_AppPing(ByVal request As MelvoVan.CUZOService.AppPingRequest) As MelvoVan.CUZOService.AppPingResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.AppPing
            Return MyBase.Channel.AppPing(request)
        End Function
        
        ''' <summary>
        ''' Takes zprava_bez_dotaz_type and returns zprava_bez_odpoved_type. A successful return
        ''' shows that the call reached the service through the configured binding and address.
        ''' </summary>
        Public Function AppPing(ByVal AppPingDotaz As MelvoVan.CUZOService.zprava_bez_dotaz_type) As MelvoVan.CUZOService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUZOService.AppPingRequest = New MelvoVan.CUZOService.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            Dim retVal As MelvoVan.CUZOService.AppPingResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).AppPing(inValue)
            Return retVal.AppPingOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_AppPingAsync(ByVal request As MelvoVan.CUZOService.AppPingRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.AppPingResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.AppPingAsync
            Return MyBase.Channel.AppPingAsync(request)
        End Function
        
        ''' <summary>
        ''' Awaiting yields AppPingResponse; its AppPingOdpoved member holds the answer.
        ''' </summary>
        Public Function AppPingAsync(ByVal AppPingDotaz As MelvoVan.CUZOService.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.AppPingResponse)
            Dim inValue As MelvoVan.CUZOService.AppPingRequest = New MelvoVan.CUZOService.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).AppPingAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_AppPingZEP(ByVal request As MelvoVan.CUZOService.AppPingZEPRequest) As MelvoVan.CUZOService.AppPingZEPResponse Implements MelvoVan.CUZOService.CuzoWebServiceSoap.AppPingZEP
            Return MyBase.Channel.AppPingZEP(request)
        End Function
        
        ''' <summary>
        ''' Returns the same answer type as AppPing but takes zprava_zep_dotaz_type instead of
        ''' zprava_bez_dotaz_type, so a query value built for one ping cannot be passed to the
        ''' other.
        ''' </summary>
        Public Function AppPingZEP(ByVal AppPingZEPDotaz As MelvoVan.CUZOService.zprava_zep_dotaz_type) As MelvoVan.CUZOService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUZOService.AppPingZEPRequest = New MelvoVan.CUZOService.AppPingZEPRequest()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            Dim retVal As MelvoVan.CUZOService.AppPingZEPResponse = CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).AppPingZEP(inValue)
            Return retVal.AppPingZEPOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUZOService_CuzoWebServiceSoap_AppPingZEPAsync(ByVal request As MelvoVan.CUZOService.AppPingZEPRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.AppPingZEPResponse) Implements MelvoVan.CUZOService.CuzoWebServiceSoap.AppPingZEPAsync
            Return MyBase.Channel.AppPingZEPAsync(request)
        End Function
        
        ''' <summary>
        ''' Last asynchronous wrapper; like the others it returns the whole AppPingZEPResponse, so
        ''' the caller reads AppPingZEPOdpoved after awaiting.
        ''' </summary>
        Public Function AppPingZEPAsync(ByVal AppPingZEPDotaz As MelvoVan.CUZOService.zprava_zep_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUZOService.AppPingZEPResponse)
            Dim inValue As MelvoVan.CUZOService.AppPingZEPRequest = New MelvoVan.CUZOService.AppPingZEPRequest()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            Return CType(Me,MelvoVan.CUZOService.CuzoWebServiceSoap).AppPingZEPAsync(inValue)
        End Function
    End Class
End Namespace
