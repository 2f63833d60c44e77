Namespace B2BRegistracePojistence

    ''' <summary>
    ''' Request and reply messages of RegistracePojistencePZSB2B; the bodies carry no members,
    ''' because no code fills or reads them.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class processRequest

        ''' <summary>
        ''' With IsWrapped false, this member becomes the SOAP body element directly, with no
        ''' wrapper around it. Its element name comes from the field name, not from the type name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://xmlns.gemsystem.cz/B2B/RegistracePojistencePZSB2B/1", Order:=0)>  _
        Public registracePojistencePZSB2B As registracePojistenceTyp
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class processResponse

        ''' <summary>
        ''' A reply binds to this field only if its body element has this name and namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://xmlns.gemsystem.cz/B2B/RegistracePojistencePZSB2B/1", Order:=0)>  _
        Public registracePojistencePZSB2BOdpoved As registracePojistenceResponse
    End Class

    ''' <summary>
    ''' With no members, this class is written as an empty element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/B2B/RegistracePojistencePZSB2B/1")>  _
    Public Class registracePojistenceTyp
    End Class

    ''' <summary>
    ''' XmlSerializer skips any child elements of a received reply, so this object stays empty.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/B2B/RegistracePojistencePZSB2B/1")>  _
    Public Class registracePojistenceResponse
    End Class
End Namespace
