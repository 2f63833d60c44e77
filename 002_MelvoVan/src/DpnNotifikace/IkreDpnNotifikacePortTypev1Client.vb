' WCF client proxy for a service contract with two operations, IkreDpnVratNotifikace and
' IkreDpnPotvrdNotifikace, each offered in a synchronous and a Task-based form. Public convenience
' methods take a bare payload, wrap it in the matching request message and call the contract
' through an interface-typed reference to this object. That call reaches the explicit
' implementations, which forward to the channel held by ClientBase. The synchronous wrappers
' unwrap the response payload, but the async wrappers return the whole response message.
Option Strict On
Option Explicit On


Namespace DpnNotifikace
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnNotifikacePortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1)
        Implements MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1
        
        ''' <summary>
        ''' Uses the endpoint configuration that the application config declares for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string replaces the address from the named endpoint configuration; the
        ''' binding still comes from that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no config file because both the binding and the address are supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Explicit contract implementation under a prefixed name, hidden from IntelliSense;
        ''' reading MyBase.Channel creates the channel on first use, so errors from opening or
        ''' calling it surface here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnNotifikace_IkreDpnNotifikacePortTypev1_IkreDpnVratNotifikace(ByVal request As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceRequest) As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceResponse Implements MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1.IkreDpnVratNotifikace
            Return MyBase.Channel.IkreDpnVratNotifikace(request)
        End Function
        
        ''' <summary>
        ''' Takes only the payload; the request message is built here so callers never handle the
        ''' message wrapper.
        ''' </summary>
        Public Function IkreDpnVratNotifikace(ByVal IkreDpnVratNotifikace1 As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceType) As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceOdpovedType
            Dim inValue As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceRequest = New MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceRequest()
            inValue.IkreDpnVratNotifikace = IkreDpnVratNotifikace1
            ' The cast to the contract interface is required because the implementing method has a
            ' different name, so it can only be reached through the interface.
            Dim retVal As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceResponse = CType(Me,MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1).IkreDpnVratNotifikace(inValue)
            ' Returns just the payload property of the response; the response message itself is
            ' discarded.
            Return retVal.IkreDpnVratNotifikaceOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnNotifikace_IkreDpnNotifikacePortTypev1_IkreDpnVratNotifikaceAsync(ByVal request As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceResponse) Implements MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1.IkreDpnVratNotifikaceAsync
            Return MyBase.Channel.IkreDpnVratNotifikaceAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous wrapper, the task yields the full response message, so callers
        ''' read IkreDpnVratNotifikaceOdpoved themselves once it completes.
        ''' </summary>
        Public Function IkreDpnVratNotifikaceAsync(ByVal IkreDpnVratNotifikace As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceType) As System.Threading.Tasks.Task(Of MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceResponse)
            Dim inValue As MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceRequest = New MelvoVan.DpnNotifikace.IkreDpnVratNotifikaceRequest()
            inValue.IkreDpnVratNotifikace = IkreDpnVratNotifikace
            ' Routed through the interface to the explicit async implementation, which hands the
            ' request to the channel.
            Return CType(Me,MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1).IkreDpnVratNotifikaceAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnNotifikace_IkreDpnNotifikacePortTypev1_IkreDpnPotvrdNotifikace(ByVal request As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceRequest) As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceResponse Implements MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1.IkreDpnPotvrdNotifikace
            Return MyBase.Channel.IkreDpnPotvrdNotifikace(request)
        End Function
        
        ''' <summary>
        ''' Same wrap, call and unwrap sequence as IkreDpnVratNotifikace, applied to the second
        ''' operation.
        ''' </summary>
        Public Function IkreDpnPotvrdNotifikace(ByVal IkreDpnPotvrdNotifikace1 As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceType) As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceOdpovedType
            Dim inValue As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceRequest = New MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceRequest()
            inValue.IkreDpnPotvrdNotifikace = IkreDpnPotvrdNotifikace1
            Dim retVal As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceResponse = CType(Me,MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1).IkreDpnPotvrdNotifikace(inValue)
            Return retVal.IkreDpnPotvrdNotifikaceOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnNotifikace_IkreDpnNotifikacePortTypev1_IkreDpnPotvrdNotifikaceAsync(ByVal request As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceResponse) Implements MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1.IkreDpnPotvrdNotifikaceAsync
            Return MyBase.Channel.IkreDpnPotvrdNotifikaceAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the response-message task without unwrapping, matching the other async wrapper.
        ''' </summary>
        Public Function IkreDpnPotvrdNotifikaceAsync(ByVal IkreDpnPotvrdNotifikace As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceType) As System.Threading.Tasks.Task(Of MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceResponse)
            Dim inValue As MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceRequest = New MelvoVan.DpnNotifikace.IkreDpnPotvrdNotifikaceRequest()
            inValue.IkreDpnPotvrdNotifikace = IkreDpnPotvrdNotifikace
            Return CType(Me,MelvoVan.DpnNotifikace.IkreDpnNotifikacePortTypev1).IkreDpnPotvrdNotifikaceAsync(inValue)
        End Function
    End Class
End Namespace
