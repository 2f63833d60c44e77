' Types of the DpnVratDetailPripadu service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), the service contract, and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnVratDetailPripadu
    
    ''' <summary>
    ''' This contract is the configuration key and the wire identity for the detail operation.
    ''' ConfigurationName must match the client endpoint entry, and Name and Namespace must match
    ''' the published portType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnVratDetailPripaduPortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreDpnVratDetailPripadu:v1", ConfigurationName:="DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1")>  _
    Public Interface IkreDpnVratDetailPripaduPortTypev1
        
        ''' <summary>
        ''' The Action is a plain name and any reply action is accepted. Bodies and fault details go
        ''' through XmlSerializer. The five ServiceKnownType entries make the abstract Ikr base
        ''' types known to that serializer for this operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratDetailPripadu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratDetailPripadu(ByVal request As IkreDpnVratDetailPripaduRequest) As IkreDpnVratDetailPripaduResponse
        
        ''' <summary>
        ''' Task-returning twin of the call above. It has the same Action and request message, so
        ''' callers choose blocking or awaiting without any change on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratDetailPripadu", ReplyAction:="*")>  _
        Function IkreDpnVratDetailPripaduAsync(ByVal request As IkreDpnVratDetailPripaduRequest) As System.Threading.Tasks.Task(Of IkreDpnVratDetailPripaduResponse)
    End Interface
    
    ' Same type as DpnPripravPodani.AplikacniStatusKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        ''' <summary>
        ''' Serialized by member name. Its numeric values 0, 1 and 2 matter only inside .NET, where
        ''' 0 (OK) is the default of an unset field.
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
    ' Same type as DpnNotifikace.ItemChoiceType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        ''' <summary>
        ''' Excluded from exported schema by IncludeInSchema false. Its members exist only as .NET
        ''' identifiers, not as an XML type.
        ''' </summary>
        ChybaSubKod
        
        VarovaniSubKod
        
        VysledekSubKod
        
    End Enum    
    ' Same type as DpnPripravPodani.KanalIdType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        PortalIKR
        
        IKRWS
        
        ePodani
        
        ''' <summary>
        ''' XmlEnum maps the member to the hyphenated text e-Podatelna that no identifier can spell.
        ''' eVypravna below is handled the same way. Any other text arriving here that no member
        ''' accepts makes deserialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("e-Podatelna")>  _
        ePodatelna
        
        <System.Xml.Serialization.XmlEnumAttribute("e-Vypravna")>  _
        eVypravna
        
        MPSV
        
        B2B
        
        CzechPoint
        
        ISDS
        
        AccessPoint
        
        ZUR
        
        UI3001
        
        PortalWeb
        
        SIP
        
        MIP
        
        ISIM
        
        EVCZ
        
    End Enum    
    ' Same type as DpnNotifikace.StatusKodType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        ''' <summary>
        ''' This two-value status is distinct from the three-value AplikacniStatusKodType, although
        ''' both live in the same XML namespace.
        ''' </summary>
        OK
        
        CHYBA
        
    End Enum    
    ' Same type as DpnPripravPodani.TypKlientaType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypKlientaType
        
        FO
        
        PO
        
        OSVC
        
        OVM
        
        PZS
        
        OVM_FO
        
        OVM_PFO
        
    End Enum    
    ' Same type as DpnPripravPodani.DruhPrilohyType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum DruhPrilohyType
        
        ''' <summary>
        ''' Members serialize under their own names, such as LEKARSKA_ZPRAVA. Adding or renaming a
        ''' member changes which XML texts deserialize.
        ''' </summary>
        LEKARSKA_ZPRAVA
        
        PROPOUSTECI_ZPRAVA
        
        JINA
        
    End Enum    
    ' Same type as DpnPripravPodani.KodDruhuNemociType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KodDruhuNemociType
        
        ''' <summary>
        ''' First member URZ has value 0, so an unset field of this type reads as URZ rather than as
        ''' missing.
        ''' </summary>
        URZ
        
        NEM
        
    End Enum    
    ' Same type as DpnPripravPodani.PriznakType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cssz.cz/baseTypes")>  _
    Public Enum PriznakType
        
        ''' <summary>
        ''' Declared in a base-types namespace rather than IkrMessageTypes. A field of this type
        ''' therefore carries that namespace in its XML type. The members A and N travel as those
        ''' single letters.
        ''' </summary>
        A
        
        N
        
    End Enum    
    ' Same type as DpnPripravPodani.SpravcePojisteniType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum SpravcePojisteniType
        
        ''' <summary>
        ''' Member names cannot begin with a digit, so each member takes an Item prefix and XmlEnum
        ''' supplies the digits as wire text. The numeric value is the position, not the code:
        ''' Item104 is 3 but serializes as 104, so CInt on a member never yields the code.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("101")>  _
        Item101
        
        <System.Xml.Serialization.XmlEnumAttribute("102")>  _
        Item102
        
        <System.Xml.Serialization.XmlEnumAttribute("103")>  _
        Item103
        
        <System.Xml.Serialization.XmlEnumAttribute("104")>  _
        Item104
        
        <System.Xml.Serialization.XmlEnumAttribute("105")>  _
        Item105
        
        ''' <summary>
        ''' Item199 directly follows Item105, so its underlying value is 5 while its wire text is
        ''' 199. Inserting a member above it shifts that number but not the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("199")>  _
        Item199
        
    End Enum    
    ''' <summary>
    ''' The body is unwrapped, so the single member element is the direct child of the SOAP body,
    ''' with no operation-named wrapper around it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratDetailPripaduRequest
        
        ''' <summary>
        ''' The operation namespace differs from the shared-type namespace. Order 0 places this only
        ''' body part first.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratDetailPripadu:v1", Order:=0)>  _
        Public IkreDpnVratDetailPripadu As IkreDpnVratDetailPripaduType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnVratDetailPripaduResponse
        
        ''' <summary>
        ''' Read from the reply body element IkreDpnVratDetailPripaduOdpoved in the operation
        ''' namespace. It is the counterpart of the request element IkreDpnVratDetailPripadu.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratDetailPripadu:v1", Order:=0)>  _
        Public IkreDpnVratDetailPripaduOdpoved As IkreDpnVratDetailPripaduOdpovedType
    End Class
    
    ''' <summary>
    ''' Holds the two alternatives EvidencniCisloPojistence and RodneCislo, separate from the
    ''' three-member ItemChoiceType. Like that enum, it is kept out of exported schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType1
        
        EvidencniCisloPojistence
        
        RodneCislo
    End Enum
End Namespace
