' Sends SOAP operations over the channel that its ClientBase base class holds. Each operation
' appears three ways. An explicit interface implementation forwards a whole request message to
' Channel. A public synchronous method wraps one payload object into that message and returns the
' payload of the reply. A public Async method wraps the payload the same way but returns the task
' of the whole response message. The wrappers reach the forwarding members by casting Me to the
' contract interface, so every call goes through the one channel whose endpoint a constructor
' chose.
Imports System.ComponentModel
Imports System.ServiceModel


Namespace CUERLekovyZaznam

    ''' <summary>
    ''' The debugger steps over every member of this class. Being both the ClientBase of the
    ''' contract and an implementer of it is what lets the wrappers call the class's own forwarding
    ''' members through the interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CUERLekarServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap)
        Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap

        ''' <summary>
        ''' Uses the single endpoint for this contract in the application configuration; if there is
        ''' none, or more than one, ClientBase cannot pick one and construction throws.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Picks a named endpoint element from configuration and takes both binding and address
        ''' from it.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Uses the same named configuration, but the string replaces the configured address; it
        ''' must parse as an absolute URI or construction fails.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Like the string overload, but the address is already built, so anything the
        ''' EndpointAddress carries besides the URI goes along with it.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Skips configuration entirely: the binding and address given here are the whole endpoint,
        ''' which suits settings built at run time.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' EditorBrowsable Advanced hides this from ordinary member lists; callers use the payload
        ''' wrapper below, while this member is what actually implements the contract operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_NacistLekovyZaznam(ByVal request As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamRequest) As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamResponse Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.NacistLekovyZaznam
            ' Channel is the proxy ClientBase builds from the constructor's endpoint; the call
            ' blocks until the reply arrives, and service faults or communication errors come out
            ' of here as exceptions.
            Return MyBase.Channel.NacistLekovyZaznam(request)
        End Function

        ''' <summary>
        ''' Wraps the query object in a request message, sends it and returns only
        ''' NacistLekovyZaznamOdpoved from the reply; any exception from the channel passes through
        ''' unchanged.
        ''' </summary>
        Public Function NacistLekovyZaznam(ByVal NacistLekovyZaznamLekarDotaz As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamLekarDotaz) As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamOdpoved
            Dim inValue As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamRequest = New MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamRequest()
            inValue.NacistLekovyZaznamLekarDotaz = NacistLekovyZaznamLekarDotaz
            ' The cast is required: on the class itself the name NacistLekovyZaznam means this
            ' payload wrapper, which does not accept a request message, so only the interface view
            ' reaches the forwarding implementation above.
            Dim retVal As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamResponse = CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).NacistLekovyZaznam(inValue)
            Return retVal.NacistLekovyZaznamOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_NacistLekovyZaznamAsync(ByVal request As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamResponse) Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.NacistLekovyZaznamAsync
            Return MyBase.Channel.NacistLekovyZaznamAsync(request)
        End Function

        ''' <summary>
        ''' Unlike the synchronous wrapper, the task yields the full response message, so callers
        ''' must read NacistLekovyZaznamOdpoved from the result themselves.
        ''' </summary>
        Public Function NacistLekovyZaznamAsync(ByVal NacistLekovyZaznamLekarDotaz As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamLekarDotaz) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamResponse)
            Dim inValue As MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamRequest = New MelvoVan.CUERLekovyZaznam.NacistLekovyZaznamRequest()
            inValue.NacistLekovyZaznamLekarDotaz = NacistLekovyZaznamLekarDotaz
            ' Goes through the interface for the same reason as the synchronous wrapper and lands
            ' in the Async forwarding member.
            Return CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).NacistLekovyZaznamAsync(inValue)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_OverDuplicity(ByVal request As MelvoVan.CUERLekovyZaznam.OverDuplicityRequest) As MelvoVan.CUERLekovyZaznam.OverDuplicityResponse Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.OverDuplicity
            Return MyBase.Channel.OverDuplicity(request)
        End Function

        ''' <summary>
        ''' Follows the same wrap, send and unwrap sequence, with OverDuplicityDotaz as the payload
        ''' and OverDuplicityOdpoved as the result.
        ''' </summary>
        Public Function OverDuplicity(ByVal OverDuplicityDotaz As MelvoVan.CUERLekovyZaznam.OverDuplicityDotaz) As MelvoVan.CUERLekovyZaznam.OverDuplicityOdpoved
            Dim inValue As MelvoVan.CUERLekovyZaznam.OverDuplicityRequest = New MelvoVan.CUERLekovyZaznam.OverDuplicityRequest()
            inValue.OverDuplicityDotaz = OverDuplicityDotaz
            Dim retVal As MelvoVan.CUERLekovyZaznam.OverDuplicityResponse = CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).OverDuplicity(inValue)
            Return retVal.OverDuplicityOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_OverDuplicityAsync(ByVal request As MelvoVan.CUERLekovyZaznam.OverDuplicityRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.OverDuplicityResponse) Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.OverDuplicityAsync
            Return MyBase.Channel.OverDuplicityAsync(request)
        End Function

        ''' <summary>
        ''' Returns the task of the whole OverDuplicityResponse; the payload inside it is not
        ''' unwrapped.
        ''' </summary>
        Public Function OverDuplicityAsync(ByVal OverDuplicityDotaz As MelvoVan.CUERLekovyZaznam.OverDuplicityDotaz) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.OverDuplicityResponse)
            Dim inValue As MelvoVan.CUERLekovyZaznam.OverDuplicityRequest = New MelvoVan.CUERLekovyZaznam.OverDuplicityRequest()
            inValue.OverDuplicityDotaz = OverDuplicityDotaz
            Return CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).OverDuplicityAsync(inValue)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_ZjistitPoznamkyHvlp(ByVal request As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpRequest) As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpResponse Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.ZjistitPoznamkyHvlp
            Return MyBase.Channel.ZjistitPoznamkyHvlp(request)
        End Function

        ''' <summary>
        ''' Puts ZjistitPoznamkyHvlpDotaz into the request, sends it through the interface and
        ''' returns ZjistitPoznamkyHvlpOdpoved from the reply.
        ''' </summary>
        Public Function ZjistitPoznamkyHvlp(ByVal ZjistitPoznamkyHvlpDotaz As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpDotaz) As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpOdpoved
            Dim inValue As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpRequest = New MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpRequest()
            inValue.ZjistitPoznamkyHvlpDotaz = ZjistitPoznamkyHvlpDotaz
            Dim retVal As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpResponse = CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).ZjistitPoznamkyHvlp(inValue)
            Return retVal.ZjistitPoznamkyHvlpOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_ZjistitPoznamkyHvlpAsync(ByVal request As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpResponse) Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.ZjistitPoznamkyHvlpAsync
            Return MyBase.Channel.ZjistitPoznamkyHvlpAsync(request)
        End Function

        Public Function ZjistitPoznamkyHvlpAsync(ByVal ZjistitPoznamkyHvlpDotaz As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpDotaz) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpResponse)
            Dim inValue As MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpRequest = New MelvoVan.CUERLekovyZaznam.ZjistitPoznamkyHvlpRequest()
            inValue.ZjistitPoznamkyHvlpDotaz = ZjistitPoznamkyHvlpDotaz
            Return CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).ZjistitPoznamkyHvlpAsync(inValue)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_GetAppInfo(ByVal request As MelvoVan.CUERLekovyZaznam.GetAppInfoRequest) As MelvoVan.CUERLekovyZaznam.GetAppInfoResponse Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.GetAppInfo
            Return MyBase.Channel.GetAppInfo(request)
        End Function

        ''' <summary>
        ''' Here the property names differ from the method name: the query goes into AppInfoDotaz
        ''' and the answer comes from AppInfoOdpoved.
        ''' </summary>
        Public Function GetAppInfo(ByVal AppInfoDotaz As MelvoVan.CUERLekovyZaznam.app_info_dotaz_type) As MelvoVan.CUERLekovyZaznam.app_info_odpoved_type
            Dim inValue As MelvoVan.CUERLekovyZaznam.GetAppInfoRequest = New MelvoVan.CUERLekovyZaznam.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            Dim retVal As MelvoVan.CUERLekovyZaznam.GetAppInfoResponse = CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).GetAppInfo(inValue)
            Return retVal.AppInfoOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_GetAppInfoAsync(ByVal request As MelvoVan.CUERLekovyZaznam.GetAppInfoRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.GetAppInfoResponse) Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.GetAppInfoAsync
            Return MyBase.Channel.GetAppInfoAsync(request)
        End Function

        ''' <summary>
        ''' As with the other Async wrappers, the caller reads AppInfoOdpoved from the awaited
        ''' GetAppInfoResponse.
        ''' </summary>
        Public Function GetAppInfoAsync(ByVal AppInfoDotaz As MelvoVan.CUERLekovyZaznam.app_info_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.GetAppInfoResponse)
            Dim inValue As MelvoVan.CUERLekovyZaznam.GetAppInfoRequest = New MelvoVan.CUERLekovyZaznam.GetAppInfoRequest()
            inValue.AppInfoDotaz = AppInfoDotaz
            Return CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).GetAppInfoAsync(inValue)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_AppPing(ByVal request As MelvoVan.CUERLekovyZaznam.AppPingRequest) As MelvoVan.CUERLekovyZaznam.AppPingResponse Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.AppPing
            Return MyBase.Channel.AppPing(request)
        End Function

        ''' <summary>
        ''' Uses the zprava_bez_dotaz_type payload and returns zprava_bez_odpoved_type; it travels
        ''' over the same channel and endpoint as every other operation here.
        ''' </summary>
        Public Function AppPing(ByVal AppPingDotaz As MelvoVan.CUERLekovyZaznam.zprava_bez_dotaz_type) As MelvoVan.CUERLekovyZaznam.zprava_bez_odpoved_type
            Dim inValue As MelvoVan.CUERLekovyZaznam.AppPingRequest = New MelvoVan.CUERLekovyZaznam.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            Dim retVal As MelvoVan.CUERLekovyZaznam.AppPingResponse = CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).AppPing(inValue)
            Return retVal.AppPingOdpoved
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CUERLekovyZaznam_CUERLekarServiceSoap_AppPingAsync(ByVal request As MelvoVan.CUERLekovyZaznam.AppPingRequest) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.AppPingResponse) Implements MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap.AppPingAsync
            Return MyBase.Channel.AppPingAsync(request)
        End Function

        ''' <summary>
        ''' Returns the task of the full AppPingResponse; the caller reads the result from its
        ''' AppPingOdpoved property.
        ''' </summary>
        Public Function AppPingAsync(ByVal AppPingDotaz As MelvoVan.CUERLekovyZaznam.zprava_bez_dotaz_type) As System.Threading.Tasks.Task(Of MelvoVan.CUERLekovyZaznam.AppPingResponse)
            Dim inValue As MelvoVan.CUERLekovyZaznam.AppPingRequest = New MelvoVan.CUERLekovyZaznam.AppPingRequest()
            inValue.AppPingDotaz = AppPingDotaz
            Return CType(Me,MelvoVan.CUERLekovyZaznam.CUERLekarServiceSoap).AppPingAsync(inValue)
        End Function
    End Class
End Namespace
