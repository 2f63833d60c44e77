Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel

Namespace CUEPService
    
    ''' <summary>
    ''' Client for the CuepWebServiceSoap contract. Every operation appears four times: a blocking
    ''' member and a task-based member that implement the interface and take the whole request
    ''' message, plus a blocking member and a task-based member that take only the query body. One
    ''' instance wraps one channel. After a transport error the channel is Faulted, and every later
    ''' call on the same instance throws, so a new instance is needed. Close on a faulted client
    ''' throws, while Abort does not. Step Into does not stop inside these members because of
    ''' DebuggerStepThrough.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CuepWebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.CUEPService.CuepWebServiceSoap)
        Implements MelvoVan.CUEPService.CuepWebServiceSoap
        
        ''' <summary>
        ''' Uses the client endpoint for this contract from the application configuration. It throws
        ''' InvalidOperationException when the configuration has no endpoint for the contract, or
        ''' more than one without a name to pick between them.
        ''' </summary>
        Public Sub New()
            ' No network traffic happens here. The channel the operations below use is created
            ' when one of them first reads Channel, or when Open is called on this instance.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element by its name attribute. Binding and address both come from
        ''' that element.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name is matched against the endpoint elements for this contract. One
            ' configuration file can therefore hold several endpoints, and each instance can pick
            ' a different one without any code change.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string replaces the address of the named endpoint, while the binding and
        ''' behaviours still come from configuration. The string must be an absolute URI, or
        ''' construction fails before any call is made.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Each instance can take its own address string while sharing one named element. A
            ' single configured binding can then serve several hosts, and nothing in this class
            ' changes the address afterwards.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the EndpointAddress can also carry an identity and
        ''' headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Both arguments go straight to the base constructor. This class adds no check or
            ' default of its own before the base class sees them.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Does not read the configuration file at all. The binding passed in alone sets security,
        ''' timeouts and MaxReceivedMessageSize. A response larger than that limit is rejected on
        ''' receipt for every operation of this class.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Nothing comes from configuration here. An instance built this way can therefore
            ' behave differently from a configured one at the same address, for example by timing
            ' out sooner or by accepting smaller responses.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Interface member for AppPing. The long name keeps it from clashing with the public
        ''' AppPing overload that takes only the query. The Implements clause, not the name, binds
        ''' it to CuepWebServiceSoap.AppPing, so a rename would not affect callers that go through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_AppPing(ByVal request As MelvoVan.CUEPService.AppPingRequest) As MelvoVan.CUEPService.AppPingResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.AppPing
            ' ClientBase opens the channel on the first call if Open was not called first. A SOAP
            ' fault arrives as FaultException, an exceeded send timeout as TimeoutException, and
            ' other transport failures as CommunicationException. None of these are caught
            ' anywhere in this class.
            Return MyBase.Channel.AppPing(request)
        End Function
        
        ''' <summary>
        ''' Returns zprava_bez_odpoved_type, which AppPingZEP, PripravitVydeje, PrevzitVydeje and
        ''' ZrusitPrilohu also return. Code that inspects that result cannot tell which call
        ''' produced it.
        ''' </summary>
        Public Function AppPing(ByVal AppPingDotaz As MelvoVan.CUEPService.zprava_bez_dotaz_type) As MelvoVan.CUEPService.zprava_bez_odpoved_type
            ' The argument is stored as given. Nothing here checks it for Nothing, so whatever is
            ' passed becomes the body of the request.
            Dim inValue As MelvoVan.CUEPService.AppPingRequest = New MelvoVan.CUEPService.AppPingRequest()
            ' A new request wrapper is made on every call. Two calls never share a wrapper, even
            ' when they are given the same query object.
            inValue.AppPingDotaz = AppPingDotaz
            ' The cast sends the call through the interface, so it reaches the hidden member that
            ' talks to the channel. This class has no public AppPing that takes an AppPingRequest.
            ' Only the response body is returned; the wrapper is dropped.
            Dim retVal As MelvoVan.CUEPService.AppPingResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).AppPing(inValue)
            ' Neither retVal nor the body read from it is checked before it is returned. The
            ' caller receives exactly what the channel produced for AppPingOdpoved.
            Return retVal.AppPingOdpoved
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense by EditorBrowsable Advanced but still public. Callers that
        ''' already hold a request message can use it and get the full wrapper back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_AppPingAsync(ByVal request As MelvoVan.CUEPService.AppPingRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.AppPingResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.AppPingAsync
            ' The channel's task is returned as it is. There is no Await, so this method neither
            ' waits nor schedules any continuation of its own.
            Return MyBase.Channel.AppPingAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking form, this returns the whole response wrapper rather than the body.
        ''' After awaiting, read AppPingOdpoved. Service and transport errors surface when the task
        ''' is awaited.
        ''' </summary>
        Public Function AppPingAsync(ByVal AppPingDotaz As MelvoVan.CUEPService.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.AppPingResponse)
            ' The wrapper is built on the caller's thread before any task exists. Only the
            ' exchange with the service is represented by the task returned below.
            Dim inValue As MelvoVan.CUEPService.AppPingRequest = New MelvoVan.CUEPService.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            ' Returning the wrapper task keeps this method free of Await. Unwrapping
            ' AppPingOdpoved here would need an Await or a continuation, and the method would then
            ' need a different return type.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).AppPingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for AppPingZEP. Its call path matches the AppPing member: the request
        ''' wrapper goes to Channel, and the reply wrapper or an exception comes back to the caller
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_AppPingZEP(ByVal request As MelvoVan.CUEPService.AppPingZEPRequest) As MelvoVan.CUEPService.AppPingZEPResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.AppPingZEP
            ' The base class does not reopen a client that was already closed or aborted, so a
            ' call made here on such an instance fails instead of reaching the service.
            Return MyBase.Channel.AppPingZEP(request)
        End Function
        
        ''' <summary>
        ''' Takes zprava_zep_dotaz_type rather than the query type of AppPing, but returns the same
        ''' zprava_bez_odpoved_type. The two pings cannot be swapped without changing the argument.
        ''' </summary>
        Public Function AppPingZEP(ByVal AppPingZEPDotaz As MelvoVan.CUEPService.zprava_zep_dotaz_type) As MelvoVan.CUEPService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUEPService.AppPingZEPRequest = New MelvoVan.CUEPService.AppPingZEPRequest()
            ' The ZEP query goes into AppPingZEPDotaz. A request built for AppPing has a different
            ' wrapper type and property, so the two pings never share a wrapper.
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            ' The calling thread waits here until the reply arrives, the send timeout of the
            ' binding runs out, or the call fails.
            Dim retVal As MelvoVan.CUEPService.AppPingZEPResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).AppPingZEP(inValue)
            ' AppPingZEPOdpoved is the only property read from the reply wrapper. Nothing else in
            ' AppPingZEPResponse reaches the caller of this method.
            Return retVal.AppPingZEPOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for AppPingZEP. It does not wait for anything. The returned
        ''' task completes once the reply wrapper has been received, or ends with the exception of
        ''' the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_AppPingZEPAsync(ByVal request As MelvoVan.CUEPService.AppPingZEPRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.AppPingZEPResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.AppPingZEPAsync
            Return MyBase.Channel.AppPingZEPAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in AppPingZEPOdpoved.
        ''' </summary>
        Public Function AppPingZEPAsync(ByVal AppPingZEPDotaz As MelvoVan.CUEPService.zprava_zep_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.AppPingZEPResponse)
            Dim inValue As MelvoVan.CUEPService.AppPingZEPRequest = New MelvoVan.CUEPService.AppPingZEPRequest()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            ' The caller must await the task and then read the body from it. A task that is never
            ' awaited leaves its failure unobserved, and the ping result is never seen.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).AppPingZEPAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for NacistPoukaz. Its request wrapper carries the query in
        ''' NacteniPredpisuDotaz. The channel sends that wrapper and returns the reply wrapper as
        ''' received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistPoukaz(ByVal request As MelvoVan.CUEPService.NacistPoukazRequest) As MelvoVan.CUEPService.NacistPoukazResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistPoukaz
            Return MyBase.Channel.NacistPoukaz(request)
        End Function
        
        ''' <summary>
        ''' nacteni_dokladu_dotaz_type also serves StahnoutPruvodku, NacistVydej, NacistReklamaci,
        ''' NacistInformaceOZrusenemPoukazu and NacistInformaceOZrusenemVydeji. The compiler cannot
        ''' tell which of these a query was built for; the method chosen decides what the service
        ''' reads.
        ''' </summary>
        Public Function NacistPoukaz(ByVal NacteniPredpisuDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As MelvoVan.CUEPService.nacteni_predpisu_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.NacistPoukazRequest = New MelvoVan.CUEPService.NacistPoukazRequest()
            ' For example, a query q built for NacistVydej and passed here lands in
            ' NacteniPredpisuDotaz of a NacistPoukazRequest. This compiles because both methods
            ' take nacteni_dokladu_dotaz_type.
            inValue.NacteniPredpisuDotaz = NacteniPredpisuDotaz
            ' The cast goes through the interface, so the call lands on
            ' CUEPService_CuepWebServiceSoap_NacistPoukaz above. The cast cannot fail, because
            ' this class implements that interface.
            Dim retVal As MelvoVan.CUEPService.NacistPoukazResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistPoukaz(inValue)
            ' The request property is NacteniPredpisuDotaz and the response property
            ' NacteniPredpisuOdpoved, not names built from NacistPoukaz. Both sides of the wrapper
            ' follow that pattern.
            Return retVal.NacteniPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for NacistPoukaz. It returns the channel's task without
        ''' waiting on it and without catching anything.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistPoukazAsync(ByVal request As MelvoVan.CUEPService.NacistPoukazRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistPoukazResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistPoukazAsync
            Return MyBase.Channel.NacistPoukazAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, read NacteniPredpisuOdpoved from the wrapper to get what the blocking
        ''' form returns.
        ''' </summary>
        Public Function NacistPoukazAsync(ByVal NacteniPredpisuDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistPoukazResponse)
            Dim inValue As MelvoVan.CUEPService.NacistPoukazRequest = New MelvoVan.CUEPService.NacistPoukazRequest()
            inValue.NacteniPredpisuDotaz = NacteniPredpisuDotaz
            ' The returned task yields NacistPoukazResponse, not
            ' nacteni_predpisu_epo_odpoved_type. Blocking callers and task callers therefore get
            ' the same body from different places.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistPoukazAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZalozitPoukaz. A caller that already holds a ZalozitPoukazRequest
        ''' can call it directly and keep the full reply wrapper instead of just the body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZalozitPoukaz(ByVal request As MelvoVan.CUEPService.ZalozitPoukazRequest) As MelvoVan.CUEPService.ZalozitPoukazResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZalozitPoukaz
            Return MyBase.Channel.ZalozitPoukaz(request)
        End Function
        
        ''' <summary>
        ''' Returns ulozeni_dokladu_odpoved_type. The same result type comes back from ZmenitPoukaz,
        ''' ZalozitVydej, ZmenitVydej, ZmenitStavPoukazu, ZmenitStavSchvalovaniPoukazu,
        ''' ZmenitUdajePoukazu and ProvestSchvaleni, so result handling can be shared across all
        ''' eight writes.
        ''' </summary>
        Public Function ZalozitPoukaz(ByVal ZalozeniPredpisuDotaz As MelvoVan.CUEPService.zalozeni_predpisu_epo_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZalozitPoukazRequest = New MelvoVan.CUEPService.ZalozitPoukazRequest()
            ' The argument fills ZalozeniPredpisuDotaz, the only property set on the new wrapper
            ' here. Any other property of ZalozitPoukazRequest keeps whatever its constructor
            ' gives it.
            inValue.ZalozeniPredpisuDotaz = ZalozeniPredpisuDotaz
            Dim retVal As MelvoVan.CUEPService.ZalozitPoukazResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZalozitPoukaz(inValue)
            ' The body is read from ZalozeniPredpisuOdpoved. A shared handler for
            ' ulozeni_dokladu_odpoved_type can process it without knowing which write produced it.
            Return retVal.ZalozeniPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZalozitPoukaz. It passes the request wrapper to the
        ''' channel unchanged and returns the channel's task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZalozitPoukazAsync(ByVal request As MelvoVan.CUEPService.ZalozitPoukazRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZalozitPoukazResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZalozitPoukazAsync
            Return MyBase.Channel.ZalozitPoukazAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZalozeniPredpisuOdpoved.
        ''' </summary>
        Public Function ZalozitPoukazAsync(ByVal ZalozeniPredpisuDotaz As MelvoVan.CUEPService.zalozeni_predpisu_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZalozitPoukazResponse)
            Dim inValue As MelvoVan.CUEPService.ZalozitPoukazRequest = New MelvoVan.CUEPService.ZalozitPoukazRequest()
            inValue.ZalozeniPredpisuDotaz = ZalozeniPredpisuDotaz
            ' A service fault is carried by the returned task. If the caller drops the task
            ' without awaiting it, there is no way to learn whether the write succeeded.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZalozitPoukazAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZmenitPoukaz. The request wrapper is sent over Channel, and the
        ''' reply wrapper comes back unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitPoukaz(ByVal request As MelvoVan.CUEPService.ZmenitPoukazRequest) As MelvoVan.CUEPService.ZmenitPoukazResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitPoukaz
            Return MyBase.Channel.ZmenitPoukaz(request)
        End Function
        
        ''' <summary>
        ''' ZmenitPoukaz, ZmenitUdajePoukazu and ZmenitStavPoukazu each take a different request
        ''' type but return the same save result. The right change operation is chosen by the
        ''' request type built, not by the result.
        ''' </summary>
        Public Function ZmenitPoukaz(ByVal ZmenaPredpisuDotaz As MelvoVan.CUEPService.zmena_predpisu_epo_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZmenitPoukazRequest = New MelvoVan.CUEPService.ZmenitPoukazRequest()
            ' The change query goes into ZmenaPredpisuDotaz. This is a different property from the
            ' ZalozeniPredpisuDotaz that the creation call fills, and each sits on its own wrapper
            ' type.
            inValue.ZmenaPredpisuDotaz = ZmenaPredpisuDotaz
            Dim retVal As MelvoVan.CUEPService.ZmenitPoukazResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitPoukaz(inValue)
            ' The shared save result comes from ZmenaPredpisuOdpoved. The handler used for
            ' ZalozitPoukaz applies here too, because both bodies are
            ' ulozeni_dokladu_odpoved_type.
            Return retVal.ZmenaPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZmenitPoukaz. No waiting and no error handling happen
        ''' inside it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitPoukazAsync(ByVal request As MelvoVan.CUEPService.ZmenitPoukazRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitPoukazResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitPoukazAsync
            Return MyBase.Channel.ZmenitPoukazAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZmenaPredpisuOdpoved.
        ''' </summary>
        Public Function ZmenitPoukazAsync(ByVal ZmenaPredpisuDotaz As MelvoVan.CUEPService.zmena_predpisu_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitPoukazResponse)
            Dim inValue As MelvoVan.CUEPService.ZmenitPoukazRequest = New MelvoVan.CUEPService.ZmenitPoukazRequest()
            inValue.ZmenaPredpisuDotaz = ZmenaPredpisuDotaz
            ' Compared with ZmenitPoukaz, this form hands the caller the whole
            ' ZmenitPoukazResponse. Any code shared with the blocking form has to unwrap the
            ' response first.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitPoukazAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZrusitPoukaz. Its request wrapper is ZrusitPoukazRequest, a type
        ''' that neither of the other two cancel operations uses.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitPoukaz(ByVal request As MelvoVan.CUEPService.ZrusitPoukazRequest) As MelvoVan.CUEPService.ZrusitPoukazResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitPoukaz
            Return MyBase.Channel.ZrusitPoukaz(request)
        End Function
        
        ''' <summary>
        ''' Takes zruseni_dokladu_dotaz_type, which only this cancel uses. ZrusitVydej and
        ''' ZrusitReklamaci have request types of their own, yet all three return
        ''' zruseni_dokladu_odpoved_type.
        ''' </summary>
        Public Function ZrusitPoukaz(ByVal ZruseniPredpisuDotaz As MelvoVan.CUEPService.zruseni_dokladu_dotaz_type) As MelvoVan.CUEPService.zruseni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZrusitPoukazRequest = New MelvoVan.CUEPService.ZrusitPoukazRequest()
            ' The property is named ZruseniPredpisuDotaz while the argument type is
            ' zruseni_dokladu_dotaz_type. The property name and the type name do not follow one
            ' pattern here.
            inValue.ZruseniPredpisuDotaz = ZruseniPredpisuDotaz
            ' The calling thread waits here for the cancel reply. Nothing in this method retries
            ' the call if it fails.
            Dim retVal As MelvoVan.CUEPService.ZrusitPoukazResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitPoukaz(inValue)
            ' The body property is ZruseniDokladuOdpoved, the same name on the ZrusitPoukaz,
            ' ZrusitVydej and ZrusitReklamaci responses. It is not named after the request
            ' property.
            Return retVal.ZruseniDokladuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZrusitPoukaz. It returns the channel's task as it is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitPoukazAsync(ByVal request As MelvoVan.CUEPService.ZrusitPoukazRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitPoukazResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitPoukazAsync
            Return MyBase.Channel.ZrusitPoukazAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZruseniDokladuOdpoved, as on the blocking form.
        ''' </summary>
        Public Function ZrusitPoukazAsync(ByVal ZruseniPredpisuDotaz As MelvoVan.CUEPService.zruseni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitPoukazResponse)
            Dim inValue As MelvoVan.CUEPService.ZrusitPoukazRequest = New MelvoVan.CUEPService.ZrusitPoukazRequest()
            inValue.ZruseniPredpisuDotaz = ZruseniPredpisuDotaz
            ' A caller that also uses ZrusitVydejAsync and ZrusitReklamaciAsync gets three
            ' different wrapper types from the tasks, even though the body inside each has the
            ' same type.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitPoukazAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for StahnoutPruvodku. The request wrapper carries the shared read query
        ''' in StazeniPruvodkyDotaz.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_StahnoutPruvodku(ByVal request As MelvoVan.CUEPService.StahnoutPruvodkuRequest) As MelvoVan.CUEPService.StahnoutPruvodkuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.StahnoutPruvodku
            Return MyBase.Channel.StahnoutPruvodku(request)
        End Function
        
        ''' <summary>
        ''' Takes the shared read query rather than a download-specific type. It returns
        ''' stazeni_souboru_odpoved_type, which StahnoutVydeje also returns, although that call is
        ''' driven by a batch query.
        ''' </summary>
        Public Function StahnoutPruvodku(ByVal StazeniPruvodkyDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As MelvoVan.CUEPService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUEPService.StahnoutPruvodkuRequest = New MelvoVan.CUEPService.StahnoutPruvodkuRequest()
            ' For example, the nacteni_dokladu_dotaz_type object used with NacistPoukaz can also
            ' be passed here. It is placed in StazeniPruvodkyDotaz and sent in a
            ' StahnoutPruvodkuRequest.
            inValue.StazeniPruvodkyDotaz = StazeniPruvodkyDotaz
            ' The calling thread waits here until the reply wrapper has been received or the call
            ' fails. A reply larger than the binding's receive limit ends in an exception instead
            ' of a value.
            Dim retVal As MelvoVan.CUEPService.StahnoutPruvodkuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).StahnoutPruvodku(inValue)
            ' StazeniPruvodkyOdpoved is of type stazeni_souboru_odpoved_type. A handler written
            ' for StahnoutVydeje results therefore also accepts this value.
            Return retVal.StazeniPruvodkyOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for StahnoutPruvodku. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_StahnoutPruvodkuAsync(ByVal request As MelvoVan.CUEPService.StahnoutPruvodkuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.StahnoutPruvodkuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.StahnoutPruvodkuAsync
            Return MyBase.Channel.StahnoutPruvodkuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in StazeniPruvodkyOdpoved.
        ''' </summary>
        Public Function StahnoutPruvodkuAsync(ByVal StazeniPruvodkyDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.StahnoutPruvodkuResponse)
            Dim inValue As MelvoVan.CUEPService.StahnoutPruvodkuRequest = New MelvoVan.CUEPService.StahnoutPruvodkuRequest()
            inValue.StazeniPruvodkyDotaz = StazeniPruvodkyDotaz
            ' The task yields StahnoutPruvodkuResponse. To share code with StahnoutVydejeAsync,
            ' unwrap each response first: the two wrapper types differ while their bodies have the
            ' same type.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).StahnoutPruvodkuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for NacistVydej. It sends NacistVydejRequest over Channel and returns
        ''' NacistVydejResponse unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistVydej(ByVal request As MelvoVan.CUEPService.NacistVydejRequest) As MelvoVan.CUEPService.NacistVydejResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistVydej
            Return MyBase.Channel.NacistVydej(request)
        End Function
        
        ''' <summary>
        ''' Uses the same read query as NacistPoukaz but returns nacteni_vydeje_epo_odpoved_type.
        ''' The result types differ even though the argument types do not.
        ''' </summary>
        Public Function NacistVydej(ByVal NacteniVydejeDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As MelvoVan.CUEPService.nacteni_vydeje_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.NacistVydejRequest = New MelvoVan.CUEPService.NacistVydejRequest()
            ' The shared read query lands in NacteniVydejeDotaz. At the client, which operation is
            ' invoked depends only on the method called, not on anything inside the query object.
            inValue.NacteniVydejeDotaz = NacteniVydejeDotaz
            Dim retVal As MelvoVan.CUEPService.NacistVydejResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistVydej(inValue)
            ' The body is read from NacteniVydejeOdpoved, whose name matches NacteniVydejeDotaz.
            ' The request and response properties of this call pair up by name.
            Return retVal.NacteniVydejeOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for NacistVydej. No exception is caught here, and nothing
        ''' runs after the channel call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistVydejAsync(ByVal request As MelvoVan.CUEPService.NacistVydejRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistVydejResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistVydejAsync
            Return MyBase.Channel.NacistVydejAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in NacteniVydejeOdpoved.
        ''' </summary>
        Public Function NacistVydejAsync(ByVal NacteniVydejeDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistVydejResponse)
            Dim inValue As MelvoVan.CUEPService.NacistVydejRequest = New MelvoVan.CUEPService.NacistVydejRequest()
            inValue.NacteniVydejeDotaz = NacteniVydejeDotaz
            ' The cast reaches the hidden async member. This method and NacistVydej therefore send
            ' identical NacistVydejRequest wrappers and differ only in how the reply is handed
            ' back.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistVydejAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZalozitVydej. Like the other interface members, it reads Channel
        ''' anew on each call instead of keeping the channel in a field.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZalozitVydej(ByVal request As MelvoVan.CUEPService.ZalozitVydejRequest) As MelvoVan.CUEPService.ZalozitVydejResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZalozitVydej
            Return MyBase.Channel.ZalozitVydej(request)
        End Function
        
        ''' <summary>
        ''' Returns the shared save result, the same as ZalozitPoukaz, though it takes
        ''' zalozeni_vydeje_epo_dotaz_type.
        ''' </summary>
        Public Function ZalozitVydej(ByVal ZalozeniVydejeDotaz As MelvoVan.CUEPService.zalozeni_vydeje_epo_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZalozitVydejRequest = New MelvoVan.CUEPService.ZalozitVydejRequest()
            ' The query goes into ZalozeniVydejeDotaz, not the ZalozeniPredpisuDotaz used by
            ' ZalozitPoukaz, because each operation has its own request wrapper.
            inValue.ZalozeniVydejeDotaz = ZalozeniVydejeDotaz
            Dim retVal As MelvoVan.CUEPService.ZalozitVydejResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZalozitVydej(inValue)
            ' ZalozeniVydejeOdpoved is ulozeni_dokladu_odpoved_type, the same body type that
            ' ZalozitPoukaz returns. Code that receives only the body cannot tell which creation
            ' call produced it.
            Return retVal.ZalozeniVydejeOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZalozitVydej. It returns the channel's task without
        ''' awaiting it, so any timeout comes from the binding and not from this class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZalozitVydejAsync(ByVal request As MelvoVan.CUEPService.ZalozitVydejRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZalozitVydejResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZalozitVydejAsync
            Return MyBase.Channel.ZalozitVydejAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZalozeniVydejeOdpoved.
        ''' </summary>
        Public Function ZalozitVydejAsync(ByVal ZalozeniVydejeDotaz As MelvoVan.CUEPService.zalozeni_vydeje_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZalozitVydejResponse)
            Dim inValue As MelvoVan.CUEPService.ZalozitVydejRequest = New MelvoVan.CUEPService.ZalozitVydejRequest()
            inValue.ZalozeniVydejeDotaz = ZalozeniVydejeDotaz
            ' No CancellationToken is accepted, so a caller cannot cancel the exchange through
            ' this method. Abandoning the task does not stop the request.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZalozitVydejAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZmenitVydej. It is the counterpart of the ZmenitPoukaz member, with
        ''' a different pair of wrapper types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitVydej(ByVal request As MelvoVan.CUEPService.ZmenitVydejRequest) As MelvoVan.CUEPService.ZmenitVydejResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitVydej
            Return MyBase.Channel.ZmenitVydej(request)
        End Function
        
        ''' <summary>
        ''' Takes zmena_vydeje_epo_dotaz_type, which cannot be passed to ZmenitPoukaz. The result is
        ''' the shared save type.
        ''' </summary>
        Public Function ZmenitVydej(ByVal ZmenaVydejeDotaz As MelvoVan.CUEPService.zmena_vydeje_epo_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZmenitVydejRequest = New MelvoVan.CUEPService.ZmenitVydejRequest()
            ' ZmenaVydejeDotaz receives the query. In ZmenitPoukaz, ZmenaPredpisuDotaz plays the
            ' same role, so a wrapper of one operation cannot stand in for the other.
            inValue.ZmenaVydejeDotaz = ZmenaVydejeDotaz
            Dim retVal As MelvoVan.CUEPService.ZmenitVydejResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitVydej(inValue)
            ' The shared save result is returned from ZmenaVydejeOdpoved. The blocking caller sees
            ' the same type as from any of the other seven writes that return it.
            Return retVal.ZmenaVydejeOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZmenitVydej. It returns the channel's task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitVydejAsync(ByVal request As MelvoVan.CUEPService.ZmenitVydejRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitVydejResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitVydejAsync
            Return MyBase.Channel.ZmenitVydejAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZmenaVydejeOdpoved.
        ''' </summary>
        Public Function ZmenitVydejAsync(ByVal ZmenaVydejeDotaz As MelvoVan.CUEPService.zmena_vydeje_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitVydejResponse)
            Dim inValue As MelvoVan.CUEPService.ZmenitVydejRequest = New MelvoVan.CUEPService.ZmenitVydejRequest()
            inValue.ZmenaVydejeDotaz = ZmenaVydejeDotaz
            ' Awaiting the task yields ZmenitVydejResponse. Reading Result on it instead blocks
            ' the calling thread, just as ZmenitVydej does.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitVydejAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZrusitVydej. It sends a ZrusitVydejRequest wrapper over Channel and
        ''' returns the reply wrapper as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitVydej(ByVal request As MelvoVan.CUEPService.ZrusitVydejRequest) As MelvoVan.CUEPService.ZrusitVydejResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitVydej
            Return MyBase.Channel.ZrusitVydej(request)
        End Function
        
        ''' <summary>
        ''' Takes zruseni_vydeje_epo_dotaz_type, not the cancel type of ZrusitPoukaz. The response
        ''' still exposes its body as ZruseniDokladuOdpoved.
        ''' </summary>
        Public Function ZrusitVydej(ByVal ZruseniVydejeDotaz As MelvoVan.CUEPService.zruseni_vydeje_epo_dotaz_type) As MelvoVan.CUEPService.zruseni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZrusitVydejRequest = New MelvoVan.CUEPService.ZrusitVydejRequest()
            ' The cancel query is placed in ZruseniVydejeDotaz of a wrapper made for this call
            ' alone. The wrapper is not reused between calls.
            inValue.ZruseniVydejeDotaz = ZruseniVydejeDotaz
            ' The calling thread is held until the reply wrapper comes back. ZrusitVydejAsync
            ' leaves the thread free during that wait.
            Dim retVal As MelvoVan.CUEPService.ZrusitVydejResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitVydej(inValue)
            ' The property name matches the one read in ZrusitPoukaz and ZrusitReklamaci, not the
            ' request property ZruseniVydejeDotaz.
            Return retVal.ZruseniDokladuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZrusitVydej. It returns the channel's task without
        ''' waiting on it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitVydejAsync(ByVal request As MelvoVan.CUEPService.ZrusitVydejRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitVydejResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitVydejAsync
            Return MyBase.Channel.ZrusitVydejAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZruseniDokladuOdpoved.
        ''' </summary>
        Public Function ZrusitVydejAsync(ByVal ZruseniVydejeDotaz As MelvoVan.CUEPService.zruseni_vydeje_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitVydejResponse)
            Dim inValue As MelvoVan.CUEPService.ZrusitVydejRequest = New MelvoVan.CUEPService.ZrusitVydejRequest()
            inValue.ZruseniVydejeDotaz = ZruseniVydejeDotaz
            ' The task carries ZrusitVydejResponse. After awaiting, the three cancel responses can
            ' go to one handler, because each exposes a body of the same type under the same
            ' property name.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitVydejAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZalozitReklamaci. The wrapper pair ZalozitReklamaciRequest and
        ''' ZalozitReklamaciResponse belongs to this operation only.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZalozitReklamaci(ByVal request As MelvoVan.CUEPService.ZalozitReklamaciRequest) As MelvoVan.CUEPService.ZalozitReklamaciResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZalozitReklamaci
            Return MyBase.Channel.ZalozitReklamaci(request)
        End Function
        
        ''' <summary>
        ''' Returns ulozeni_reklamace_epo_odpoved_type rather than the save result shared by voucher
        ''' and dispensing writes, so that shared result handling does not apply here.
        ''' </summary>
        Public Function ZalozitReklamaci(ByVal ZalozeniReklamaceDotaz As MelvoVan.CUEPService.zalozeni_reklamace_epo_dotaz_type) As MelvoVan.CUEPService.ulozeni_reklamace_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZalozitReklamaciRequest = New MelvoVan.CUEPService.ZalozitReklamaciRequest()
            ' ZalozeniReklamaceDotaz receives the query. The property follows the same
            ' Zalozeni...Dotaz naming as the other two creation calls.
            inValue.ZalozeniReklamaceDotaz = ZalozeniReklamaceDotaz
            Dim retVal As MelvoVan.CUEPService.ZalozitReklamaciResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZalozitReklamaci(inValue)
            ' The body is read from ZalozeniReklamaceOdpoved, which is named to match the
            ' ZalozeniReklamaceDotaz property set above.
            Return retVal.ZalozeniReklamaceOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZalozitReklamaci. It has no Await and no catch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZalozitReklamaciAsync(ByVal request As MelvoVan.CUEPService.ZalozitReklamaciRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZalozitReklamaciResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZalozitReklamaciAsync
            Return MyBase.Channel.ZalozitReklamaciAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZalozeniReklamaceOdpoved.
        ''' </summary>
        Public Function ZalozitReklamaciAsync(ByVal ZalozeniReklamaceDotaz As MelvoVan.CUEPService.zalozeni_reklamace_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZalozitReklamaciResponse)
            Dim inValue As MelvoVan.CUEPService.ZalozitReklamaciRequest = New MelvoVan.CUEPService.ZalozitReklamaciRequest()
            inValue.ZalozeniReklamaceDotaz = ZalozeniReklamaceDotaz
            ' Like the other task-based wrappers, this one returns before the request has been
            ' answered. The outcome of the save is known only once the task completes.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZalozitReklamaciAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for NacistReklamaci. The request wrapper goes over Channel, and the
        ''' reply wrapper comes back as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistReklamaci(ByVal request As MelvoVan.CUEPService.NacistReklamaciRequest) As MelvoVan.CUEPService.NacistReklamaciResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistReklamaci
            Return MyBase.Channel.NacistReklamaci(request)
        End Function
        
        ''' <summary>
        ''' Uses the shared read query and returns nacteni_reklamace_epo_odpoved_type.
        ''' </summary>
        Public Function NacistReklamaci(ByVal NacteniReklamaceDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As MelvoVan.CUEPService.nacteni_reklamace_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.NacistReklamaciRequest = New MelvoVan.CUEPService.NacistReklamaciRequest()
            ' The query goes into NacteniReklamaceDotaz. For example, one
            ' nacteni_dokladu_dotaz_type object can be passed to NacistPoukaz, NacistVydej and
            ' this method in turn, and each call sends it in a different wrapper.
            inValue.NacteniReklamaceDotaz = NacteniReklamaceDotaz
            Dim retVal As MelvoVan.CUEPService.NacistReklamaciResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistReklamaci(inValue)
            ' NacteniReklamaceOdpoved is the only part of the reply that the caller of this method
            ' sees.
            Return retVal.NacteniReklamaceOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for NacistReklamaci. It returns the channel's task directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistReklamaciAsync(ByVal request As MelvoVan.CUEPService.NacistReklamaciRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistReklamaciResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistReklamaciAsync
            Return MyBase.Channel.NacistReklamaciAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in NacteniReklamaceOdpoved.
        ''' </summary>
        Public Function NacistReklamaciAsync(ByVal NacteniReklamaceDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistReklamaciResponse)
            Dim inValue As MelvoVan.CUEPService.NacistReklamaciRequest = New MelvoVan.CUEPService.NacistReklamaciRequest()
            inValue.NacteniReklamaceDotaz = NacteniReklamaceDotaz
            ' Each call builds its own request wrapper, so the same query object can be passed to
            ' several of the read calls without one call's wrapper affecting another.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistReklamaciAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZrusitReklamaci, the third cancel operation, with its own pair of
        ''' wrapper types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitReklamaci(ByVal request As MelvoVan.CUEPService.ZrusitReklamaciRequest) As MelvoVan.CUEPService.ZrusitReklamaciResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitReklamaci
            Return MyBase.Channel.ZrusitReklamaci(request)
        End Function
        
        ''' <summary>
        ''' Takes zruseni_reklamace_epo_dotaz_type and returns the cancel result shared with
        ''' ZrusitPoukaz and ZrusitVydej.
        ''' </summary>
        Public Function ZrusitReklamaci(ByVal ZruseniReklamaceDotaz As MelvoVan.CUEPService.zruseni_reklamace_epo_dotaz_type) As MelvoVan.CUEPService.zruseni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZrusitReklamaciRequest = New MelvoVan.CUEPService.ZrusitReklamaciRequest()
            ' ZruseniReklamaceDotaz is the only property set on the new wrapper before it is sent.
            inValue.ZruseniReklamaceDotaz = ZruseniReklamaceDotaz
            ' The calling thread is held until the reply arrives. This method has no retry and no
            ' fallback.
            Dim retVal As MelvoVan.CUEPService.ZrusitReklamaciResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitReklamaci(inValue)
            ' Same property name as on the other two cancel responses.
            Return retVal.ZruseniDokladuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZrusitReklamaci. The channel's task is passed back
        ''' untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitReklamaciAsync(ByVal request As MelvoVan.CUEPService.ZrusitReklamaciRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitReklamaciResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitReklamaciAsync
            Return MyBase.Channel.ZrusitReklamaciAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZruseniDokladuOdpoved.
        ''' </summary>
        Public Function ZrusitReklamaciAsync(ByVal ZruseniReklamaceDotaz As MelvoVan.CUEPService.zruseni_reklamace_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitReklamaciResponse)
            Dim inValue As MelvoVan.CUEPService.ZrusitReklamaciRequest = New MelvoVan.CUEPService.ZrusitReklamaciRequest()
            inValue.ZruseniReklamaceDotaz = ZruseniReklamaceDotaz
            ' This method never awaits, so it adds no ConfigureAwait. Where the caller's code
            ' resumes after the task completes depends only on the caller's own await.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitReklamaciAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for NacistInformaceOZrusenemPoukazu. The channel sends the request
        ''' wrapper and returns NacistInformaceOZrusenemPoukazuResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistInformaceOZrusenemPoukazu(ByVal request As MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuRequest) As MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistInformaceOZrusenemPoukazu
            Return MyBase.Channel.NacistInformaceOZrusenemPoukazu(request)
        End Function
        
        ''' <summary>
        ''' This call and NacistInformaceOZrusenemVydeji take the same query type and return the
        ''' same nacteni_informace_o_zrusenem_dokladu_odpoved_type. Only the operation called
        ''' decides whether a voucher or a dispensing is looked up.
        ''' </summary>
        Public Function NacistInformaceOZrusenemPoukazu(ByVal NacteniInformaceOZrusenemPoukazuDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As MelvoVan.CUEPService.nacteni_informace_o_zrusenem_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuRequest = New MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuRequest()
            ' The read query is placed in NacteniInformaceOZrusenemPoukazuDotaz. For example,
            ' passing a query built for NacistPoukaz compiles, and that same query is then sent in
            ' this operation's wrapper.
            inValue.NacteniInformaceOZrusenemPoukazuDotaz = NacteniInformaceOZrusenemPoukazuDotaz
            Dim retVal As MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistInformaceOZrusenemPoukazu(inValue)
            ' The body comes from NacteniInformaceOZrusenemPoukazuOdpoved, a property name that
            ' only this response wrapper has.
            Return retVal.NacteniInformaceOZrusenemPoukazuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for NacistInformaceOZrusenemPoukazu. It is returned without
        ''' awaiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistInformaceOZrusenemPoukazuAsync(ByVal request As MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistInformaceOZrusenemPoukazuAsync
            Return MyBase.Channel.NacistInformaceOZrusenemPoukazuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in NacteniInformaceOZrusenemPoukazuOdpoved.
        ''' </summary>
        Public Function NacistInformaceOZrusenemPoukazuAsync(ByVal NacteniInformaceOZrusenemPoukazuDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuResponse)
            Dim inValue As MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuRequest = New MelvoVan.CUEPService.NacistInformaceOZrusenemPoukazuRequest()
            inValue.NacteniInformaceOZrusenemPoukazuDotaz = NacteniInformaceOZrusenemPoukazuDotaz
            ' The cast reaches the hidden async member, so both forms send the same wrapper type.
            ' They differ only in whether the thread waits and in what is handed back.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistInformaceOZrusenemPoukazuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for NacistInformaceOZrusenemVydeji. It is built like the Poukazu
        ''' counterpart, but with its own pair of wrapper types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistInformaceOZrusenemVydeji(ByVal request As MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiRequest) As MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistInformaceOZrusenemVydeji
            Return MyBase.Channel.NacistInformaceOZrusenemVydeji(request)
        End Function
        
        ''' <summary>
        ''' Identical in signature to NacistInformaceOZrusenemPoukazu, so the compiler cannot catch
        ''' swapping the two.
        ''' </summary>
        Public Function NacistInformaceOZrusenemVydeji(ByVal NacteniInformaceOZrusenemVydejiDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As MelvoVan.CUEPService.nacteni_informace_o_zrusenem_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiRequest = New MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiRequest()
            ' The query goes into NacteniInformaceOZrusenemVydejiDotaz. For example, the same
            ' query object passed first to NacistInformaceOZrusenemPoukazu and then here is sent
            ' in two different wrappers, one per operation.
            inValue.NacteniInformaceOZrusenemVydejiDotaz = NacteniInformaceOZrusenemVydejiDotaz
            Dim retVal As MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistInformaceOZrusenemVydeji(inValue)
            ' The body is read from NacteniInformaceOZrusenemVydejiOdpoved. The wrapper types
            ' differ from those of the Poukazu call, while the body types are the same.
            Return retVal.NacteniInformaceOZrusenemVydejiOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for NacistInformaceOZrusenemVydeji. It returns the channel's
        ''' task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistInformaceOZrusenemVydejiAsync(ByVal request As MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistInformaceOZrusenemVydejiAsync
            Return MyBase.Channel.NacistInformaceOZrusenemVydejiAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in NacteniInformaceOZrusenemVydejiOdpoved.
        ''' </summary>
        Public Function NacistInformaceOZrusenemVydejiAsync(ByVal NacteniInformaceOZrusenemVydejiDotaz As MelvoVan.CUEPService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiResponse)
            Dim inValue As MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiRequest = New MelvoVan.CUEPService.NacistInformaceOZrusenemVydejiRequest()
            inValue.NacteniInformaceOZrusenemVydejiDotaz = NacteniInformaceOZrusenemVydejiDotaz
            ' The argument and body types match NacistInformaceOZrusenemPoukazuAsync. A mix-up
            ' between the two therefore shows only in which response wrapper type the task yields.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistInformaceOZrusenemVydejiAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZmenitStavPoukazu. The ZmenitStavPoukazuRequest wrapper is sent to
        ''' the channel as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitStavPoukazu(ByVal request As MelvoVan.CUEPService.ZmenitStavPoukazuRequest) As MelvoVan.CUEPService.ZmenitStavPoukazuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitStavPoukazu
            Return MyBase.Channel.ZmenitStavPoukazu(request)
        End Function
        
        ''' <summary>
        ''' Takes zmena_stavu_predpisu_dotaz_type and returns the shared save result. The request
        ''' type differs from the one for the approval state change.
        ''' </summary>
        Public Function ZmenitStavPoukazu(ByVal ZmenaStavuPredpisuDotaz As MelvoVan.CUEPService.zmena_stavu_predpisu_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZmenitStavPoukazuRequest = New MelvoVan.CUEPService.ZmenitStavPoukazuRequest()
            ' The state-change query is placed in ZmenaStavuPredpisuDotaz. The response property
            ' read below mirrors this name.
            inValue.ZmenaStavuPredpisuDotaz = ZmenaStavuPredpisuDotaz
            ' The calling thread waits here for the reply, for as long as the binding allows the
            ' exchange to take.
            Dim retVal As MelvoVan.CUEPService.ZmenitStavPoukazuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitStavPoukazu(inValue)
            ' The body property is ZmenaStavuPredpisuOdpoved, not a name built from
            ' ZmenitStavPoukazu.
            Return retVal.ZmenaStavuPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZmenitStavPoukazu. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitStavPoukazuAsync(ByVal request As MelvoVan.CUEPService.ZmenitStavPoukazuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitStavPoukazuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitStavPoukazuAsync
            Return MyBase.Channel.ZmenitStavPoukazuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZmenaStavuPredpisuOdpoved.
        ''' </summary>
        Public Function ZmenitStavPoukazuAsync(ByVal ZmenaStavuPredpisuDotaz As MelvoVan.CUEPService.zmena_stavu_predpisu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitStavPoukazuResponse)
            Dim inValue As MelvoVan.CUEPService.ZmenitStavPoukazuRequest = New MelvoVan.CUEPService.ZmenitStavPoukazuRequest()
            inValue.ZmenaStavuPredpisuDotaz = ZmenaStavuPredpisuDotaz
            ' Code shared with ZmenitPoukazAsync or ZmenitUdajePoukazuAsync has to unwrap each
            ' response first. The wrapper types differ, while the bodies share
            ' ulozeni_dokladu_odpoved_type.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitStavPoukazuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZmenitStavSchvalovaniPoukazu, with its own pair of wrapper types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitStavSchvalovaniPoukazu(ByVal request As MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuRequest) As MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitStavSchvalovaniPoukazu
            Return MyBase.Channel.ZmenitStavSchvalovaniPoukazu(request)
        End Function
        
        ''' <summary>
        ''' Takes zmena_stavu_schvalovani_predpisu_dotaz_type. ProvestSchvaleni takes
        ''' provedeni_schvaleni_predpisu_dotaz_type, and both return the shared save result.
        ''' </summary>
        Public Function ZmenitStavSchvalovaniPoukazu(ByVal ZmenaStavuSchvalovaniPredpisuDotaz As MelvoVan.CUEPService.zmena_stavu_schvalovani_predpisu_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuRequest = New MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuRequest()
            ' ZmenaStavuSchvalovaniPredpisuDotaz receives the query. ProvestSchvaleni fills a
            ' different property, ProvedeniSchvaleniPredpisuDotaz, on its own wrapper.
            inValue.ZmenaStavuSchvalovaniPredpisuDotaz = ZmenaStavuSchvalovaniPredpisuDotaz
            Dim retVal As MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitStavSchvalovaniPoukazu(inValue)
            ' The body from ZmenaStavuSchvalovaniPredpisuOdpoved is the shared save result, so the
            ' same result handling covers this call and ProvestSchvaleni.
            Return retVal.ZmenaStavuSchvalovaniPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZmenitStavSchvalovaniPoukazu. It returns the channel's
        ''' task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitStavSchvalovaniPoukazuAsync(ByVal request As MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitStavSchvalovaniPoukazuAsync
            Return MyBase.Channel.ZmenitStavSchvalovaniPoukazuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZmenaStavuSchvalovaniPredpisuOdpoved.
        ''' </summary>
        Public Function ZmenitStavSchvalovaniPoukazuAsync(ByVal ZmenaStavuSchvalovaniPredpisuDotaz As MelvoVan.CUEPService.zmena_stavu_schvalovani_predpisu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuResponse)
            Dim inValue As MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuRequest = New MelvoVan.CUEPService.ZmenitStavSchvalovaniPoukazuRequest()
            inValue.ZmenaStavuSchvalovaniPredpisuDotaz = ZmenaStavuSchvalovaniPredpisuDotaz
            ' No argument check runs before the task is created. A Nothing query is sent like any
            ' other.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitStavSchvalovaniPoukazuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZmenitUdajePoukazu. It sends ZmenitUdajePoukazuRequest and returns
        ''' the reply wrapper as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitUdajePoukazu(ByVal request As MelvoVan.CUEPService.ZmenitUdajePoukazuRequest) As MelvoVan.CUEPService.ZmenitUdajePoukazuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitUdajePoukazu
            Return MyBase.Channel.ZmenitUdajePoukazu(request)
        End Function
        
        ''' <summary>
        ''' Takes zmena_udaju_poukazu_dotaz_type, separate from the request types of ZmenitPoukaz
        ''' and ZmenitStavPoukazu. It returns the same save result.
        ''' </summary>
        Public Function ZmenitUdajePoukazu(ByVal ZmenaUdajuPoukazuDotaz As MelvoVan.CUEPService.zmena_udaju_poukazu_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZmenitUdajePoukazuRequest = New MelvoVan.CUEPService.ZmenitUdajePoukazuRequest()
            ' ZmenaUdajuPoukazuDotaz is set from the argument. This property name contains
            ' Poukazu, where ZmenitPoukaz and ZmenitStavPoukazu use Predpisu in their property
            ' names.
            inValue.ZmenaUdajuPoukazuDotaz = ZmenaUdajuPoukazuDotaz
            Dim retVal As MelvoVan.CUEPService.ZmenitUdajePoukazuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitUdajePoukazu(inValue)
            ' ZmenaUdajuPoukazuOdpoved carries the shared save result, so it can go to the same
            ' handler as the other writes.
            Return retVal.ZmenaUdajuPoukazuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZmenitUdajePoukazu. It has no Await and no catch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZmenitUdajePoukazuAsync(ByVal request As MelvoVan.CUEPService.ZmenitUdajePoukazuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitUdajePoukazuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZmenitUdajePoukazuAsync
            Return MyBase.Channel.ZmenitUdajePoukazuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZmenaUdajuPoukazuOdpoved.
        ''' </summary>
        Public Function ZmenitUdajePoukazuAsync(ByVal ZmenaUdajuPoukazuDotaz As MelvoVan.CUEPService.zmena_udaju_poukazu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZmenitUdajePoukazuResponse)
            Dim inValue As MelvoVan.CUEPService.ZmenitUdajePoukazuRequest = New MelvoVan.CUEPService.ZmenitUdajePoukazuRequest()
            inValue.ZmenaUdajuPoukazuDotaz = ZmenaUdajuPoukazuDotaz
            ' The task is returned before any reply exists. The save result can be checked only
            ' after the task completes.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZmenitUdajePoukazuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for SeznamPredpisuDleDokladuPoukaz. It passes the request wrapper
        ''' straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPredpisuDleDokladuPoukaz(ByVal request As MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazRequest) As MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPredpisuDleDokladuPoukaz
            Return MyBase.Channel.SeznamPredpisuDleDokladuPoukaz(request)
        End Function
        
        ''' <summary>
        ''' Request and response types are used by this operation only.
        ''' </summary>
        Public Function SeznamPredpisuDleDokladuPoukaz(ByVal SeznamPredpisuDleDokladuDotaz As MelvoVan.CUEPService.seznam_predpisu_dle_dokladu_dotaz_type) As MelvoVan.CUEPService.seznam_predpisu_dle_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazRequest = New MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazRequest()
            ' The query fills SeznamPredpisuDleDokladuDotaz, a name without the Poukaz ending that
            ' the operation name has.
            inValue.SeznamPredpisuDleDokladuDotaz = SeznamPredpisuDleDokladuDotaz
            Dim retVal As MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPredpisuDleDokladuPoukaz(inValue)
            ' The response property mirrors the request property name, and it also drops the
            ' Poukaz ending of the operation name.
            Return retVal.SeznamPredpisuDleDokladuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for SeznamPredpisuDleDokladuPoukaz. It returns the channel's
        ''' task unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPredpisuDleDokladuPoukazAsync(ByVal request As MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPredpisuDleDokladuPoukazAsync
            Return MyBase.Channel.SeznamPredpisuDleDokladuPoukazAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in SeznamPredpisuDleDokladuOdpoved.
        ''' </summary>
        Public Function SeznamPredpisuDleDokladuPoukazAsync(ByVal SeznamPredpisuDleDokladuDotaz As MelvoVan.CUEPService.seznam_predpisu_dle_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazResponse)
            Dim inValue As MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazRequest = New MelvoVan.CUEPService.SeznamPredpisuDleDokladuPoukazRequest()
            inValue.SeznamPredpisuDleDokladuDotaz = SeznamPredpisuDleDokladuDotaz
            ' The returned task is already started. The caller does not need to start it, only to
            ' await it.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPredpisuDleDokladuPoukazAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for PripravitVydeje, the first of the three batch operations that take
        ''' davka_dokladu_dotaz_type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_PripravitVydeje(ByVal request As MelvoVan.CUEPService.PripravitVydejeRequest) As MelvoVan.CUEPService.PripravitVydejeResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.PripravitVydeje
            Return MyBase.Channel.PripravitVydeje(request)
        End Function
        
        ''' <summary>
        ''' PripravitVydeje, StahnoutVydeje and PrevzitVydeje all take davka_dokladu_dotaz_type, so
        ''' one query object fits any of the three. This call and PrevzitVydeje return only the
        ''' generic zprava_bez_odpoved_type, while StahnoutVydeje returns
        ''' stazeni_souboru_odpoved_type.
        ''' </summary>
        Public Function PripravitVydeje(ByVal PripravaVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type) As MelvoVan.CUEPService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUEPService.PripravitVydejeRequest = New MelvoVan.CUEPService.PripravitVydejeRequest()
            ' PripravaVydejuDotaz receives the batch query. For example, passing one query q to
            ' PripravitVydeje(q), StahnoutVydeje(q) and PrevzitVydeje(q) places it in
            ' PripravaVydejuDotaz, StazeniVydejuDotaz and PrevzetiVydejuDotaz respectively.
            inValue.PripravaVydejuDotaz = PripravaVydejuDotaz
            Dim retVal As MelvoVan.CUEPService.PripravitVydejeResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).PripravitVydeje(inValue)
            ' PripravaVydejuOdpoved is of type zprava_bez_odpoved_type, the same body type that
            ' the two pings return.
            Return retVal.PripravaVydejuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for PripravitVydeje. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_PripravitVydejeAsync(ByVal request As MelvoVan.CUEPService.PripravitVydejeRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.PripravitVydejeResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.PripravitVydejeAsync
            Return MyBase.Channel.PripravitVydejeAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in PripravaVydejuOdpoved.
        ''' </summary>
        Public Function PripravitVydejeAsync(ByVal PripravaVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.PripravitVydejeResponse)
            Dim inValue As MelvoVan.CUEPService.PripravitVydejeRequest = New MelvoVan.CUEPService.PripravitVydejeRequest()
            inValue.PripravaVydejuDotaz = PripravaVydejuDotaz
            ' This method does not order itself against StahnoutVydejeAsync or PrevzitVydejeAsync.
            ' If one batch call must finish before the next, the caller has to await each task
            ' before starting the next one.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).PripravitVydejeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for StahnoutVydeje, the batch operation whose reply body is
        ''' stazeni_souboru_odpoved_type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_StahnoutVydeje(ByVal request As MelvoVan.CUEPService.StahnoutVydejeRequest) As MelvoVan.CUEPService.StahnoutVydejeResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.StahnoutVydeje
            Return MyBase.Channel.StahnoutVydeje(request)
        End Function
        
        ''' <summary>
        ''' Same batch query type as PripravitVydeje and PrevzitVydeje, but the result is the
        ''' download type also returned by StahnoutPruvodku.
        ''' </summary>
        Public Function StahnoutVydeje(ByVal StazeniVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type) As MelvoVan.CUEPService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUEPService.StahnoutVydejeRequest = New MelvoVan.CUEPService.StahnoutVydejeRequest()
            ' StazeniVydejuDotaz receives the batch query. Objects of the same type fill
            ' PripravaVydejuDotaz and PrevzetiVydejuDotaz in the other two batch calls.
            inValue.StazeniVydejuDotaz = StazeniVydejuDotaz
            ' The calling thread waits until the reply wrapper is received. The size of that reply
            ' counts against the binding's receive limit.
            Dim retVal As MelvoVan.CUEPService.StahnoutVydejeResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).StahnoutVydeje(inValue)
            ' The body from StazeniVydejuOdpoved shares its type with the result of
            ' StahnoutPruvodku, so one routine can process either download.
            Return retVal.StazeniVydejuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for StahnoutVydeje. It returns the channel's task as it is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_StahnoutVydejeAsync(ByVal request As MelvoVan.CUEPService.StahnoutVydejeRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.StahnoutVydejeResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.StahnoutVydejeAsync
            Return MyBase.Channel.StahnoutVydejeAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in StazeniVydejuOdpoved.
        ''' </summary>
        Public Function StahnoutVydejeAsync(ByVal StazeniVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.StahnoutVydejeResponse)
            Dim inValue As MelvoVan.CUEPService.StahnoutVydejeRequest = New MelvoVan.CUEPService.StahnoutVydejeRequest()
            inValue.StazeniVydejuDotaz = StazeniVydejuDotaz
            ' The task yields StahnoutVydejeResponse. Nothing here limits how long the caller may
            ' wait, beyond the binding's own timeouts.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).StahnoutVydejeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for PrevzitVydeje, the third of the batch operations.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_PrevzitVydeje(ByVal request As MelvoVan.CUEPService.PrevzitVydejeRequest) As MelvoVan.CUEPService.PrevzitVydejeResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.PrevzitVydeje
            Return MyBase.Channel.PrevzitVydeje(request)
        End Function
        
        ''' <summary>
        ''' Same argument and result types as PripravitVydeje. The compiler does not separate the
        ''' two, so the method name alone decides the action.
        ''' </summary>
        Public Function PrevzitVydeje(ByVal PrevzetiVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type) As MelvoVan.CUEPService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUEPService.PrevzitVydejeRequest = New MelvoVan.CUEPService.PrevzitVydejeRequest()
            ' The batch query lands in PrevzetiVydejuDotaz of a new PrevzitVydejeRequest.
            inValue.PrevzetiVydejuDotaz = PrevzetiVydejuDotaz
            Dim retVal As MelvoVan.CUEPService.PrevzitVydejeResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).PrevzitVydeje(inValue)
            ' Only PrevzetiVydejuOdpoved is passed back. Anything else in PrevzitVydejeResponse
            ' stays in the wrapper, which is dropped.
            Return retVal.PrevzetiVydejuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for PrevzitVydeje. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_PrevzitVydejeAsync(ByVal request As MelvoVan.CUEPService.PrevzitVydejeRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.PrevzitVydejeResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.PrevzitVydejeAsync
            Return MyBase.Channel.PrevzitVydejeAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in PrevzetiVydejuOdpoved.
        ''' </summary>
        Public Function PrevzitVydejeAsync(ByVal PrevzetiVydejuDotaz As MelvoVan.CUEPService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.PrevzitVydejeResponse)
            Dim inValue As MelvoVan.CUEPService.PrevzitVydejeRequest = New MelvoVan.CUEPService.PrevzitVydejeRequest()
            inValue.PrevzetiVydejuDotaz = PrevzetiVydejuDotaz
            ' The returned task is not tied to any earlier PripravitVydejeAsync task. Its outcome
            ' is known only once it is awaited.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).PrevzitVydejeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for PripojitPrilohu. The request wrapper holding the attachment query
        ''' goes out over Channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_PripojitPrilohu(ByVal request As MelvoVan.CUEPService.PripojitPrilohuRequest) As MelvoVan.CUEPService.PripojitPrilohuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.PripojitPrilohu
            Return MyBase.Channel.PripojitPrilohu(request)
        End Function
        
        ''' <summary>
        ''' Request and response types belong to this operation alone. The whole request counts
        ''' against the binding's message size limits on the service side as well.
        ''' </summary>
        Public Function PripojitPrilohu(ByVal PripojeniPrilohyDotaz As MelvoVan.CUEPService.pripojeni_prilohy_dotaz_type) As MelvoVan.CUEPService.pripojeni_prilohy_odpoved_type
            Dim inValue As MelvoVan.CUEPService.PripojitPrilohuRequest = New MelvoVan.CUEPService.PripojitPrilohuRequest()
            ' PripojeniPrilohyDotaz holds the whole query. This method neither measures nor splits
            ' it before sending.
            inValue.PripojeniPrilohyDotaz = PripojeniPrilohyDotaz
            Dim retVal As MelvoVan.CUEPService.PripojitPrilohuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).PripojitPrilohu(inValue)
            ' Reading PripojeniPrilohyOdpoved is the only step after the exchange. Nothing else in
            ' the reply reaches the caller.
            Return retVal.PripojeniPrilohyOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for PripojitPrilohu. It returns the channel's task
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_PripojitPrilohuAsync(ByVal request As MelvoVan.CUEPService.PripojitPrilohuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.PripojitPrilohuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.PripojitPrilohuAsync
            Return MyBase.Channel.PripojitPrilohuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in PripojeniPrilohyOdpoved.
        ''' </summary>
        Public Function PripojitPrilohuAsync(ByVal PripojeniPrilohyDotaz As MelvoVan.CUEPService.pripojeni_prilohy_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.PripojitPrilohuResponse)
            Dim inValue As MelvoVan.CUEPService.PripojitPrilohuRequest = New MelvoVan.CUEPService.PripojitPrilohuRequest()
            inValue.PripojeniPrilohyDotaz = PripojeniPrilohyDotaz
            ' For a large request, the task-based form keeps the calling thread free while the
            ' message is sent and the reply is awaited.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).PripojitPrilohuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for SeznamPriloh. It passes SeznamPrilohRequest to the channel and
        ''' returns the reply wrapper as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPriloh(ByVal request As MelvoVan.CUEPService.SeznamPrilohRequest) As MelvoVan.CUEPService.SeznamPrilohResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPriloh
            Return MyBase.Channel.SeznamPriloh(request)
        End Function
        
        ''' <summary>
        ''' Takes seznam_priloh_dotaz_type, distinct from the single-attachment query that
        ''' NacistPrilohu and ZrusitPrilohu share.
        ''' </summary>
        Public Function SeznamPriloh(ByVal SeznamPrilohDotaz As MelvoVan.CUEPService.seznam_priloh_dotaz_type) As MelvoVan.CUEPService.seznam_priloh_odpoved_type
            Dim inValue As MelvoVan.CUEPService.SeznamPrilohRequest = New MelvoVan.CUEPService.SeznamPrilohRequest()
            ' SeznamPrilohDotaz receives the list query on a wrapper built for this call alone.
            inValue.SeznamPrilohDotaz = SeznamPrilohDotaz
            Dim retVal As MelvoVan.CUEPService.SeznamPrilohResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPriloh(inValue)
            ' SeznamPrilohOdpoved is returned as is, without any check on retVal or on the body.
            Return retVal.SeznamPrilohOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for SeznamPriloh. It has no Await and no catch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPrilohAsync(ByVal request As MelvoVan.CUEPService.SeznamPrilohRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPrilohResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPrilohAsync
            Return MyBase.Channel.SeznamPrilohAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in SeznamPrilohOdpoved.
        ''' </summary>
        Public Function SeznamPrilohAsync(ByVal SeznamPrilohDotaz As MelvoVan.CUEPService.seznam_priloh_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPrilohResponse)
            Dim inValue As MelvoVan.CUEPService.SeznamPrilohRequest = New MelvoVan.CUEPService.SeznamPrilohRequest()
            inValue.SeznamPrilohDotaz = SeznamPrilohDotaz
            ' As with the other task-based wrappers, nothing runs inside this method after the
            ' channel call.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPrilohAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for NacistPrilohu. It sends NacistPrilohuRequest over Channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistPrilohu(ByVal request As MelvoVan.CUEPService.NacistPrilohuRequest) As MelvoVan.CUEPService.NacistPrilohuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistPrilohu
            Return MyBase.Channel.NacistPrilohu(request)
        End Function
        
        ''' <summary>
        ''' Shares nacteni_prilohy_dotaz_type with ZrusitPrilohu. Only this read returns
        ''' nacteni_prilohy_odpoved_type.
        ''' </summary>
        Public Function NacistPrilohu(ByVal NacteniPrilohyDotaz As MelvoVan.CUEPService.nacteni_prilohy_dotaz_type) As MelvoVan.CUEPService.nacteni_prilohy_odpoved_type
            Dim inValue As MelvoVan.CUEPService.NacistPrilohuRequest = New MelvoVan.CUEPService.NacistPrilohuRequest()
            ' NacteniPrilohyDotaz receives the query. For example, the object q passed here can be
            ' passed unchanged to ZrusitPrilohu(q), where it goes into ZruseniPrilohyDotaz
            ' instead.
            inValue.NacteniPrilohyDotaz = NacteniPrilohyDotaz
            Dim retVal As MelvoVan.CUEPService.NacistPrilohuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistPrilohu(inValue)
            ' NacteniPrilohyOdpoved is read from the reply wrapper and returned. The wrapper
            ' itself is dropped.
            Return retVal.NacteniPrilohyOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for NacistPrilohu. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_NacistPrilohuAsync(ByVal request As MelvoVan.CUEPService.NacistPrilohuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistPrilohuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.NacistPrilohuAsync
            Return MyBase.Channel.NacistPrilohuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in NacteniPrilohyOdpoved.
        ''' </summary>
        Public Function NacistPrilohuAsync(ByVal NacteniPrilohyDotaz As MelvoVan.CUEPService.nacteni_prilohy_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.NacistPrilohuResponse)
            Dim inValue As MelvoVan.CUEPService.NacistPrilohuRequest = New MelvoVan.CUEPService.NacistPrilohuRequest()
            inValue.NacteniPrilohyDotaz = NacteniPrilohyDotaz
            ' The task is returned without being touched. Unwrapping NacteniPrilohyOdpoved is left
            ' to the caller.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).NacistPrilohuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ZrusitPrilohu. The channel receives a ZrusitPrilohuRequest, and at
        ''' the client this wrapper type is what separates the call from a NacistPrilohu call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitPrilohu(ByVal request As MelvoVan.CUEPService.ZrusitPrilohuRequest) As MelvoVan.CUEPService.ZrusitPrilohuResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitPrilohu
            Return MyBase.Channel.ZrusitPrilohu(request)
        End Function
        
        ''' <summary>
        ''' ZrusitPrilohu takes nacteni_prilohy_dotaz_type, the same type NacistPrilohu takes. A
        ''' query built for reading an attachment compiles unchanged as a delete, so only the method
        ''' name decides what the service does. The result is the generic zprava_bez_odpoved_type.
        ''' </summary>
        Public Function ZrusitPrilohu(ByVal ZruseniPrilohyDotaz As MelvoVan.CUEPService.nacteni_prilohy_dotaz_type) As MelvoVan.CUEPService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ZrusitPrilohuRequest = New MelvoVan.CUEPService.ZrusitPrilohuRequest()
            ' The query goes into ZruseniPrilohyDotaz of a new ZrusitPrilohuRequest.
            inValue.ZruseniPrilohyDotaz = ZruseniPrilohyDotaz
            Dim retVal As MelvoVan.CUEPService.ZrusitPrilohuResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitPrilohu(inValue)
            ' ZruseniPrilohyOdpoved is of type zprava_bez_odpoved_type, which this call shares
            ' with the two pings, PripravitVydeje and PrevzitVydeje.
            Return retVal.ZruseniPrilohyOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ZrusitPrilohu. It returns the channel's task as it is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ZrusitPrilohuAsync(ByVal request As MelvoVan.CUEPService.ZrusitPrilohuRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitPrilohuResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ZrusitPrilohuAsync
            Return MyBase.Channel.ZrusitPrilohuAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ZruseniPrilohyOdpoved. The argument type is the same as
        ''' for NacistPrilohuAsync.
        ''' </summary>
        Public Function ZrusitPrilohuAsync(ByVal ZruseniPrilohyDotaz As MelvoVan.CUEPService.nacteni_prilohy_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ZrusitPrilohuResponse)
            Dim inValue As MelvoVan.CUEPService.ZrusitPrilohuRequest = New MelvoVan.CUEPService.ZrusitPrilohuRequest()
            inValue.ZruseniPrilohyDotaz = ZruseniPrilohyDotaz
            ' Awaiting the task shows only that a reply arrived or that an exception was raised.
            ' What the service did is carried in the body.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ZrusitPrilohuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for SeznamKeSchvaleni. It sends SeznamKeSchvaleniRequest and returns
        ''' the reply wrapper unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamKeSchvaleni(ByVal request As MelvoVan.CUEPService.SeznamKeSchvaleniRequest) As MelvoVan.CUEPService.SeznamKeSchvaleniResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamKeSchvaleni
            Return MyBase.Channel.SeznamKeSchvaleni(request)
        End Function
        
        ''' <summary>
        ''' Returns nacteni_seznam_predpisu_epo_odpoved_type, the same list type SeznamPoukazuZmena
        ''' returns, although the two take different query types.
        ''' </summary>
        Public Function SeznamKeSchvaleni(ByVal SeznamPredpisuKeSchvaleniDotaz As MelvoVan.CUEPService.nacteni_predpisu_ke_schvaleni_epo_dotaz_type) As MelvoVan.CUEPService.nacteni_seznam_predpisu_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.SeznamKeSchvaleniRequest = New MelvoVan.CUEPService.SeznamKeSchvaleniRequest()
            ' SeznamPredpisuKeSchvaleniDotaz receives the query. The property name does not repeat
            ' the operation name SeznamKeSchvaleni.
            inValue.SeznamPredpisuKeSchvaleniDotaz = SeznamPredpisuKeSchvaleniDotaz
            Dim retVal As MelvoVan.CUEPService.SeznamKeSchvaleniResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamKeSchvaleni(inValue)
            ' SeznamPredpisuKeSchvaleniOdpoved holds the list type that SeznamPoukazuZmena also
            ' returns, so one routine can read either list.
            Return retVal.SeznamPredpisuKeSchvaleniOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for SeznamKeSchvaleni. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamKeSchvaleniAsync(ByVal request As MelvoVan.CUEPService.SeznamKeSchvaleniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamKeSchvaleniResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamKeSchvaleniAsync
            Return MyBase.Channel.SeznamKeSchvaleniAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in SeznamPredpisuKeSchvaleniOdpoved.
        ''' </summary>
        Public Function SeznamKeSchvaleniAsync(ByVal SeznamPredpisuKeSchvaleniDotaz As MelvoVan.CUEPService.nacteni_predpisu_ke_schvaleni_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamKeSchvaleniResponse)
            Dim inValue As MelvoVan.CUEPService.SeznamKeSchvaleniRequest = New MelvoVan.CUEPService.SeznamKeSchvaleniRequest()
            inValue.SeznamPredpisuKeSchvaleniDotaz = SeznamPredpisuKeSchvaleniDotaz
            ' The task yields SeznamKeSchvaleniResponse. This wrapper type differs from
            ' SeznamPoukazuZmenaResponse, even though their bodies share a type.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamKeSchvaleniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for ProvestSchvaleni. It passes ProvestSchvaleniRequest to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ProvestSchvaleni(ByVal request As MelvoVan.CUEPService.ProvestSchvaleniRequest) As MelvoVan.CUEPService.ProvestSchvaleniResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.ProvestSchvaleni
            Return MyBase.Channel.ProvestSchvaleni(request)
        End Function
        
        ''' <summary>
        ''' Returns the shared save result, the same as ZmenitStavSchvalovaniPoukazu. Its request
        ''' type is provedeni_schvaleni_predpisu_dotaz_type.
        ''' </summary>
        Public Function ProvestSchvaleni(ByVal ProvedeniSchvaleniPredpisuDotaz As MelvoVan.CUEPService.provedeni_schvaleni_predpisu_dotaz_type) As MelvoVan.CUEPService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUEPService.ProvestSchvaleniRequest = New MelvoVan.CUEPService.ProvestSchvaleniRequest()
            ' ProvedeniSchvaleniPredpisuDotaz receives the query on a new wrapper. It is the only
            ' property set before sending.
            inValue.ProvedeniSchvaleniPredpisuDotaz = ProvedeniSchvaleniPredpisuDotaz
            Dim retVal As MelvoVan.CUEPService.ProvestSchvaleniResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ProvestSchvaleni(inValue)
            ' The body from ProvedeniSchvaleniPredpisuOdpoved is ulozeni_dokladu_odpoved_type, so
            ' the shared save-result handling applies.
            Return retVal.ProvedeniSchvaleniPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for ProvestSchvaleni. It has no Await and no catch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_ProvestSchvaleniAsync(ByVal request As MelvoVan.CUEPService.ProvestSchvaleniRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ProvestSchvaleniResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.ProvestSchvaleniAsync
            Return MyBase.Channel.ProvestSchvaleniAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in ProvedeniSchvaleniPredpisuOdpoved.
        ''' </summary>
        Public Function ProvestSchvaleniAsync(ByVal ProvedeniSchvaleniPredpisuDotaz As MelvoVan.CUEPService.provedeni_schvaleni_predpisu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.ProvestSchvaleniResponse)
            Dim inValue As MelvoVan.CUEPService.ProvestSchvaleniRequest = New MelvoVan.CUEPService.ProvestSchvaleniRequest()
            inValue.ProvedeniSchvaleniPredpisuDotaz = ProvedeniSchvaleniPredpisuDotaz
            ' The task is returned before the service has answered. The result is known only after
            ' it completes.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).ProvestSchvaleniAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for SeznamPoukazuZmena. It sends SeznamPoukazuZmenaRequest over
        ''' Channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPoukazuZmena(ByVal request As MelvoVan.CUEPService.SeznamPoukazuZmenaRequest) As MelvoVan.CUEPService.SeznamPoukazuZmenaResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPoukazuZmena
            Return MyBase.Channel.SeznamPoukazuZmena(request)
        End Function
        
        ''' <summary>
        ''' The request property is SeznamPredpisuZmenaStavuDotaz, and the result has the same list
        ''' type as SeznamKeSchvaleni.
        ''' </summary>
        Public Function SeznamPoukazuZmena(ByVal SeznamPredpisuZmenaStavuDotaz As MelvoVan.CUEPService.nacteni_predpisu_se_zmenou_epo_dotaz_type) As MelvoVan.CUEPService.nacteni_seznam_predpisu_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.SeznamPoukazuZmenaRequest = New MelvoVan.CUEPService.SeznamPoukazuZmenaRequest()
            ' The operation name uses Poukazu, while the property filled here uses Predpisu, so
            ' the property name cannot be derived from the method name.
            inValue.SeznamPredpisuZmenaStavuDotaz = SeznamPredpisuZmenaStavuDotaz
            Dim retVal As MelvoVan.CUEPService.SeznamPoukazuZmenaResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPoukazuZmena(inValue)
            ' SeznamPredpisuZmenaStavuOdpoved follows the request property's naming, not the
            ' operation's naming.
            Return retVal.SeznamPredpisuZmenaStavuOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for SeznamPoukazuZmena. It returns the channel's task
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPoukazuZmenaAsync(ByVal request As MelvoVan.CUEPService.SeznamPoukazuZmenaRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPoukazuZmenaResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPoukazuZmenaAsync
            Return MyBase.Channel.SeznamPoukazuZmenaAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in SeznamPredpisuZmenaStavuOdpoved.
        ''' </summary>
        Public Function SeznamPoukazuZmenaAsync(ByVal SeznamPredpisuZmenaStavuDotaz As MelvoVan.CUEPService.nacteni_predpisu_se_zmenou_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPoukazuZmenaResponse)
            Dim inValue As MelvoVan.CUEPService.SeznamPoukazuZmenaRequest = New MelvoVan.CUEPService.SeznamPoukazuZmenaRequest()
            inValue.SeznamPredpisuZmenaStavuDotaz = SeznamPredpisuZmenaStavuDotaz
            ' The returned task is not awaited here. A caller that needs the list must await it
            ' and then unwrap the body.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPoukazuZmenaAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for SeznamPoukazuSignalniKod. It passes SeznamPoukazuSignalniKodRequest
        ''' to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPoukazuSignalniKod(ByVal request As MelvoVan.CUEPService.SeznamPoukazuSignalniKodRequest) As MelvoVan.CUEPService.SeznamPoukazuSignalniKodResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPoukazuSignalniKod
            Return MyBase.Channel.SeznamPoukazuSignalniKod(request)
        End Function
        
        ''' <summary>
        ''' Unlike the other list calls, this one has its own result type,
        ''' nacteni_predpisu_signalni_kod_epo_odpoved_type, not the shared list type.
        ''' </summary>
        Public Function SeznamPoukazuSignalniKod(ByVal SeznamPredpisuSignalniKodDotaz As MelvoVan.CUEPService.nacteni_predpisu_signalni_kod_epo_dotaz_type) As MelvoVan.CUEPService.nacteni_predpisu_signalni_kod_epo_odpoved_type
            Dim inValue As MelvoVan.CUEPService.SeznamPoukazuSignalniKodRequest = New MelvoVan.CUEPService.SeznamPoukazuSignalniKodRequest()
            ' SeznamPredpisuSignalniKodDotaz receives the query, again with Predpisu where the
            ' operation name has Poukazu.
            inValue.SeznamPredpisuSignalniKodDotaz = SeznamPredpisuSignalniKodDotaz
            Dim retVal As MelvoVan.CUEPService.SeznamPoukazuSignalniKodResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPoukazuSignalniKod(inValue)
            ' The body comes from SeznamPredpisuSignalniKodOdpoved. Its type does not match the
            ' list type read in SeznamKeSchvaleni and SeznamPoukazuZmena, so a routine written for
            ' those lists does not accept it.
            Return retVal.SeznamPredpisuSignalniKodOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for SeznamPoukazuSignalniKod. It returns the channel's task
        ''' without waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_SeznamPoukazuSignalniKodAsync(ByVal request As MelvoVan.CUEPService.SeznamPoukazuSignalniKodRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPoukazuSignalniKodResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.SeznamPoukazuSignalniKodAsync
            Return MyBase.Channel.SeznamPoukazuSignalniKodAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in SeznamPredpisuSignalniKodOdpoved.
        ''' </summary>
        Public Function SeznamPoukazuSignalniKodAsync(ByVal SeznamPredpisuSignalniKodDotaz As MelvoVan.CUEPService.nacteni_predpisu_signalni_kod_epo_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.SeznamPoukazuSignalniKodResponse)
            Dim inValue As MelvoVan.CUEPService.SeznamPoukazuSignalniKodRequest = New MelvoVan.CUEPService.SeznamPoukazuSignalniKodRequest()
            inValue.SeznamPredpisuSignalniKodDotaz = SeznamPredpisuSignalniKodDotaz
            ' The task yields SeznamPoukazuSignalniKodResponse, and the caller unwraps it after
            ' awaiting.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).SeznamPoukazuSignalniKodAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for OveritMnozstevniLimit. It sends the request wrapper over Channel
        ''' and returns the reply wrapper as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_OveritMnozstevniLimit(ByVal request As MelvoVan.CUEPService.OveritMnozstevniLimitRequest) As MelvoVan.CUEPService.OveritMnozstevniLimitResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.OveritMnozstevniLimit
            Return MyBase.Channel.OveritMnozstevniLimit(request)
        End Function
        
        ''' <summary>
        ''' Request and response types are used only here, and the request and response property
        ''' names follow the operation name.
        ''' </summary>
        Public Function OveritMnozstevniLimit(ByVal OveritMnozstevniLimitDotaz As MelvoVan.CUEPService.overeni_mnozstevni_limit_dotaz_type) As MelvoVan.CUEPService.overeni_mnozstevni_limit_odpoved_type
            Dim inValue As MelvoVan.CUEPService.OveritMnozstevniLimitRequest = New MelvoVan.CUEPService.OveritMnozstevniLimitRequest()
            ' OveritMnozstevniLimitDotaz receives the query. Here the property name matches the
            ' operation name, unlike most other operations in this class.
            inValue.OveritMnozstevniLimitDotaz = OveritMnozstevniLimitDotaz
            Dim retVal As MelvoVan.CUEPService.OveritMnozstevniLimitResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).OveritMnozstevniLimit(inValue)
            ' OveritMnozstevniLimitOdpoved is read from the reply and returned without any check.
            Return retVal.OveritMnozstevniLimitOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for OveritMnozstevniLimit. It has no Await and no catch.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_OveritMnozstevniLimitAsync(ByVal request As MelvoVan.CUEPService.OveritMnozstevniLimitRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.OveritMnozstevniLimitResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.OveritMnozstevniLimitAsync
            Return MyBase.Channel.OveritMnozstevniLimitAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in OveritMnozstevniLimitOdpoved.
        ''' </summary>
        Public Function OveritMnozstevniLimitAsync(ByVal OveritMnozstevniLimitDotaz As MelvoVan.CUEPService.overeni_mnozstevni_limit_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.OveritMnozstevniLimitResponse)
            Dim inValue As MelvoVan.CUEPService.OveritMnozstevniLimitRequest = New MelvoVan.CUEPService.OveritMnozstevniLimitRequest()
            inValue.OveritMnozstevniLimitDotaz = OveritMnozstevniLimitDotaz
            ' The task is returned as soon as it is created, and the calling thread is not held.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).OveritMnozstevniLimitAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Interface member for GetAppInfo. It sends GetAppInfoRequest over Channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_GetAppInfo(ByVal request As MelvoVan.CUEPService.GetAppInfoRequest) As MelvoVan.CUEPService.GetAppInfoResponse Implements MelvoVan.CUEPService.CuepWebServiceSoap.GetAppInfo
            Return MyBase.Channel.GetAppInfo(request)
        End Function
        
        ''' <summary>
        ''' Takes app_info_dotaz_type and returns app_info_odpoved_type, separate from the ping
        ''' types.
        ''' </summary>
        Public Function GetAppInfo(ByVal AppInfoDotaz As MelvoVan.CUEPService.app_info_dotaz_type) As MelvoVan.CUEPService.app_info_odpoved_type
            Dim inValue As MelvoVan.CUEPService.GetAppInfoRequest = New MelvoVan.CUEPService.GetAppInfoRequest()
            ' AppInfoDotaz receives the query. Like the ping calls, this wrapper is built anew for
            ' each call.
            inValue.AppInfoDotaz = AppInfoDotaz
            Dim retVal As MelvoVan.CUEPService.GetAppInfoResponse = CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).GetAppInfo(inValue)
            ' AppInfoOdpoved is returned as is. Its type is app_info_odpoved_type, which no other
            ' operation in this class returns.
            Return retVal.AppInfoOdpoved
        End Function
        
        ''' <summary>
        ''' Task-based interface member for GetAppInfo. It returns the channel's task without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUEPService_CuepWebServiceSoap_GetAppInfoAsync(ByVal request As MelvoVan.CUEPService.GetAppInfoRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.GetAppInfoResponse) Implements MelvoVan.CUEPService.CuepWebServiceSoap.GetAppInfoAsync
            Return MyBase.Channel.GetAppInfoAsync(request)
        End Function
        
        ''' <summary>
        ''' After awaiting, the body is in AppInfoOdpoved.
        ''' </summary>
        Public Function GetAppInfoAsync(ByVal AppInfoDotaz As MelvoVan.CUEPService.app_info_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUEPService.GetAppInfoResponse)
            Dim inValue As MelvoVan.CUEPService.GetAppInfoRequest = New MelvoVan.CUEPService.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            ' The task yields GetAppInfoResponse. Nothing in this method waits on it or inspects
            ' it.
            Return CType(Me,MelvoVan.CUEPService.CuepWebServiceSoap).GetAppInfoAsync(inValue)
        End Function
    End Class
End Namespace
