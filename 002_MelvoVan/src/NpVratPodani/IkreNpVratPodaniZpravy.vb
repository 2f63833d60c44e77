Namespace NpVratPodani

    ''' <summary>
    ''' Request and reply messages of the submission queries. XmlElement repeats the
    ''' namespace, which Mono reads only from there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratPodaniDleIcpeRequest

        ''' <summary>
        ''' With IsWrapped:=false no wrapper element is written, so this member is itself the child
        ''' of the SOAP body. Order:=0 fixes its place among the body members, and this class has
        ''' only this one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratPodaniDleIcpe As IkreNpVratPodaniDleIcpeType
    End Class

    ''' <summary>
    ''' Request of the query by decision number. It has the same shape as the request above: an
    ''' unwrapped message whose single body member makes up the whole body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratPodaniDleCislaRozhodnutiRequest

        ''' <summary>
        ''' No ElementName is given, so the XML element takes the field name as written. Renaming
        ''' the field therefore changes the element the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratPodaniDleCislaRozhodnuti As IkreNpVratPodaniDleCislaRozhodnutiType
    End Class

    ''' <summary>
    ''' Request of the Rc query, with one unwrapped body member like the other requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratPodaniDleRcRequest

        ''' <summary>
        ''' The element name and namespace come from this field and its attributes. The data inside
        ''' it is laid out by IkreNpVratPodaniDleRcType below.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratPodaniDleRc As IkreNpVratPodaniDleRcType
    End Class

    ''' <summary>
    ''' Request of the submission-detail query, built the same way as the requests above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratDetailPodaniRequest

        ''' <summary>
        ''' The type of this member decides which element the body carries; nothing else in the
        ''' class tells the requests apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratDetailPodani As IkreNpVratDetailPodaniType
    End Class

    ''' <summary>
    ''' Request of the case-detail query, again a single unwrapped body member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratDetailPripaduRequest

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratDetailPripadu As IkreNpVratDetailPripaduType
    End Class

    ''' <summary>
    ''' Reply message shared by the three list queries.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratPodaniDleIcpeResponse

        ''' <summary>
        ''' The element is read from the reply body in the schema namespace. If the body lacks this
        ''' element, the member stays Nothing, so readers should check it before use.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratPodaniOdpoved As IkreNpVratPodaniOdpovedType

        ''' <summary>
        ''' The parameterless constructor is used when a reply is read: the message is created empty
        ''' and the member is filled from the body afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Wraps a ready body. It stores the reference it is given, not a copy, and a Nothing
        ''' argument is stored as it is.
        ''' </summary>
        Public Sub New(ByVal IkreNpVratPodaniOdpoved As IkreNpVratPodaniOdpovedType)
            MyBase.New
            Me.IkreNpVratPodaniOdpoved = IkreNpVratPodaniOdpoved
        End Sub
    End Class

    ''' <summary>
    ''' Reply of the submission-detail query. Its one body member holds the whole reply element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratDetailPodaniResponse

        ''' <summary>
        ''' The element name must match the reply element exactly. Otherwise the member stays
        ''' Nothing after reading.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratDetailPodaniOdpoved As IkreNpVratDetailPodaniOdpovedType

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the given body by reference, like the constructor of the list reply.
        ''' </summary>
        Public Sub New(ByVal IkreNpVratDetailPodaniOdpoved As IkreNpVratDetailPodaniOdpovedType)
            MyBase.New
            Me.IkreNpVratDetailPodaniOdpoved = IkreNpVratDetailPodaniOdpoved
        End Sub
    End Class

    ''' <summary>
    ''' Reply of the case-detail query, with the same layout as the other replies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratDetailPripaduResponse

        ''' <summary>
        ''' Holds the reply element, or Nothing when the body has no element of this name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
        Public IkreNpVratDetailPripaduOdpoved As IkreNpVratDetailPripaduOdpovedType

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal IkreNpVratDetailPripaduOdpoved As IkreNpVratDetailPripaduOdpovedType)
            MyBase.New
            Me.IkreNpVratDetailPripaduOdpoved = IkreNpVratDetailPripaduOdpoved
        End Sub
    End Class

    ''' <summary>
    ''' Request data of the Rc query as an XmlSerializer type; XmlType puts it in the query's
    ''' namespace. RaisePropertyChanged is not declared here, so it comes from
    ''' IkreDpnPozadavekAbstractType along with the common request fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")>  _
    Public Class IkreNpVratPodaniDleRcType
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' The backing field is assigned only in the setter below, so every change made through the
        ''' class raises the notification.
        ''' </summary>
        Private pozadavekDataField As IkreNpVratPodaniDleRcDataType

        ''' <summary>
        ''' Order:=0 places this element first among this class's own elements; the elements
        ''' inherited from the base class are written before it. XmlSerializer requires Order on
        ''' every element member of the class once one member uses it, so a new element added here
        ''' needs its own Order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpVratPodaniDleRcDataType
            Get
                ' Returns Nothing until a value has been set.
                Return Me.pozadavekDataField
            End Get
            Set
                ' The value is stored before the notification is raised, so a handler that reads
                ' PozadavekData sees the new value. The event fires even when the same value is
                ' set again.
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class

End Namespace
