Namespace NpVratNeukonceneNp

    ''' <summary>
    ''' Request and reply messages of the unfinished-case lookups. XmlElement repeats the
    ''' namespace, which Mono reads only from there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratNeukonceneNpDleRcRequest

        ''' <summary>
        ''' With the unwrapped contract, this single body member is the whole SOAP body. It goes on
        ''' the wire as an element named after the field, in the schema namespace. Order 0 marks it
        ''' as the only part.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
        Public IkreNpVratNeukonceneNpDleRc As IkreNpVratNeukonceneNpDleRcType
    End Class

    ''' <summary>
    ''' This is the request for the lookup by decision number. It has only the implicit
    ''' parameterless constructor, so callers create it empty and then set its one body field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest

        ''' <summary>
        ''' With no ElementName given, the field name is the element name on the wire. Renaming this
        ''' field therefore changes the message the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
        Public IkreNpVratNeukonceneNpDleCislaRozhodnuti As IkreNpVratNeukonceneNpDleCislaRozhodnutiType
    End Class

    ''' <summary>
    ''' Reply message shared by both lookups.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreNpVratNeukonceneNpDleRcResponse

        ''' <summary>
        ''' The client reads this reply body after the call. It keeps its default of Nothing when
        ''' the reply carries no matching element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
        Public IkreNpVratNeukonceneNpOdpoved As IkreNpVratNeukonceneNpOdpovedType

        ''' <summary>
        ''' The serializer needs this parameterless constructor to create the reply before it fills
        ''' the body field.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' This constructor wraps an existing reply body in the message. It stores the reference as
        ''' given, without copying it.
        ''' </summary>
        Public Sub New(ByVal IkreNpVratNeukonceneNpOdpoved As IkreNpVratNeukonceneNpOdpovedType)
            MyBase.New
            Me.IkreNpVratNeukonceneNpOdpoved = IkreNpVratNeukonceneNpOdpoved
        End Sub
    End Class

End Namespace
