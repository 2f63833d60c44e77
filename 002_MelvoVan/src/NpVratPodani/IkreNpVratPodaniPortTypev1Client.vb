Namespace NpVratPodani

    ''' <summary>
    ''' WCF client of the submission query port, made like the other Np clients: the contract
    ''' members pass the request message to the channel, the public wrappers take the body and
    ''' return the body of the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreNpVratPodaniPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1)
        Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1

        ''' <summary>
        ''' The client takes the endpoint for this contract from the application configuration.
        ''' ClientBase throws if no endpoint, or more than one, matches the contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' This is the explicit implementation of the synchronous ICPE member. Its long name keeps
        ''' it apart from the public wrapper with the short name, and EditorBrowsable Advanced keeps
        ''' it out of code completion.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratPodaniDleIcpe(ByVal request As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeRequest) As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleIcpe
            ' The full request message goes to the channel proxy that ClientBase builds. The call
            ' blocks until a reply or a fault comes back.
            Return MyBase.Channel.IkreNpVratPodaniDleIcpe(request)
        End Function

        ''' <summary>
        ''' Callers that hold only the query body use this method. The Request envelope is created
        ''' here and is dropped once the call returns.
        ''' </summary>
        Public Function IkreNpVratPodaniDleIcpe(ByVal IkreNpVratPodaniDleIcpe1 As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeType) As MelvoVan.NpVratPodani.IkreNpVratPodaniOdpovedType
            Dim inValue As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeRequest = New MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeRequest()
            inValue.IkreNpVratPodaniDleIcpe = IkreNpVratPodaniDleIcpe1
            ' The cast to the contract interface is what reaches the explicit implementation
            ' above. On the class, the short name means this wrapper, which takes a body and not a
            ' message.
            Dim retVal As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse = CType(Me,MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1).IkreNpVratPodaniDleIcpe(inValue)
            ' Only the reply body is handed back, so callers never see the Response message
            ' itself.
            Return retVal.IkreNpVratPodaniOdpoved
        End Function

        ''' <summary>
        ''' This is the asynchronous form of the ICPE lookup, and no body-level wrapper exists for
        ''' it. Async callers build the Request message themselves and read the body from the
        ''' awaited Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratPodaniDleIcpeAsync(ByVal request As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse) Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleIcpeAsync
            ' The channel's task is returned without awaiting it. The caller awaits it and unwraps
            ' the body.
            Return MyBase.Channel.IkreNpVratPodaniDleIcpeAsync(request)
        End Function

        ''' <summary>
        ''' The lookup by decision number reuses the ICPE Response type for its reply. As a result,
        ''' the ICPE, decision-number and Rc lookups all yield the same IkreNpVratPodaniOdpovedType
        ''' body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratPodaniDleCislaRozhodnuti(ByVal request As MelvoVan.NpVratPodani.IkreNpVratPodaniDleCislaRozhodnutiRequest) As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleCislaRozhodnuti
            Return MyBase.Channel.IkreNpVratPodaniDleCislaRozhodnuti(request)
        End Function

        ''' <summary>
        ''' The envelope steps match the ICPE wrapper; only the Request type and its body field
        ''' differ.
        ''' </summary>
        Public Function IkreNpVratPodaniDleCislaRozhodnuti(ByVal IkreNpVratPodaniDleCislaRozhodnuti1 As MelvoVan.NpVratPodani.IkreNpVratPodaniDleCislaRozhodnutiType) As MelvoVan.NpVratPodani.IkreNpVratPodaniOdpovedType
            Dim inValue As MelvoVan.NpVratPodani.IkreNpVratPodaniDleCislaRozhodnutiRequest = New MelvoVan.NpVratPodani.IkreNpVratPodaniDleCislaRozhodnutiRequest()
            inValue.IkreNpVratPodaniDleCislaRozhodnuti = IkreNpVratPodaniDleCislaRozhodnuti1
            ' The reply is typed as the ICPE Response, to match the contract member, and is read
            ' through the same field.
            Dim retVal As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse = CType(Me,MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1).IkreNpVratPodaniDleCislaRozhodnuti(inValue)
            Return retVal.IkreNpVratPodaniOdpoved
        End Function

        ''' <summary>
        ''' This is the async lookup by decision number, and its task also resolves to the ICPE
        ''' Response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratPodaniDleCislaRozhodnutiAsync(ByVal request As MelvoVan.NpVratPodani.IkreNpVratPodaniDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse) Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleCislaRozhodnutiAsync
            Return MyBase.Channel.IkreNpVratPodaniDleCislaRozhodnutiAsync(request)
        End Function

        ''' <summary>
        ''' This is the lookup by Rc, the third member that shares the ICPE Response type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratPodaniDleRc(ByVal request As MelvoVan.NpVratPodani.IkreNpVratPodaniDleRcRequest) As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleRc
            Return MyBase.Channel.IkreNpVratPodaniDleRc(request)
        End Function

        ''' <summary>
        ''' A new Request is built on every call and the client does not keep it, so one body object
        ''' can be passed to several calls.
        ''' </summary>
        Public Function IkreNpVratPodaniDleRc(ByVal IkreNpVratPodaniDleRc1 As MelvoVan.NpVratPodani.IkreNpVratPodaniDleRcType) As MelvoVan.NpVratPodani.IkreNpVratPodaniOdpovedType
            Dim inValue As MelvoVan.NpVratPodani.IkreNpVratPodaniDleRcRequest = New MelvoVan.NpVratPodani.IkreNpVratPodaniDleRcRequest()
            inValue.IkreNpVratPodaniDleRc = IkreNpVratPodaniDleRc1
            ' The call again goes through the interface cast, for the same reason as in the ICPE
            ' wrapper.
            Dim retVal As MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse = CType(Me,MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1).IkreNpVratPodaniDleRc(inValue)
            Return retVal.IkreNpVratPodaniOdpoved
        End Function

        ''' <summary>
        ''' This is the async Rc lookup, passed to the channel like the other async members.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratPodaniDleRcAsync(ByVal request As MelvoVan.NpVratPodani.IkreNpVratPodaniDleRcRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratPodani.IkreNpVratPodaniDleIcpeResponse) Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleRcAsync
            Return MyBase.Channel.IkreNpVratPodaniDleRcAsync(request)
        End Function

        ''' <summary>
        ''' The detail queries have their own Response types, unlike the three lookups above.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratDetailPodani(ByVal request As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniRequest) As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniResponse Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPodani
            Return MyBase.Channel.IkreNpVratDetailPodani(request)
        End Function

        ''' <summary>
        ''' This method returns the detail of one submission. It follows the same envelope steps as
        ''' the lookup wrappers, using the DetailPodani message pair.
        ''' </summary>
        Public Function IkreNpVratDetailPodani(ByVal IkreNpVratDetailPodani1 As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniType) As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniOdpovedType
            Dim inValue As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniRequest = New MelvoVan.NpVratPodani.IkreNpVratDetailPodaniRequest()
            inValue.IkreNpVratDetailPodani = IkreNpVratDetailPodani1
            Dim retVal As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniResponse = CType(Me,MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1).IkreNpVratDetailPodani(inValue)
            ' The detail reply sits in its own field, IkreNpVratDetailPodaniOdpoved, not in the
            ' field used by the lookups.
            Return retVal.IkreNpVratDetailPodaniOdpoved
        End Function

        ''' <summary>
        ''' This is the async detail query, which resolves to the DetailPodani Response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratDetailPodaniAsync(ByVal request As MelvoVan.NpVratPodani.IkreNpVratDetailPodaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratPodani.IkreNpVratDetailPodaniResponse) Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPodaniAsync
            Return MyBase.Channel.IkreNpVratDetailPodaniAsync(request)
        End Function

        ''' <summary>
        ''' This is the case-detail member, which has its own Request and Response pair.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratDetailPripadu(ByVal request As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduRequest) As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduResponse Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPripadu
            Return MyBase.Channel.IkreNpVratDetailPripadu(request)
        End Function

        ''' <summary>
        ''' This wrapper turns a case-detail query body into its Request and returns the case-detail
        ''' reply body.
        ''' </summary>
        Public Function IkreNpVratDetailPripadu(ByVal IkreNpVratDetailPripadu1 As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduType) As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduOdpovedType
            Dim inValue As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduRequest = New MelvoVan.NpVratPodani.IkreNpVratDetailPripaduRequest()
            inValue.IkreNpVratDetailPripadu = IkreNpVratDetailPripadu1
            Dim retVal As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduResponse = CType(Me,MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1).IkreNpVratDetailPripadu(inValue)
            ' The body is read from IkreNpVratDetailPripaduOdpoved, the field specific to the
            ' case-detail reply.
            Return retVal.IkreNpVratDetailPripaduOdpoved
        End Function

        ''' <summary>
        ''' This is the async case-detail query, with no body-level wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratPodani_IkreNpVratPodaniPortTypev1_IkreNpVratDetailPripaduAsync(ByVal request As MelvoVan.NpVratPodani.IkreNpVratDetailPripaduRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratPodani.IkreNpVratDetailPripaduResponse) Implements MelvoVan.NpVratPodani.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPripaduAsync
            ' The channel's task is passed through unawaited, in the same way as the other async
            ' members in this class.
            Return MyBase.Channel.IkreNpVratDetailPripaduAsync(request)
        End Function
    End Class
End Namespace
