' Exposes one remote operation through a WCF ClientBase proxy. Callers either pass a ready
' IkreDpnVratDetailPripaduRequest to the interface members, or pass only the
' IkreDpnVratDetailPripaduType body to the public overloads, which wrap it in a new request and
' route it through the interface members to the channel. The synchronous overload returns only
' IkreDpnVratDetailPripaduOdpoved; the asynchronous one returns a task of the whole response.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace DpnVratDetailPripadu
    
    ''' <summary>
    ''' The class is both proxy and contract implementation; as with any ClientBase, an instance
    ''' whose channel has faulted cannot serve further calls and must be replaced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IkreDpnVratDetailPripaduPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1)
        Implements MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1
        
        ''' <summary>
        ''' Takes the endpoint from application configuration, which must then define exactly one
        ''' client endpoint for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address given here replaces the one in the named configuration entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry: binding and address come entirely from the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Explicit contract implementation, hidden from normal IntelliSense listing; every
        ''' synchronous request reaches the channel here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratDetailPripadu_IkreDpnVratDetailPripaduPortTypev1_IkreDpnVratDetailPripadu(ByVal request As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest) As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse Implements MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1.IkreDpnVratDetailPripadu
            Return MyBase.Channel.IkreDpnVratDetailPripadu(request)
        End Function
        
        Public Function IkreDpnVratDetailPripadu(ByVal IkreDpnVratDetailPripadu1 As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduType) As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduOdpovedType
            Dim inValue As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest = New MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest()
            inValue.IkreDpnVratDetailPripadu = IkreDpnVratDetailPripadu1
            ' Casting Me to the interface dispatches to the explicit implementation above, so the
            ' call reaches MyBase.Channel instead of recursing into this overload.
            Dim retVal As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse = CType(Me,MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1).IkreDpnVratDetailPripadu(inValue)
            Return retVal.IkreDpnVratDetailPripaduOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnVratDetailPripadu_IkreDpnVratDetailPripaduPortTypev1_IkreDpnVratDetailPripaduAsync(ByVal request As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse) Implements MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1.IkreDpnVratDetailPripaduAsync
            Return MyBase.Channel.IkreDpnVratDetailPripaduAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous overload, the task yields the whole response wrapper, so callers
        ''' read IkreDpnVratDetailPripaduOdpoved themselves after awaiting.
        ''' </summary>
        Public Function IkreDpnVratDetailPripaduAsync(ByVal IkreDpnVratDetailPripadu As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduType) As System.Threading.Tasks.Task(Of MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse)
            Dim inValue As MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest = New MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest()
            inValue.IkreDpnVratDetailPripadu = IkreDpnVratDetailPripadu
            Return CType(Me,MelvoVan.DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1).IkreDpnVratDetailPripaduAsync(inValue)
        End Function
    End Class
End Namespace
