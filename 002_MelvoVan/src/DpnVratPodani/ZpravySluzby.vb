' Types of the DpnVratPodani service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnVratPodani
    
    ' Same type as DpnPripravPodani.AplikacniStatusKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        ''' <summary>
        ''' Members are written as XML text by name, so OK, CHYBA and VAROVANI must stay spelled as
        ''' in the schema and as in DpnPripravPodani.
        ''' </summary>
        OK
        
        CHYBA
        
        VAROVANI
        
    End Enum    
    ' Same type as DpnPripravPodani.ChybaSubKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum ChybaSubKodType
        
        ''' <summary>
        ''' Error subcodes mirroring DpnPripravPodani.ChybaSubKodType member for member, since both
        ''' stand for the same XML type.
        ''' </summary>
        PREKROCEN_CAS
        
        PREKROCEN_SEZNAM
        
        NENI_OPRAVNENI
        
        NEPLATNY_CAS
        
        NEPLATNA_VERZE
        
        NENI_K_DISPOZICI
        
        NEVALIDNI_DATA
        
        APLIKACNI_CHYBA
        
        SPECIFIKACE_V_POPISU
        
    End Enum    
    ' Same type as DpnPripravPodani.DruhPrilohyType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum DruhPrilohyType
        
        ''' <summary>
        ''' Attachment kinds; the three names are the XML values, so adding or renaming one changes
        ''' which documents deserialize.
        ''' </summary>
        LEKARSKA_ZPRAVA
        
        PROPOUSTECI_ZPRAVA
        
        JINA
        
    End Enum    
    ''' <summary>
    ''' Request by Icpe. IsWrapped false puts the single field directly into the SOAP body as its
    ''' only element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPodaniDleIcpeRequest
        
        ''' <summary>
        ''' The element name and the IkreDpnVratPodani schema namespace on the wire come from this
        ''' field name and this attribute.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1", Order:=0)>  _
        Public IkreDpnVratPodaniDleIcpe As IkreDpnVratPodaniDleIcpeType
    End Class
    
    ''' <summary>
    ''' Reply message with a bare body that holds only the answer element below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPodaniDleIcpeResponse
        
        ''' <summary>
        ''' Filled from the body element IkreDpnVratPodaniOdpoved when the reply is read.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1", Order:=0)>  _
        Public IkreDpnVratPodaniOdpoved As IkreDpnVratPodaniOdpovedType
    End Class
    
    ''' <summary>
    ''' Request by Rc, built the same way as the Icpe request, with one bare body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPodaniDleRcRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1", Order:=0)>  _
        Public IkreDpnVratPodaniDleRc As IkreDpnVratPodaniDleRcType
    End Class
    
    ''' <summary>
    ''' Request for the filings of one case, with one bare body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratPodaniPripaduRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1", Order:=0)>  _
        Public IkreDpnVratPodaniPripadu As IkreDpnVratPodaniPripaduType
    End Class
    
    ''' <summary>
    ''' Request for the detail of one filing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratDetailPodaniRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1", Order:=0)>  _
        Public IkreDpnVratDetailPodani As IkreDpnVratDetailPodaniType
    End Class
    
    ''' <summary>
    ''' Reply to the detail request; it has its own answer type, separate from
    ''' IkreDpnVratPodaniOdpovedType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratDetailPodaniResponse
        
        ''' <summary>
        ''' The body element IkreDpnVratDetailPodaniOdpoved in the IkreDpnVratPodani schema
        ''' namespace is read into this field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1", Order:=0)>  _
        Public IkreDpnVratDetailPodaniOdpoved As IkreDpnVratDetailPodaniOdpovedType
    End Class
End Namespace
