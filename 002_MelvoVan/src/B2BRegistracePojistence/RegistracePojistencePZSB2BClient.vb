' A WCF client proxy, built on ClientBase, sends one operation, process, to a remote service in
' both blocking and Task-based forms. Callers pass a registracePojistenceTyp. The convenience
' methods wrap it in a processRequest envelope. They then route it through the contract members
' implemented here, which hand it to the base class channel. The blocking form returns only the
' reply body, while the async form returns the whole envelope.
Option Strict On
Option Explicit On


Namespace B2BRegistracePojistence
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RegistracePojistencePZSB2BClient
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.B2BRegistracePojistence.RegistracePojistencePZSB2B)
        Implements MelvoVan.B2BRegistracePojistence.RegistracePojistencePZSB2B
        
        ''' <summary>
        ''' Endpoint binding and address come from the application's configuration for this
        ''' contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string address replaces the address in the named endpoint configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Binding and address are both supplied in code, so no configuration entry is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This contract implementation forwards the envelope unchanged to the channel and is
        ''' hidden from normal IntelliSense listings.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function B2BRegistracePojistence_RegistracePojistencePZSB2B_process(ByVal request As MelvoVan.B2BRegistracePojistence.processRequest) As MelvoVan.B2BRegistracePojistence.processResponse Implements MelvoVan.B2BRegistracePojistence.RegistracePojistencePZSB2B.process
            Return MyBase.Channel.process(request)
        End Function
        
        Public Function process(ByVal registracePojistencePZSB2B As MelvoVan.B2BRegistracePojistence.registracePojistenceTyp) As MelvoVan.B2BRegistracePojistence.registracePojistenceResponse
            Dim inValue As MelvoVan.B2BRegistracePojistence.processRequest = New MelvoVan.B2BRegistracePojistence.processRequest()
            inValue.registracePojistencePZSB2B = registracePojistencePZSB2B
            ' The cast to the contract interface reaches the implementation above, because that
            ' method is exposed publicly under a different name.
            Dim retVal As MelvoVan.B2BRegistracePojistence.processResponse = CType(Me,MelvoVan.B2BRegistracePojistence.RegistracePojistencePZSB2B).process(inValue)
            ' Only the reply body is returned, so the envelope is discarded.
            Return retVal.registracePojistencePZSB2BOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function B2BRegistracePojistence_RegistracePojistencePZSB2B_processAsync(ByVal request As MelvoVan.B2BRegistracePojistence.processRequest) As System.Threading.Tasks.Task(Of MelvoVan.B2BRegistracePojistence.processResponse) Implements MelvoVan.B2BRegistracePojistence.RegistracePojistencePZSB2B.processAsync
            Return MyBase.Channel.processAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking overload, this returns the full processResponse task, so callers
        ''' read registracePojistencePZSB2BOdpoved themselves after awaiting.
        ''' </summary>
        Public Function processAsync(ByVal registracePojistencePZSB2B As MelvoVan.B2BRegistracePojistence.registracePojistenceTyp) As System.Threading.Tasks.Task(Of MelvoVan.B2BRegistracePojistence.processResponse)
            Dim inValue As MelvoVan.B2BRegistracePojistence.processRequest = New MelvoVan.B2BRegistracePojistence.processRequest()
            inValue.registracePojistencePZSB2B = registracePojistencePZSB2B
            Return CType(Me,MelvoVan.B2BRegistracePojistence.RegistracePojistencePZSB2B).processAsync(inValue)
        End Function
    End Class
End Namespace
