Namespace B2BOdeslaniZprav

    ''' <summary>
    ''' One request and one answered request of the message upload. No code fills them, so they
    ''' carry no members.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gem.com/b2b/wss/2")>  _
    Public Class PozadavekTyp
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gem.com/b2b/wss/2")>  _
    Public Class PozadavekOdpovedTyp
    End Class
End Namespace

Namespace B2BPrubehPojisteniDruh

    ''' <summary>
    ''' Request and reply messages of PrubehPojisteniDruhB2B; the bodies carry no members, because
    ''' no code fills or reads them.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class processRequest

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrubehPojisteniDruhB2B", Order:=0)>  _
        Public prubehPojisteniDruhB2BPozadavek As prubehPojisteniDruhB2BPozadavek
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class processResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrubehPojisteniDruhB2B", Order:=0)>  _
        Public prubehPojisteniDruhB2BOdpoved As prubehPojisteniDruhB2BOdpoved
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://xmlns.gemsystem.cz/PrubehPojisteniDruhB2B")>  _
    Public Class prubehPojisteniDruhB2BPozadavek
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://xmlns.gemsystem.cz/PrubehPojisteniDruhB2B")>  _
    Public Class prubehPojisteniDruhB2BOdpoved
    End Class
End Namespace
