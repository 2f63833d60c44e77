' WCF client proxy for a service contract with five lookup operations, each offered both
' synchronously and as a Task. ClientBase owns the channel, and the constructors only decide which
' configured endpoint, binding or address it is built from. Each operation has two public entry
' points. One implements the contract member, is hidden from IntelliSense, and hands an already
' wrapped request message straight to the channel. The other builds that wrapper from a bare body
' object and calls back through the interface. All five operations answer with the same response
' message type, so every synchronous convenience method unwraps the same IkreDpnVratPripadyOdpoved
' member.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace DpnVratPripady
    
    ''' <summary>
    ''' As a ClientBase, an instance owns one channel whose state (Created, Opened, Faulted, Closed)
    ''' is shared by every operation below. A single faulted call therefore leaves the instance
    ''' unusable for any later call on any operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnVratPripadyPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1)
        Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1
        
        ''' <summary>
        ''' Uses the endpoint element for this contract from the client configuration. ClientBase
        ''' throws if there is none, or if there are several and no name picks one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element whose name attribute matches, so several endpoints for the
        ''' same contract can coexist in configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviours still come from the named element, and only the address is
        ''' replaced. The string must parse as an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but an EndpointAddress object can also carry identity and
        ''' address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely in code, so no client configuration is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' ClientBase creates the channel on first access to Channel, and the request message is
        ''' passed on unchanged. Service faults and transport errors surface from this call as
        ''' exceptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratPripadyDleIcpe(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleIcpe
            Return MyBase.Channel.IkreDpnVratPripadyDleIcpe(request)
        End Function
        
        ''' <summary>
        ''' Wraps the body in a new request message and calls through the interface, which routes to
        ''' the contract implementation above under its longer name. Only the reply body is
        ''' returned; the response wrapper is dropped. A Nothing argument is still wrapped and sent,
        ''' since nothing here checks it.
        ''' </summary>
        Public Function IkreDpnVratPripadyDleIcpe(ByVal IkreDpnVratPripadyDleIcpe1 As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeType) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyOdpovedType
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest = New MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest()
            inValue.IkreDpnVratPripadyDleIcpe = IkreDpnVratPripadyDleIcpe1
            Dim retVal As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse = CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratPripadyDleIcpe(inValue)
            Return retVal.IkreDpnVratPripadyOdpoved
        End Function
        
        ''' <summary>
        ''' Returns the channel's Task without awaiting it, so no code on this side runs after the
        ''' call completes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratPripadyDleIcpeAsync(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleIcpeAsync
            Return MyBase.Channel.IkreDpnVratPripadyDleIcpeAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous form, the Task resolves to the whole response message, not its
        ''' body, so callers must read IkreDpnVratPripadyOdpoved themselves. The parameter shares
        ''' the method's name, and inside the method that name means the parameter.
        ''' </summary>
        Public Function IkreDpnVratPripadyDleIcpeAsync(ByVal IkreDpnVratPripadyDleIcpe As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest = New MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest()
            inValue.IkreDpnVratPripadyDleIcpe = IkreDpnVratPripadyDleIcpe
            Return CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratPripadyDleIcpeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The by-Rc lookup reuses the response type of the Icpe lookup, so code handling replies
        ''' can treat both lookups alike.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratPripadyDleRc(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcRequest) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleRc
            Return MyBase.Channel.IkreDpnVratPripadyDleRc(request)
        End Function
        
        ''' <summary>
        ''' Same sequence as the Icpe wrapper: wrap the Rc body, call through the interface, return
        ''' the shared reply body.
        ''' </summary>
        Public Function IkreDpnVratPripadyDleRc(ByVal IkreDpnVratPripadyDleRc1 As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcType) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyOdpovedType
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcRequest = New MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcRequest()
            inValue.IkreDpnVratPripadyDleRc = IkreDpnVratPripadyDleRc1
            Dim retVal As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse = CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratPripadyDleRc(inValue)
            Return retVal.IkreDpnVratPripadyOdpoved
        End Function
        
        ''' <summary>
        ''' Passes the Task straight through. Exceptions from the channel arrive either thrown here
        ''' or stored in the returned Task.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratPripadyDleRcAsync(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleRcAsync
            Return MyBase.Channel.IkreDpnVratPripadyDleRcAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response Task itself; once it completes, the body is at
        ''' IkreDpnVratPripadyOdpoved.
        ''' </summary>
        Public Function IkreDpnVratPripadyDleRcAsync(ByVal IkreDpnVratPripadyDleRc As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcRequest = New MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleRcRequest()
            inValue.IkreDpnVratPripadyDleRc = IkreDpnVratPripadyDleRc
            Return CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratPripadyDleRcAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Cizi variant of the by-Rc lookup. It has its own request message and contract member but
        ''' the same response type as the other operations.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratCiziPripadyDleRc(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadyDleRc
            Return MyBase.Channel.IkreDpnVratCiziPripadyDleRc(request)
        End Function
        
        ''' <summary>
        ''' The result is the same reply body type as the other lookups, so a caller cannot tell
        ''' from the type alone which lookup produced it.
        ''' </summary>
        Public Function IkreDpnVratCiziPripadyDleRc(ByVal IkreDpnVratCiziPripadyDleRc1 As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcType) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyOdpovedType
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest = New MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest()
            inValue.IkreDpnVratCiziPripadyDleRc = IkreDpnVratCiziPripadyDleRc1
            Dim retVal As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse = CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratCiziPripadyDleRc(inValue)
            Return retVal.IkreDpnVratPripadyOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratCiziPripadyDleRcAsync(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadyDleRcAsync
            Return MyBase.Channel.IkreDpnVratCiziPripadyDleRcAsync(request)
        End Function
        
        ''' <summary>
        ''' A fresh request wrapper is built on every call, so the same body object can be passed to
        ''' concurrent calls without sharing a wrapper.
        ''' </summary>
        Public Function IkreDpnVratCiziPripadyDleRcAsync(ByVal IkreDpnVratCiziPripadyDleRc As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest = New MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest()
            inValue.IkreDpnVratCiziPripadyDleRc = IkreDpnVratCiziPripadyDleRc
            Return CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratCiziPripadyDleRcAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Lookup by decision number. It goes through the same channel as the other operations, so
        ''' it shares that channel's open or faulted state.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratPripadDleCislaRozhodnuti(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadDleCislaRozhodnuti
            Return MyBase.Channel.IkreDpnVratPripadDleCislaRozhodnuti(request)
        End Function
        
        ''' <summary>
        ''' Returns whatever the response holds in IkreDpnVratPripadyOdpoved, which is Nothing if
        ''' the reply left that member unset.
        ''' </summary>
        Public Function IkreDpnVratPripadDleCislaRozhodnuti(ByVal IkreDpnVratPripadDleCislaRozhodnuti1 As MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiType) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyOdpovedType
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest = New MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest()
            inValue.IkreDpnVratPripadDleCislaRozhodnuti = IkreDpnVratPripadDleCislaRozhodnuti1
            Dim retVal As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse = CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratPripadDleCislaRozhodnuti(inValue)
            Return retVal.IkreDpnVratPripadyOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratPripadDleCislaRozhodnutiAsync(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadDleCislaRozhodnutiAsync
            Return MyBase.Channel.IkreDpnVratPripadDleCislaRozhodnutiAsync(request)
        End Function
        
        ''' <summary>
        ''' Hands back the response Task unwrapped, like the other async convenience methods.
        ''' </summary>
        Public Function IkreDpnVratPripadDleCislaRozhodnutiAsync(ByVal IkreDpnVratPripadDleCislaRozhodnuti As MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest = New MelvoVan.DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest()
            inValue.IkreDpnVratPripadDleCislaRozhodnuti = IkreDpnVratPripadDleCislaRozhodnuti
            Return CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratPripadDleCislaRozhodnutiAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Cizi variant of the decision-number lookup, again answered with the shared response
        ''' type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratCiziPripadDleCislaRozhodnuti(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadDleCislaRozhodnuti
            Return MyBase.Channel.IkreDpnVratCiziPripadDleCislaRozhodnuti(request)
        End Function
        
        ''' <summary>
        ''' Follows the same wrap, call and unwrap sequence, so a change to the shared response type
        ''' affects this method and the four other synchronous wrappers alike.
        ''' </summary>
        Public Function IkreDpnVratCiziPripadDleCislaRozhodnuti(ByVal IkreDpnVratCiziPripadDleCislaRozhodnuti1 As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiType) As MelvoVan.DpnVratPripady.IkreDpnVratPripadyOdpovedType
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest = New MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest()
            inValue.IkreDpnVratCiziPripadDleCislaRozhodnuti = IkreDpnVratCiziPripadDleCislaRozhodnuti1
            Dim retVal As MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse = CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratCiziPripadDleCislaRozhodnuti(inValue)
            Return retVal.IkreDpnVratPripadyOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratPripady_IkreDpnVratPripadyPortTypev1_IkreDpnVratCiziPripadDleCislaRozhodnutiAsync(ByVal request As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadDleCislaRozhodnutiAsync
            Return MyBase.Channel.IkreDpnVratCiziPripadDleCislaRozhodnutiAsync(request)
        End Function
        
        ''' <summary>
        ''' The last async wrapper. As with the others, the caller awaits the Task and unwraps the
        ''' body.
        ''' </summary>
        Public Function IkreDpnVratCiziPripadDleCislaRozhodnutiAsync(ByVal IkreDpnVratCiziPripadDleCislaRozhodnuti As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse)
            Dim inValue As MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest = New MelvoVan.DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest()
            inValue.IkreDpnVratCiziPripadDleCislaRozhodnuti = IkreDpnVratCiziPripadDleCislaRozhodnuti
            Return CType(Me,MelvoVan.DpnVratPripady.IkreDpnVratPripadyPortTypev1).IkreDpnVratCiziPripadDleCislaRozhodnutiAsync(inValue)
        End Function
    End Class
End Namespace
