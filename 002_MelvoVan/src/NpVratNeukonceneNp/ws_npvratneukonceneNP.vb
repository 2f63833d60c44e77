' Defines XML-serializable request types that carry an Icpe and a CisloRozhodnuti, and a WCF
' client for two operations of the IkreNpVratNeukonceneNpPortTypev1 contract: DleRc and
' DleCislaRozhodnuti. A caller builds a body object, sets its PozadavekData and passes it to a
' convenience method on the client. That method wraps the body in a request message and calls the
' interface method, which forwards the message to ClientBase.Channel. The synchronous form then
' unwraps IkreNpVratNeukonceneNpOdpoved from the response. Both operations share the
' IkreNpVratNeukonceneNpDleRcResponse message type, and every property setter raises a change
' notification through the inherited RaisePropertyChanged.
Imports System.ServiceModel
Imports System.CodeDom.Compiler
Imports System.Xml.Serialization

Namespace NpVratNeukonceneNp
  ''' <summary>
  ''' Request body for the DleCislaRozhodnuti operation; its only own element is PozadavekData, and
  ''' RaisePropertyChanged comes from IkreDpnPozadavekAbstractType. The XmlType namespace is the
  ''' namespace the serializer writes for this type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
  Public Class IkreNpVratNeukonceneNpDleCislaRozhodnutiType
      Inherits MelvoVan.NpVratNeukonceneNp.IkreDpnPozadavekAbstractType

    Private pozadavekDataField As IkreNpVratNeukonceneNpDleCislaRozhodnutiDataType

    ''' <summary>
    ''' Order fixes where the element is placed in the serialized sequence; once any member of a
    ''' class sets Order, XmlSerializer refuses to build a serializer unless every element member of
    ''' that class sets it too.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PozadavekData() As IkreNpVratNeukonceneNpDleCislaRozhodnutiDataType
      Get
        Return Me.pozadavekDataField
      End Get
      Set
        ' The value is stored before the notification is raised, so a handler that reads
        ' PozadavekData sees the new value; the event fires on every assignment, including the
        ' same value or Nothing.
        Me.pozadavekDataField = value
        Me.RaisePropertyChanged("PozadavekData")
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Holds the two lookup strings, written in the order Icpe then CisloRozhodnuti; a string left as
  ''' Nothing is left out of the XML rather than written as an empty element.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
  Public Class IkreNpVratNeukonceneNpDleCislaRozhodnutiDataType
      Inherits MelvoVan.NpVratNeukonceneNp.IkrPozadavekDataAbstractType

    Private icpeField As String

    Private cisloRozhodnutiField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Icpe() As String
      Get
        Return Me.icpeField
      End Get
      Set
        Me.icpeField = value
        Me.RaisePropertyChanged("Icpe")
      End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CisloRozhodnuti() As String
      Get
        Return Me.cisloRozhodnutiField
      End Get
      Set
        Me.cisloRozhodnutiField = value
        Me.RaisePropertyChanged("CisloRozhodnuti")
      End Set
    End Property
  End Class

  ''' <summary>
  ''' WCF client for the contract; ClientBase owns the channel, and each operation has an explicit
  ''' interface implementation plus a convenience overload that takes the bare body.
  ''' </summary>
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
   Public Class IkreNpVratNeukonceneNpPortTypev1Client 
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1)
        Implements MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1
    
        ''' <summary>
        ''' Uses the endpoint configured for this contract in the application configuration;
        ''' construction fails if the configuration does not pick out a single one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    
        ''' <summary>
        ''' Picks a named endpoint from configuration, so several endpoints for this contract can
        ''' coexist.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
    
        ''' <summary>
        ''' Takes binding and behaviour from the named configuration but sends to remoteAddress
        ''' instead of the configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
    
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
    
        ''' <summary>
        ''' Needs no configuration file: binding and address are supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
    
        ''' <summary>
        ''' Implements the interface member under a different name and is hidden from normal
        ''' IntelliSense, so callers normally reach it only through the convenience overload or an
        ''' interface reference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratNeukonceneNp_IkreNpVratNeukonceneNpPortTypev1_IkreNpVratNeukonceneNpDleRc(ByVal request As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest) As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse Implements MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleRc
            ' The channel is created from the endpoint on first access of Channel, and the message
            ' goes out as is.
            Return MyBase.Channel.IkreNpVratNeukonceneNpDleRc(request)
        End Function
    
        ''' <summary>
        ''' Convenience form: wraps the body, sends it, and returns only the answer part. For
        ''' example, a body B becomes inValue.IkreNpVratNeukonceneNpDleRc = B, goes through the
        ''' channel, and retVal.IkreNpVratNeukonceneNpOdpoved is returned.
        ''' </summary>
        Public Function IkreNpVratNeukonceneNpDleRc(ByVal IkreNpVratNeukonceneNpDleRc1 As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcType) As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpOdpovedType
            Dim inValue As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest = New MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest()
            inValue.IkreNpVratNeukonceneNpDleRc = IkreNpVratNeukonceneNpDleRc1
            ' The cast is needed because the implementing method has a different name; calling
            ' through the interface dispatches to the explicit implementation above.
            Dim retVal As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse = CType(Me,MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1).IkreNpVratNeukonceneNpDleRc(inValue)
            Return retVal.IkreNpVratNeukonceneNpOdpoved
        End Function
    
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratNeukonceneNp_IkreNpVratNeukonceneNpPortTypev1_IkreNpVratNeukonceneNpDleRcAsync(ByVal request As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse) Implements MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleRcAsync
            Return MyBase.Channel.IkreNpVratNeukonceneNpDleRcAsync(request)
        End Function
    
        ''' <summary>
        ''' Unlike the synchronous form, this returns the task of the whole response message, so the
        ''' caller reads IkreNpVratNeukonceneNpOdpoved after awaiting it.
        ''' </summary>
        Public Function IkreNpVratNeukonceneNpDleRcAsync(ByVal IkreNpVratNeukonceneNpDleRc As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcType) As System.Threading.Tasks.Task(Of MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse)
            Dim inValue As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest = New MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest()
            inValue.IkreNpVratNeukonceneNpDleRc = IkreNpVratNeukonceneNpDleRc
            Return CType(Me,MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1).IkreNpVratNeukonceneNpDleRcAsync(inValue)
        End Function
    
        ''' <summary>
        ''' The response type is the same DleRc response message as in the other operation, so both
        ''' operations unwrap the same IkreNpVratNeukonceneNpOdpoved member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratNeukonceneNp_IkreNpVratNeukonceneNpPortTypev1_IkreNpVratNeukonceneNpDleCislaRozhodnuti(ByVal request As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest) As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse Implements MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleCislaRozhodnuti
            Return MyBase.Channel.IkreNpVratNeukonceneNpDleCislaRozhodnuti(request)
        End Function
    
        ''' <summary>
        ''' Same wrap, send and unwrap sequence as the DleRc overload, but the body goes into the
        ''' IkreNpVratNeukonceneNpDleCislaRozhodnuti member of the request message.
        ''' </summary>
        Public Function IkreNpVratNeukonceneNpDleCislaRozhodnuti(ByVal IkreNpVratNeukonceneNpDleCislaRozhodnuti1 As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiType) As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpOdpovedType
            Dim inValue As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest = New MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest()
            inValue.IkreNpVratNeukonceneNpDleCislaRozhodnuti = IkreNpVratNeukonceneNpDleCislaRozhodnuti1
            Dim retVal As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse = CType(Me,MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1).IkreNpVratNeukonceneNpDleCislaRozhodnuti(inValue)
            Return retVal.IkreNpVratNeukonceneNpOdpoved
        End Function
    
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NpVratNeukonceneNp_IkreNpVratNeukonceneNpPortTypev1_IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync(ByVal request As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse) Implements MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync
            Return MyBase.Channel.IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync(request)
        End Function
    
        ''' <summary>
        ''' Returns the undelivered task of the full response; no unwrapping happens here.
        ''' </summary>
        Public Function IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync(ByVal IkreNpVratNeukonceneNpDleCislaRozhodnuti As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiType) As System.Threading.Tasks.Task(Of MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse)
            Dim inValue As MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest = New MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest()
            inValue.IkreNpVratNeukonceneNpDleCislaRozhodnuti = IkreNpVratNeukonceneNpDleCislaRozhodnuti
            Return CType(Me,MelvoVan.NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1).IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync(inValue)
        End Function
    End Class
End Namespace
