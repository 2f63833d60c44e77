' Wraps a WCF channel for a service contract with three operations, each offered in a synchronous
' form and a Task-returning form. The explicit interface members take a full request message and
' pass it unchanged to the channel that ClientBase builds from the constructor's endpoint
' settings. The public convenience members build that request message around one body object and
' call the interface member through a cast of Me. Only the synchronous convenience members pull
' the body back out of the response. Faults and communication errors are not caught here, so they
' reach the caller.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.ServiceModel

Namespace DpnSpravaIcpe
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class IkreDpnSpravaIcpePortTypev1Client
    Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1)
    Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1
    
    ''' <summary>
    ''' Uses the one endpoint configured for this contract in the application configuration;
    ''' construction fails if there is no such endpoint or if there is more than one.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' The address string replaces the address in the named configuration entry, and the binding
    ''' still comes from that entry; the next overload does the same with a prepared
    ''' EndpointAddress.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Needs no configuration file, because the binding and the address are passed in directly.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Marked Advanced so IntelliSense favours the simpler overload below. The channel serializes
    ''' the whole request message and blocks until a reply or a fault arrives.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function DpnSpravaIcpe_IkreDpnSpravaIcpePortTypev1_IkreDpnVytvorIcpe(ByVal request As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeRequest) As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeResponse Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVytvorIcpe
        Return MyBase.Channel.IkreDpnVytvorIcpe(request)
    End Function
    
    ''' <summary>
    ''' Example: passing body b builds a request whose IkreDpnVytvorIcpe member is b, sends it, and
    ''' returns the IkreDpnVytvorIcpeOdpoved member of the response. A Nothing body is still wrapped
    ''' and sent.
    ''' </summary>
    Public Function IkreDpnVytvorIcpe(ByVal IkreDpnVytvorIcpe1 As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeType) As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeOdpovedType
        Dim inValue As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeRequest = New MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeRequest()
        inValue.IkreDpnVytvorIcpe = IkreDpnVytvorIcpe1
        ' The cast is needed because the interface member is implemented under a different public
        ' name, and going through the interface dispatches to the explicit implementation above.
        Dim retVal As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeResponse = CType(Me,MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1).IkreDpnVytvorIcpe(inValue)
        Return retVal.IkreDpnVytvorIcpeOdpoved
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function DpnSpravaIcpe_IkreDpnSpravaIcpePortTypev1_IkreDpnVytvorIcpeAsync(ByVal request As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeResponse) Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVytvorIcpeAsync
        Return MyBase.Channel.IkreDpnVytvorIcpeAsync(request)
    End Function
    
    ''' <summary>
    ''' Unlike the synchronous form, the task yields the whole response message, so after awaiting
    ''' it the caller reads IkreDpnVytvorIcpeOdpoved itself.
    ''' </summary>
    Public Function IkreDpnVytvorIcpeAsync(ByVal IkreDpnVytvorIcpe As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeType) As System.Threading.Tasks.Task(Of MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeResponse)
        Dim inValue As MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeRequest = New MelvoVan.DpnSpravaIcpe.IkreDpnVytvorIcpeRequest()
        inValue.IkreDpnVytvorIcpe = IkreDpnVytvorIcpe
        Return CType(Me,MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1).IkreDpnVytvorIcpeAsync(inValue)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function DpnSpravaIcpe_IkreDpnSpravaIcpePortTypev1_IkreDpnVratIcpe(ByVal request As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeRequest) As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeResponse Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVratIcpe
        Return MyBase.Channel.IkreDpnVratIcpe(request)
    End Function
    
    ''' <summary>
    ''' Follows the same wrap, call and unwrap sequence as IkreDpnVytvorIcpe, using the
    ''' IkreDpnVratIcpe request and response messages.
    ''' </summary>
    Public Function IkreDpnVratIcpe(ByVal IkreDpnVratIcpe1 As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeType) As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeOdpovedType
        Dim inValue As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeRequest = New MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeRequest()
        inValue.IkreDpnVratIcpe = IkreDpnVratIcpe1
        Dim retVal As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeResponse = CType(Me,MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1).IkreDpnVratIcpe(inValue)
        Return retVal.IkreDpnVratIcpeOdpoved
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function DpnSpravaIcpe_IkreDpnSpravaIcpePortTypev1_IkreDpnVratIcpeAsync(ByVal request As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeResponse) Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVratIcpeAsync
        Return MyBase.Channel.IkreDpnVratIcpeAsync(request)
    End Function
    
    ''' <summary>
    ''' Returns the task for the full response, not the unwrapped body.
    ''' </summary>
    Public Function IkreDpnVratIcpeAsync(ByVal IkreDpnVratIcpe As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeType) As System.Threading.Tasks.Task(Of MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeResponse)
        Dim inValue As MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeRequest = New MelvoVan.DpnSpravaIcpe.IkreDpnVratIcpeRequest()
        inValue.IkreDpnVratIcpe = IkreDpnVratIcpe
        Return CType(Me,MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1).IkreDpnVratIcpeAsync(inValue)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function DpnSpravaIcpe_IkreDpnSpravaIcpePortTypev1_IkreDpnZneplatniIcpe(ByVal request As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest) As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnZneplatniIcpe
        Return MyBase.Channel.IkreDpnZneplatniIcpe(request)
    End Function
    
    ''' <summary>
    ''' Follows the same wrap, call and unwrap sequence for the third operation; the 1 suffix only
    ''' keeps the parameter name apart from the method name.
    ''' </summary>
    Public Function IkreDpnZneplatniIcpe(ByVal IkreDpnZneplatniIcpe1 As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeType) As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeOdpovedType
        Dim inValue As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest = New MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest()
        inValue.IkreDpnZneplatniIcpe = IkreDpnZneplatniIcpe1
        Dim retVal As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse = CType(Me,MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1).IkreDpnZneplatniIcpe(inValue)
        Return retVal.IkreDpnZneplatniIcpeOdpoved
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function DpnSpravaIcpe_IkreDpnSpravaIcpePortTypev1_IkreDpnZneplatniIcpeAsync(ByVal request As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse) Implements MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnZneplatniIcpeAsync
        Return MyBase.Channel.IkreDpnZneplatniIcpeAsync(request)
    End Function
    
    ''' <summary>
    ''' The task carries the whole IkreDpnZneplatniIcpeResponse, so the caller unwraps it.
    ''' </summary>
    Public Function IkreDpnZneplatniIcpeAsync(ByVal IkreDpnZneplatniIcpe As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeType) As System.Threading.Tasks.Task(Of MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse)
        Dim inValue As MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest = New MelvoVan.DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest()
        inValue.IkreDpnZneplatniIcpe = IkreDpnZneplatniIcpe
        Return CType(Me,MelvoVan.DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1).IkreDpnZneplatniIcpeAsync(inValue)
    End Function
End Class
End Namespace
