' Gives callers typed access to the remote CUERLekar service contract over WCF, with one blocking
' wrapper and one Task-returning wrapper per operation. The class inherits ClientBase, whose
' Channel property supplies the proxy that actually sends and receives messages; the constructors
' only decide where that channel's binding and address come from. Each public wrapper packs its
' single argument into a fresh request message object and calls back into itself through the
' CUERLekar interface. That call lands on a hidden member that forwards the message to Channel.
' The blocking wrappers unwrap the one body member of the response, while the Task wrappers hand
' back the whole response message, and nothing is kept between calls beyond what ClientBase itself
' holds.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel

Namespace CUERService
    
    ''' <summary>
    ''' Inherits ClientBase for creating and owning the channel, and also implements CUERLekar
    ''' itself, so an instance can be passed to any code typed against the contract interface.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them. One
    ''' instance owns one channel, so close it when done. Once that channel has gone to the Faulted
    ''' state after a communication failure, further calls on the same instance fail, so abort it
    ''' and build a new client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CUERLekarClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.CUERService.CUERLekar)
        Implements MelvoVan.CUERService.CUERLekar
        
        ''' <summary>
        ''' Takes binding and address from the application configuration. ClientBase expects exactly
        ''' one client endpoint there for the CUERLekar contract and throws
        ''' InvalidOperationException when it finds none or several.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a client endpoint from configuration by its name. This is the way to choose when
        ''' several endpoints are configured for this contract, and ClientBase rejects a name that
        ''' matches none of them.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding of the named configured endpoint but replaces its address with this
        ''' string. The string is parsed into an EndpointAddress straight away, so a malformed URI
        ''' fails here rather than on the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but with a ready-made EndpointAddress, which can also carry
        ''' an endpoint identity or address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because binding and address both come from the caller. The
        ''' binding's security mode has to suit the address scheme; for example, a BasicHttpBinding
        ''' without transport security rejects an https address with an ArgumentException.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Explicit CUERLekar member that hands the full request wrapper to Channel and returns the
        ''' full response wrapper unchanged. Faults and communication errors from the remote call
        ''' are not caught anywhere in this class, so they reach the caller as thrown exceptions.
        ''' EditorBrowsable Advanced hides it from default IntelliSense lists, but a VB Function
        ''' declared without an access modifier in a class is still Public and callable.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_SeznamPredpisu(ByVal request As MelvoVan.CUERService.SeznamPredpisu) As MelvoVan.CUERService.SeznamPredpisuResponse Implements MelvoVan.CUERService.CUERLekar.SeznamPredpisu
            Return MyBase.Channel.SeznamPredpisu(request)
        End Function
        
        ''' <summary>
        ''' Blocks the calling thread until the reply arrives or the binding's send timeout runs
        ''' out, in which case a TimeoutException is thrown.
        ''' </summary>
        Public Function SeznamPredpisu(ByVal SeznamPredpisuDotaz As MelvoVan.CUERService.seznam_dokladu_dotaz_type) As MelvoVan.CUERService.seznam_predpisu_erp_odpoved_type
            Dim inValue As MelvoVan.CUERService.SeznamPredpisu = New MelvoVan.CUERService.SeznamPredpisu()
            inValue.SeznamPredpisuDotaz = SeznamPredpisuDotaz
            ' The cast is what routes this call. The public SeznamPredpisu here takes a
            ' seznam_dokladu_dotaz_type, so the interface member of the same name is reachable
            ' only through the interface, which dispatches to the function marked Implements
            ' above. Option Strict On makes the conversion explicit with CType.
            Dim retVal As MelvoVan.CUERService.SeznamPredpisuResponse = CType(Me,MelvoVan.CUERService.CUERLekar).SeznamPredpisu(inValue)
            ' Returns only the SeznamPredpisuOdpoved body, so callers on this path never see the
            ' SeznamPredpisuResponse wrapper.
            Return retVal.SeznamPredpisuOdpoved
        End Function
        
        ''' <summary>
        ''' Returns the channel's Task directly without awaiting it, so no continuation runs inside
        ''' this class. The caller's own await decides where its continuation resumes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_SeznamPredpisuAsync(ByVal request As MelvoVan.CUERService.SeznamPredpisu) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.SeznamPredpisuResponse) Implements MelvoVan.CUERService.CUERLekar.SeznamPredpisuAsync
            Return MyBase.Channel.SeznamPredpisuAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking form, the Task's result here is the whole SeznamPredpisuResponse
        ''' wrapper, so read its SeznamPredpisuOdpoved after awaiting. There is no cancellation
        ''' parameter, and the binding timeouts are the only limit on how long the Task can stay
        ''' pending.
        ''' </summary>
        Public Function SeznamPredpisuAsync(ByVal SeznamPredpisuDotaz As MelvoVan.CUERService.seznam_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.SeznamPredpisuResponse)
            Dim inValue As MelvoVan.CUERService.SeznamPredpisu = New MelvoVan.CUERService.SeznamPredpisu()
            inValue.SeznamPredpisuDotaz = SeznamPredpisuDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).SeznamPredpisuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Forwards the wrapper to Channel unchanged, in the same way as the other hidden members.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistInformaceOZrusenemVydeji(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemVydeji) As MelvoVan.CUERService.NacistInformaceOZrusenemVydejiResponse Implements MelvoVan.CUERService.CUERLekar.NacistInformaceOZrusenemVydeji
            Return MyBase.Channel.NacistInformaceOZrusenemVydeji(request)
        End Function
        
        ''' <summary>
        ''' NacistInformaceOZrusenemPredpisu further down takes the same nacteni_dokladu_dotaz_type
        ''' and returns the same nacteni_informace_o_zrusenem_dokladu_odpoved_type. Only the wrapper
        ''' class and its member name tell the two operations apart, so calling the wrong one still
        ''' compiles.
        ''' </summary>
        Public Function NacistInformaceOZrusenemVydeji(ByVal NacteniInformaceOZrusenemVydejiDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As MelvoVan.CUERService.nacteni_informace_o_zrusenem_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUERService.NacistInformaceOZrusenemVydeji = New MelvoVan.CUERService.NacistInformaceOZrusenemVydeji()
            inValue.NacteniInformaceOZrusenemVydejiDotaz = NacteniInformaceOZrusenemVydejiDotaz
            Dim retVal As MelvoVan.CUERService.NacistInformaceOZrusenemVydejiResponse = CType(Me,MelvoVan.CUERService.CUERLekar).NacistInformaceOZrusenemVydeji(inValue)
            Return retVal.NacteniInformaceOZrusenemVydejiOdpoved
        End Function
        
        ''' <summary>
        ''' Passes the channel's Task through untouched; an exception from the remote call surfaces
        ''' when that Task is awaited.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistInformaceOZrusenemVydejiAsync(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemVydeji) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistInformaceOZrusenemVydejiResponse) Implements MelvoVan.CUERService.CUERLekar.NacistInformaceOZrusenemVydejiAsync
            Return MyBase.Channel.NacistInformaceOZrusenemVydejiAsync(request)
        End Function
        
        ''' <summary>
        ''' The Task's result is the NacistInformaceOZrusenemVydejiResponse wrapper, so take
        ''' NacteniInformaceOZrusenemVydejiOdpoved from it after awaiting.
        ''' </summary>
        Public Function NacistInformaceOZrusenemVydejiAsync(ByVal NacteniInformaceOZrusenemVydejiDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistInformaceOZrusenemVydejiResponse)
            Dim inValue As MelvoVan.CUERService.NacistInformaceOZrusenemVydeji = New MelvoVan.CUERService.NacistInformaceOZrusenemVydeji()
            inValue.NacteniInformaceOZrusenemVydejiDotaz = NacteniInformaceOZrusenemVydejiDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).NacistInformaceOZrusenemVydejiAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for GetAppInfo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_GetAppInfo(ByVal request As MelvoVan.CUERService.GetAppInfo) As MelvoVan.CUERService.GetAppInfoResponse Implements MelvoVan.CUERService.CUERLekar.GetAppInfo
            Return MyBase.Channel.GetAppInfo(request)
        End Function
        
        ''' <summary>
        ''' The only operation here that uses app_info_dotaz_type and app_info_odpoved_type. The
        ''' argument travels in the AppInfoDotaz member and the answer is read from AppInfoOdpoved.
        ''' </summary>
        Public Function GetAppInfo(ByVal AppInfoDotaz As MelvoVan.CUERService.app_info_dotaz_type) As MelvoVan.CUERService.app_info_odpoved_type
            Dim inValue As MelvoVan.CUERService.GetAppInfo = New MelvoVan.CUERService.GetAppInfo()
            inValue.AppInfoDotaz = AppInfoDotaz
            Dim retVal As MelvoVan.CUERService.GetAppInfoResponse = CType(Me,MelvoVan.CUERService.CUERLekar).GetAppInfo(inValue)
            Return retVal.AppInfoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_GetAppInfoAsync(ByVal request As MelvoVan.CUERService.GetAppInfo) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.GetAppInfoResponse) Implements MelvoVan.CUERService.CUERLekar.GetAppInfoAsync
            Return MyBase.Channel.GetAppInfoAsync(request)
        End Function
        
        ''' <summary>
        ''' Yields the whole GetAppInfoResponse rather than the app_info_odpoved_type inside it.
        ''' </summary>
        Public Function GetAppInfoAsync(ByVal AppInfoDotaz As MelvoVan.CUERService.app_info_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.GetAppInfoResponse)
            Dim inValue As MelvoVan.CUERService.GetAppInfo = New MelvoVan.CUERService.GetAppInfo()
            inValue.AppInfoDotaz = AppInfoDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).GetAppInfoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for NacistInformaceOZrusenemPredpisu.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistInformaceOZrusenemPredpisu(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu) As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisuResponse Implements MelvoVan.CUERService.CUERLekar.NacistInformaceOZrusenemPredpisu
            Return MyBase.Channel.NacistInformaceOZrusenemPredpisu(request)
        End Function
        
        ''' <summary>
        ''' The same request and response body types as NacistInformaceOZrusenemVydeji. The
        ''' difference lies only in the NacistInformaceOZrusenemPredpisu wrapper and its
        ''' NacteniInformaceOZrusenemPredpisuDotaz member.
        ''' </summary>
        Public Function NacistInformaceOZrusenemPredpisu(ByVal NacteniInformaceOZrusenemPredpisuDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As MelvoVan.CUERService.nacteni_informace_o_zrusenem_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu = New MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu()
            inValue.NacteniInformaceOZrusenemPredpisuDotaz = NacteniInformaceOZrusenemPredpisuDotaz
            Dim retVal As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisuResponse = CType(Me,MelvoVan.CUERService.CUERLekar).NacistInformaceOZrusenemPredpisu(inValue)
            ' Unwraps NacteniInformaceOZrusenemPredpisuOdpoved from the response wrapper.
            Return retVal.NacteniInformaceOZrusenemPredpisuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistInformaceOZrusenemPredpisuAsync(ByVal request As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistInformaceOZrusenemPredpisuResponse) Implements MelvoVan.CUERService.CUERLekar.NacistInformaceOZrusenemPredpisuAsync
            Return MyBase.Channel.NacistInformaceOZrusenemPredpisuAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Its result still has to be unwrapped by the caller.
        ''' </summary>
        Public Function NacistInformaceOZrusenemPredpisuAsync(ByVal NacteniInformaceOZrusenemPredpisuDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistInformaceOZrusenemPredpisuResponse)
            Dim inValue As MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu = New MelvoVan.CUERService.NacistInformaceOZrusenemPredpisu()
            inValue.NacteniInformaceOZrusenemPredpisuDotaz = NacteniInformaceOZrusenemPredpisuDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).NacistInformaceOZrusenemPredpisuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for NacistCiselnikChyb.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistCiselnikChyb(ByVal request As MelvoVan.CUERService.NacistCiselnikChyb) As MelvoVan.CUERService.NacistCiselnikChybResponse Implements MelvoVan.CUERService.CUERLekar.NacistCiselnikChyb
            Return MyBase.Channel.NacistCiselnikChyb(request)
        End Function
        
        ''' <summary>
        ''' zprava_bez_dotaz_type is also the argument of AppPing and NacistVerze, so one request
        ''' object of that type can be handed to any of the three. Only this operation answers with
        ''' cis_chyb_verze_odpoved_type, taken from the CisChybOdpoved member.
        ''' </summary>
        Public Function NacistCiselnikChyb(ByVal CisChybDotaz As MelvoVan.CUERService.zprava_bez_dotaz_type) As MelvoVan.CUERService.cis_chyb_verze_odpoved_type
            Dim inValue As MelvoVan.CUERService.NacistCiselnikChyb = New MelvoVan.CUERService.NacistCiselnikChyb()
            inValue.CisChybDotaz = CisChybDotaz
            Dim retVal As MelvoVan.CUERService.NacistCiselnikChybResponse = CType(Me,MelvoVan.CUERService.CUERLekar).NacistCiselnikChyb(inValue)
            Return retVal.CisChybOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistCiselnikChybAsync(ByVal request As MelvoVan.CUERService.NacistCiselnikChyb) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistCiselnikChybResponse) Implements MelvoVan.CUERService.CUERLekar.NacistCiselnikChybAsync
            Return MyBase.Channel.NacistCiselnikChybAsync(request)
        End Function
        
        ''' <summary>
        ''' Result is the NacistCiselnikChybResponse wrapper, not the cis_chyb_verze_odpoved_type
        ''' inside it.
        ''' </summary>
        Public Function NacistCiselnikChybAsync(ByVal CisChybDotaz As MelvoVan.CUERService.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistCiselnikChybResponse)
            Dim inValue As MelvoVan.CUERService.NacistCiselnikChyb = New MelvoVan.CUERService.NacistCiselnikChyb()
            inValue.CisChybDotaz = CisChybDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).NacistCiselnikChybAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for ZrusitPredpis.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_ZrusitPredpis(ByVal request As MelvoVan.CUERService.ZrusitPredpis) As MelvoVan.CUERService.ZrusitPredpisResponse Implements MelvoVan.CUERService.CUERLekar.ZrusitPredpis
            Return MyBase.Channel.ZrusitPredpis(request)
        End Function
        
        ''' <summary>
        ''' Takes the zruseni_dokladu_dotaz_type, used by no other operation in this class. It
        ''' answers with ulozeni_dokladu_odpoved_type, the same reply type as ZalozitPredpis and
        ''' ZmenitPredpis, so code that reads that reply can serve all three.
        ''' </summary>
        Public Function ZrusitPredpis(ByVal ZruseniPredpisuDotaz As MelvoVan.CUERService.zruseni_dokladu_dotaz_type) As MelvoVan.CUERService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUERService.ZrusitPredpis = New MelvoVan.CUERService.ZrusitPredpis()
            inValue.ZruseniPredpisuDotaz = ZruseniPredpisuDotaz
            Dim retVal As MelvoVan.CUERService.ZrusitPredpisResponse = CType(Me,MelvoVan.CUERService.CUERLekar).ZrusitPredpis(inValue)
            Return retVal.ZruseniPredpisuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_ZrusitPredpisAsync(ByVal request As MelvoVan.CUERService.ZrusitPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZrusitPredpisResponse) Implements MelvoVan.CUERService.CUERLekar.ZrusitPredpisAsync
            Return MyBase.Channel.ZrusitPredpisAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. The ZruseniPredpisuOdpoved body stays inside the returned
        ''' ZrusitPredpisResponse.
        ''' </summary>
        Public Function ZrusitPredpisAsync(ByVal ZruseniPredpisuDotaz As MelvoVan.CUERService.zruseni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZrusitPredpisResponse)
            Dim inValue As MelvoVan.CUERService.ZrusitPredpis = New MelvoVan.CUERService.ZrusitPredpis()
            inValue.ZruseniPredpisuDotaz = ZruseniPredpisuDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).ZrusitPredpisAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for NacistPredpis.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistPredpis(ByVal request As MelvoVan.CUERService.NacistPredpis) As MelvoVan.CUERService.NacistPredpisResponse Implements MelvoVan.CUERService.CUERLekar.NacistPredpis
            Return MyBase.Channel.NacistPredpis(request)
        End Function
        
        ''' <summary>
        ''' Shares nacteni_dokladu_dotaz_type with NacistVydej, StahnoutPruvodku and both
        ''' NacistInformaceOZrusen operations. The reply type nacteni_predpisu_erp_odpoved_type
        ''' belongs to this operation alone.
        ''' </summary>
        Public Function NacistPredpis(ByVal NacteniPredpisuDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As MelvoVan.CUERService.nacteni_predpisu_erp_odpoved_type
            Dim inValue As MelvoVan.CUERService.NacistPredpis = New MelvoVan.CUERService.NacistPredpis()
            inValue.NacteniPredpisuDotaz = NacteniPredpisuDotaz
            Dim retVal As MelvoVan.CUERService.NacistPredpisResponse = CType(Me,MelvoVan.CUERService.CUERLekar).NacistPredpis(inValue)
            Return retVal.NacteniPredpisuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistPredpisAsync(ByVal request As MelvoVan.CUERService.NacistPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistPredpisResponse) Implements MelvoVan.CUERService.CUERLekar.NacistPredpisAsync
            Return MyBase.Channel.NacistPredpisAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Read NacteniPredpisuOdpoved from the awaited NacistPredpisResponse.
        ''' </summary>
        Public Function NacistPredpisAsync(ByVal NacteniPredpisuDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistPredpisResponse)
            Dim inValue As MelvoVan.CUERService.NacistPredpis = New MelvoVan.CUERService.NacistPredpis()
            inValue.NacteniPredpisuDotaz = NacteniPredpisuDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).NacistPredpisAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for PrevzitVydejePredepisujiciho.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_PrevzitVydejePredepisujiciho(ByVal request As MelvoVan.CUERService.PrevzitVydejePredepisujiciho) As MelvoVan.CUERService.PrevzitVydejePredepisujicihoResponse Implements MelvoVan.CUERService.CUERLekar.PrevzitVydejePredepisujiciho
            Return MyBase.Channel.PrevzitVydejePredepisujiciho(request)
        End Function
        
        ''' <summary>
        ''' davka_dokladu_dotaz_type is also the argument of PripravitVydejePredepisujiciho and
        ''' StahnoutVydejePredepisujiciho. The reply is the zprava_bez_odpoved_type that AppPing,
        ''' AppPingZEP and PripravitVydejePredepisujiciho also return.
        ''' </summary>
        Public Function PrevzitVydejePredepisujiciho(ByVal PrevzetiVydejuPredepisujicihoDotaz As MelvoVan.CUERService.davka_dokladu_dotaz_type) As MelvoVan.CUERService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUERService.PrevzitVydejePredepisujiciho = New MelvoVan.CUERService.PrevzitVydejePredepisujiciho()
            inValue.PrevzetiVydejuPredepisujicihoDotaz = PrevzetiVydejuPredepisujicihoDotaz
            Dim retVal As MelvoVan.CUERService.PrevzitVydejePredepisujicihoResponse = CType(Me,MelvoVan.CUERService.CUERLekar).PrevzitVydejePredepisujiciho(inValue)
            Return retVal.PrevzetiVydejuPredepisujicihoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_PrevzitVydejePredepisujicihoAsync(ByVal request As MelvoVan.CUERService.PrevzitVydejePredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.PrevzitVydejePredepisujicihoResponse) Implements MelvoVan.CUERService.CUERLekar.PrevzitVydejePredepisujicihoAsync
            Return MyBase.Channel.PrevzitVydejePredepisujicihoAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Its result is the PrevzitVydejePredepisujicihoResponse wrapper.
        ''' </summary>
        Public Function PrevzitVydejePredepisujicihoAsync(ByVal PrevzetiVydejuPredepisujicihoDotaz As MelvoVan.CUERService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.PrevzitVydejePredepisujicihoResponse)
            Dim inValue As MelvoVan.CUERService.PrevzitVydejePredepisujiciho = New MelvoVan.CUERService.PrevzitVydejePredepisujiciho()
            inValue.PrevzetiVydejuPredepisujicihoDotaz = PrevzetiVydejuPredepisujicihoDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).PrevzitVydejePredepisujicihoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for AppPing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_AppPing(ByVal request As MelvoVan.CUERService.AppPing) As MelvoVan.CUERService.AppPingResponse Implements MelvoVan.CUERService.CUERLekar.AppPing
            Return MyBase.Channel.AppPing(request)
        End Function
        
        ''' <summary>
        ''' Sends a zprava_bez_dotaz_type in AppPingDotaz and returns the zprava_bez_odpoved_type
        ''' from AppPingOdpoved. Like the other blocking wrappers, it throws instead of returning
        ''' when the remote call fails.
        ''' </summary>
        Public Function AppPing(ByVal AppPingDotaz As MelvoVan.CUERService.zprava_bez_dotaz_type) As MelvoVan.CUERService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUERService.AppPing = New MelvoVan.CUERService.AppPing()
            inValue.AppPingDotaz = AppPingDotaz
            Dim retVal As MelvoVan.CUERService.AppPingResponse = CType(Me,MelvoVan.CUERService.CUERLekar).AppPing(inValue)
            Return retVal.AppPingOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_AppPingAsync(ByVal request As MelvoVan.CUERService.AppPing) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.AppPingResponse) Implements MelvoVan.CUERService.CUERLekar.AppPingAsync
            Return MyBase.Channel.AppPingAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of AppPing. It returns the AppPingResponse wrapper.
        ''' </summary>
        Public Function AppPingAsync(ByVal AppPingDotaz As MelvoVan.CUERService.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.AppPingResponse)
            Dim inValue As MelvoVan.CUERService.AppPing = New MelvoVan.CUERService.AppPing()
            inValue.AppPingDotaz = AppPingDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).AppPingAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for ZalozitPredpis.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_ZalozitPredpis(ByVal request As MelvoVan.CUERService.ZalozitPredpis) As MelvoVan.CUERService.ZalozitPredpisResponse Implements MelvoVan.CUERService.CUERLekar.ZalozitPredpis
            Return MyBase.Channel.ZalozitPredpis(request)
        End Function
        
        ''' <summary>
        ''' The only operation taking zalozeni_predpisu_erp_dotaz_type. Its
        ''' ulozeni_dokladu_odpoved_type reply matches the one returned by ZrusitPredpis and
        ''' ZmenitPredpis.
        ''' </summary>
        Public Function ZalozitPredpis(ByVal ZalozeniPredpisuDotaz As MelvoVan.CUERService.zalozeni_predpisu_erp_dotaz_type) As MelvoVan.CUERService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUERService.ZalozitPredpis = New MelvoVan.CUERService.ZalozitPredpis()
            inValue.ZalozeniPredpisuDotaz = ZalozeniPredpisuDotaz
            Dim retVal As MelvoVan.CUERService.ZalozitPredpisResponse = CType(Me,MelvoVan.CUERService.CUERLekar).ZalozitPredpis(inValue)
            Return retVal.ZalozeniPredpisuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_ZalozitPredpisAsync(ByVal request As MelvoVan.CUERService.ZalozitPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZalozitPredpisResponse) Implements MelvoVan.CUERService.CUERLekar.ZalozitPredpisAsync
            Return MyBase.Channel.ZalozitPredpisAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. ZalozeniPredpisuOdpoved must be read from the awaited ZalozitPredpisResponse.
        ''' </summary>
        Public Function ZalozitPredpisAsync(ByVal ZalozeniPredpisuDotaz As MelvoVan.CUERService.zalozeni_predpisu_erp_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZalozitPredpisResponse)
            Dim inValue As MelvoVan.CUERService.ZalozitPredpis = New MelvoVan.CUERService.ZalozitPredpis()
            inValue.ZalozeniPredpisuDotaz = ZalozeniPredpisuDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).ZalozitPredpisAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for NacistVerze.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistVerze(ByVal request As MelvoVan.CUERService.NacistVerze) As MelvoVan.CUERService.NacistVerzeResponse Implements MelvoVan.CUERService.CUERLekar.NacistVerze
            Return MyBase.Channel.NacistVerze(request)
        End Function
        
        ''' <summary>
        ''' Takes the same zprava_bez_dotaz_type as AppPing and NacistCiselnikChyb, placed in
        ''' VerzeDotaz. It returns verze_aplikace_type from VerzeOdpoved.
        ''' </summary>
        Public Function NacistVerze(ByVal VerzeDotaz As MelvoVan.CUERService.zprava_bez_dotaz_type) As MelvoVan.CUERService.verze_aplikace_type
            Dim inValue As MelvoVan.CUERService.NacistVerze = New MelvoVan.CUERService.NacistVerze()
            inValue.VerzeDotaz = VerzeDotaz
            Dim retVal As MelvoVan.CUERService.NacistVerzeResponse = CType(Me,MelvoVan.CUERService.CUERLekar).NacistVerze(inValue)
            Return retVal.VerzeOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistVerzeAsync(ByVal request As MelvoVan.CUERService.NacistVerze) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistVerzeResponse) Implements MelvoVan.CUERService.CUERLekar.NacistVerzeAsync
            Return MyBase.Channel.NacistVerzeAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Its result is the NacistVerzeResponse wrapper.
        ''' </summary>
        Public Function NacistVerzeAsync(ByVal VerzeDotaz As MelvoVan.CUERService.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistVerzeResponse)
            Dim inValue As MelvoVan.CUERService.NacistVerze = New MelvoVan.CUERService.NacistVerze()
            inValue.VerzeDotaz = VerzeDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).NacistVerzeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for PripravitVydejePredepisujiciho.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_PripravitVydejePredepisujiciho(ByVal request As MelvoVan.CUERService.PripravitVydejePredepisujiciho) As MelvoVan.CUERService.PripravitVydejePredepisujicihoResponse Implements MelvoVan.CUERService.CUERLekar.PripravitVydejePredepisujiciho
            Return MyBase.Channel.PripravitVydejePredepisujiciho(request)
        End Function
        
        ''' <summary>
        ''' Takes a davka_dokladu_dotaz_type in PripravaVydejuPredepisujicihoDotaz and returns the
        ''' zprava_bez_odpoved_type found in PripravaVydejuPredepisujicihoOdpoved.
        ''' </summary>
        Public Function PripravitVydejePredepisujiciho(ByVal PripravaVydejuPredepisujicihoDotaz As MelvoVan.CUERService.davka_dokladu_dotaz_type) As MelvoVan.CUERService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUERService.PripravitVydejePredepisujiciho = New MelvoVan.CUERService.PripravitVydejePredepisujiciho()
            inValue.PripravaVydejuPredepisujicihoDotaz = PripravaVydejuPredepisujicihoDotaz
            Dim retVal As MelvoVan.CUERService.PripravitVydejePredepisujicihoResponse = CType(Me,MelvoVan.CUERService.CUERLekar).PripravitVydejePredepisujiciho(inValue)
            Return retVal.PripravaVydejuPredepisujicihoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_PripravitVydejePredepisujicihoAsync(ByVal request As MelvoVan.CUERService.PripravitVydejePredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.PripravitVydejePredepisujicihoResponse) Implements MelvoVan.CUERService.CUERLekar.PripravitVydejePredepisujicihoAsync
            Return MyBase.Channel.PripravitVydejePredepisujicihoAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. It returns the PripravitVydejePredepisujicihoResponse wrapper.
        ''' </summary>
        Public Function PripravitVydejePredepisujicihoAsync(ByVal PripravaVydejuPredepisujicihoDotaz As MelvoVan.CUERService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.PripravitVydejePredepisujicihoResponse)
            Dim inValue As MelvoVan.CUERService.PripravitVydejePredepisujiciho = New MelvoVan.CUERService.PripravitVydejePredepisujiciho()
            inValue.PripravaVydejuPredepisujicihoDotaz = PripravaVydejuPredepisujicihoDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).PripravitVydejePredepisujicihoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for SeznamVydejuPredepisujiciho.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_SeznamVydejuPredepisujiciho(ByVal request As MelvoVan.CUERService.SeznamVydejuPredepisujiciho) As MelvoVan.CUERService.SeznamVydejuPredepisujicihoResponse Implements MelvoVan.CUERService.CUERLekar.SeznamVydejuPredepisujiciho
            Return MyBase.Channel.SeznamVydejuPredepisujiciho(request)
        End Function
        
        ''' <summary>
        ''' The argument type is seznam_dokladu_pracoviste_dotaz_type, not the
        ''' seznam_dokladu_dotaz_type used by SeznamPredpisu, so a request object cannot be shared
        ''' between the two. The answer is a seznam_vydeju_erp_odpoved_type.
        ''' </summary>
        Public Function SeznamVydejuPredepisujiciho(ByVal SeznamVydejuPredepisujicihoDotaz As MelvoVan.CUERService.seznam_dokladu_pracoviste_dotaz_type) As MelvoVan.CUERService.seznam_vydeju_erp_odpoved_type
            Dim inValue As MelvoVan.CUERService.SeznamVydejuPredepisujiciho = New MelvoVan.CUERService.SeznamVydejuPredepisujiciho()
            inValue.SeznamVydejuPredepisujicihoDotaz = SeznamVydejuPredepisujicihoDotaz
            Dim retVal As MelvoVan.CUERService.SeznamVydejuPredepisujicihoResponse = CType(Me,MelvoVan.CUERService.CUERLekar).SeznamVydejuPredepisujiciho(inValue)
            Return retVal.SeznamVydejuPredepisujicihoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_SeznamVydejuPredepisujicihoAsync(ByVal request As MelvoVan.CUERService.SeznamVydejuPredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.SeznamVydejuPredepisujicihoResponse) Implements MelvoVan.CUERService.CUERLekar.SeznamVydejuPredepisujicihoAsync
            Return MyBase.Channel.SeznamVydejuPredepisujicihoAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Read SeznamVydejuPredepisujicihoOdpoved from the awaited wrapper.
        ''' </summary>
        Public Function SeznamVydejuPredepisujicihoAsync(ByVal SeznamVydejuPredepisujicihoDotaz As MelvoVan.CUERService.seznam_dokladu_pracoviste_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.SeznamVydejuPredepisujicihoResponse)
            Dim inValue As MelvoVan.CUERService.SeznamVydejuPredepisujiciho = New MelvoVan.CUERService.SeznamVydejuPredepisujiciho()
            inValue.SeznamVydejuPredepisujicihoDotaz = SeznamVydejuPredepisujicihoDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).SeznamVydejuPredepisujicihoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for NacistVydej.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistVydej(ByVal request As MelvoVan.CUERService.NacistVydej) As MelvoVan.CUERService.NacistVydejResponse Implements MelvoVan.CUERService.CUERLekar.NacistVydej
            Return MyBase.Channel.NacistVydej(request)
        End Function
        
        ''' <summary>
        ''' Uses the same nacteni_dokladu_dotaz_type as NacistPredpis and returns
        ''' nacteni_vydeje_erp_odpoved_type from NacteniVydejeOdpoved.
        ''' </summary>
        Public Function NacistVydej(ByVal NacteniVydejeDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As MelvoVan.CUERService.nacteni_vydeje_erp_odpoved_type
            Dim inValue As MelvoVan.CUERService.NacistVydej = New MelvoVan.CUERService.NacistVydej()
            inValue.NacteniVydejeDotaz = NacteniVydejeDotaz
            Dim retVal As MelvoVan.CUERService.NacistVydejResponse = CType(Me,MelvoVan.CUERService.CUERLekar).NacistVydej(inValue)
            Return retVal.NacteniVydejeOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_NacistVydejAsync(ByVal request As MelvoVan.CUERService.NacistVydej) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistVydejResponse) Implements MelvoVan.CUERService.CUERLekar.NacistVydejAsync
            Return MyBase.Channel.NacistVydejAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Its result is the NacistVydejResponse wrapper.
        ''' </summary>
        Public Function NacistVydejAsync(ByVal NacteniVydejeDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.NacistVydejResponse)
            Dim inValue As MelvoVan.CUERService.NacistVydej = New MelvoVan.CUERService.NacistVydej()
            inValue.NacteniVydejeDotaz = NacteniVydejeDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).NacistVydejAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for AppPingZEP.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_AppPingZEP(ByVal request As MelvoVan.CUERService.AppPingZEP) As MelvoVan.CUERService.AppPingZEPResponse Implements MelvoVan.CUERService.CUERLekar.AppPingZEP
            Return MyBase.Channel.AppPingZEP(request)
        End Function
        
        ''' <summary>
        ''' Takes zprava_zep_dotaz_type, unlike AppPing's zprava_bez_dotaz_type, yet returns the
        ''' same zprava_bez_odpoved_type, read from AppPingZEPOdpoved.
        ''' </summary>
        Public Function AppPingZEP(ByVal AppPingZEPDotaz As MelvoVan.CUERService.zprava_zep_dotaz_type) As MelvoVan.CUERService.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUERService.AppPingZEP = New MelvoVan.CUERService.AppPingZEP()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            Dim retVal As MelvoVan.CUERService.AppPingZEPResponse = CType(Me,MelvoVan.CUERService.CUERLekar).AppPingZEP(inValue)
            Return retVal.AppPingZEPOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_AppPingZEPAsync(ByVal request As MelvoVan.CUERService.AppPingZEP) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.AppPingZEPResponse) Implements MelvoVan.CUERService.CUERLekar.AppPingZEPAsync
            Return MyBase.Channel.AppPingZEPAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. It returns the AppPingZEPResponse wrapper.
        ''' </summary>
        Public Function AppPingZEPAsync(ByVal AppPingZEPDotaz As MelvoVan.CUERService.zprava_zep_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.AppPingZEPResponse)
            Dim inValue As MelvoVan.CUERService.AppPingZEP = New MelvoVan.CUERService.AppPingZEP()
            inValue.AppPingZEPDotaz = AppPingZEPDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).AppPingZEPAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for StahnoutVydejePredepisujiciho.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_StahnoutVydejePredepisujiciho(ByVal request As MelvoVan.CUERService.StahnoutVydejePredepisujiciho) As MelvoVan.CUERService.StahnoutVydejePredepisujicihoResponse Implements MelvoVan.CUERService.CUERLekar.StahnoutVydejePredepisujiciho
            Return MyBase.Channel.StahnoutVydejePredepisujiciho(request)
        End Function
        
        ''' <summary>
        ''' Returns stazeni_souboru_odpoved_type, the same reply type as StahnoutPruvodku. As with
        ''' every reply through this client, WCF refuses a message larger than the binding's
        ''' MaxReceivedMessageSize, which is 65536 bytes by default on the standard bindings, and
        ''' the call then throws instead of returning.
        ''' </summary>
        Public Function StahnoutVydejePredepisujiciho(ByVal StazeniVydejuPredepisujicihoDotaz As MelvoVan.CUERService.davka_dokladu_dotaz_type) As MelvoVan.CUERService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUERService.StahnoutVydejePredepisujiciho = New MelvoVan.CUERService.StahnoutVydejePredepisujiciho()
            inValue.StazeniVydejuPredepisujicihoDotaz = StazeniVydejuPredepisujicihoDotaz
            Dim retVal As MelvoVan.CUERService.StahnoutVydejePredepisujicihoResponse = CType(Me,MelvoVan.CUERService.CUERLekar).StahnoutVydejePredepisujiciho(inValue)
            Return retVal.StazeniVydejuPredepisujicihoOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_StahnoutVydejePredepisujicihoAsync(ByVal request As MelvoVan.CUERService.StahnoutVydejePredepisujiciho) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.StahnoutVydejePredepisujicihoResponse) Implements MelvoVan.CUERService.CUERLekar.StahnoutVydejePredepisujicihoAsync
            Return MyBase.Channel.StahnoutVydejePredepisujicihoAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. StazeniVydejuPredepisujicihoOdpoved stays inside the returned wrapper.
        ''' </summary>
        Public Function StahnoutVydejePredepisujicihoAsync(ByVal StazeniVydejuPredepisujicihoDotaz As MelvoVan.CUERService.davka_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.StahnoutVydejePredepisujicihoResponse)
            Dim inValue As MelvoVan.CUERService.StahnoutVydejePredepisujiciho = New MelvoVan.CUERService.StahnoutVydejePredepisujiciho()
            inValue.StazeniVydejuPredepisujicihoDotaz = StazeniVydejuPredepisujicihoDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).StahnoutVydejePredepisujicihoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for StahnoutPruvodku.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_StahnoutPruvodku(ByVal request As MelvoVan.CUERService.StahnoutPruvodku) As MelvoVan.CUERService.StahnoutPruvodkuResponse Implements MelvoVan.CUERService.CUERLekar.StahnoutPruvodku
            Return MyBase.Channel.StahnoutPruvodku(request)
        End Function
        
        ''' <summary>
        ''' Takes a nacteni_dokladu_dotaz_type in StazeniPruvodkyDotaz and returns the
        ''' stazeni_souboru_odpoved_type from StazeniPruvodkyOdpoved.
        ''' </summary>
        Public Function StahnoutPruvodku(ByVal StazeniPruvodkyDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As MelvoVan.CUERService.stazeni_souboru_odpoved_type
            Dim inValue As MelvoVan.CUERService.StahnoutPruvodku = New MelvoVan.CUERService.StahnoutPruvodku()
            inValue.StazeniPruvodkyDotaz = StazeniPruvodkyDotaz
            Dim retVal As MelvoVan.CUERService.StahnoutPruvodkuResponse = CType(Me,MelvoVan.CUERService.CUERLekar).StahnoutPruvodku(inValue)
            Return retVal.StazeniPruvodkyOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_StahnoutPruvodkuAsync(ByVal request As MelvoVan.CUERService.StahnoutPruvodku) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.StahnoutPruvodkuResponse) Implements MelvoVan.CUERService.CUERLekar.StahnoutPruvodkuAsync
            Return MyBase.Channel.StahnoutPruvodkuAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. Its result is the StahnoutPruvodkuResponse wrapper.
        ''' </summary>
        Public Function StahnoutPruvodkuAsync(ByVal StazeniPruvodkyDotaz As MelvoVan.CUERService.nacteni_dokladu_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.StahnoutPruvodkuResponse)
            Dim inValue As MelvoVan.CUERService.StahnoutPruvodku = New MelvoVan.CUERService.StahnoutPruvodku()
            inValue.StazeniPruvodkyDotaz = StazeniPruvodkyDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).StahnoutPruvodkuAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Hidden forwarder for ZmenitPredpis, the last operation of the contract in this class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_ZmenitPredpis(ByVal request As MelvoVan.CUERService.ZmenitPredpis) As MelvoVan.CUERService.ZmenitPredpisResponse Implements MelvoVan.CUERService.CUERLekar.ZmenitPredpis
            Return MyBase.Channel.ZmenitPredpis(request)
        End Function
        
        ''' <summary>
        ''' The only operation taking zmena_predpisu_erp_dotaz_type. It returns
        ''' ulozeni_dokladu_odpoved_type from ZmenaPredpisuOdpoved, like ZalozitPredpis and
        ''' ZrusitPredpis.
        ''' </summary>
        Public Function ZmenitPredpis(ByVal ZmenaPredpisuDotaz As MelvoVan.CUERService.zmena_predpisu_erp_dotaz_type) As MelvoVan.CUERService.ulozeni_dokladu_odpoved_type
            Dim inValue As MelvoVan.CUERService.ZmenitPredpis = New MelvoVan.CUERService.ZmenitPredpis()
            inValue.ZmenaPredpisuDotaz = ZmenaPredpisuDotaz
            Dim retVal As MelvoVan.CUERService.ZmenitPredpisResponse = CType(Me,MelvoVan.CUERService.CUERLekar).ZmenitPredpis(inValue)
            Return retVal.ZmenaPredpisuOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CUERService_CUERLekar_ZmenitPredpisAsync(ByVal request As MelvoVan.CUERService.ZmenitPredpis) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZmenitPredpisResponse) Implements MelvoVan.CUERService.CUERLekar.ZmenitPredpisAsync
            Return MyBase.Channel.ZmenitPredpisAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form. The caller unwraps ZmenaPredpisuOdpoved from the awaited
        ''' ZmenitPredpisResponse.
        ''' </summary>
        Public Function ZmenitPredpisAsync(ByVal ZmenaPredpisuDotaz As MelvoVan.CUERService.zmena_predpisu_erp_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERService.ZmenitPredpisResponse)
            Dim inValue As MelvoVan.CUERService.ZmenitPredpis = New MelvoVan.CUERService.ZmenitPredpis()
            inValue.ZmenaPredpisuDotaz = ZmenaPredpisuDotaz
            Return CType(Me,MelvoVan.CUERService.CUERLekar).ZmenitPredpisAsync(inValue)
        End Function
    End Class
End Namespace
