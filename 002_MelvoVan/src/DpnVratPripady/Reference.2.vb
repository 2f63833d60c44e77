' Declares the WCF client contract for a second SOAP service, together with the enums its XML
' messages use. Five lookups each come as a blocking method and a Task-returning Async twin
' sharing one Action, and all ten methods return IkreDpnVratPripadyDleIcpeResponse, so every reply
' goes through one type. The namespace keeps its own copies of ItemChoiceType, KanalIdType,
' StatusKodType and TypKlientaType, with the same members and order as in DpnVratPodani, and adds
' AplikacniStatusKodType and ChybaSubKodType. The copies are distinct CLR types, so under Option
' Strict a value passed between the namespaces needs an explicit CType, which keeps the integer.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace DpnVratPripady
    
    ''' <summary>
    ''' Three-valued, unlike StatusKodType, which has only OK and CHYBA. Mapping one onto the other
    ''' by integer lines up only for OK = 0 and CHYBA = 1, since VAROVANI = 2 has no counterpart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        OK
        
        CHYBA
        
        VAROVANI
    End Enum
    
    ''' <summary>
    ''' Members serialize by name, underscores included, so PREKROCEN_CAS is sent exactly as
    ''' written. Integers run from 0 to 8 in declaration order, ending with SPECIFIKACE_V_POPISU.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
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
    
    ''' <summary>
    ''' ConfigurationName ties this interface to a client endpoint in configuration. Each blocking
    ''' operation lists five abstract known types, leaving out the two extra ones that DpnVratPodani
    ''' registers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnVratPripadyPortType-v1", Namespace:="urn:cz:isvs:cssz:services:IkreDpnVratPripady:v1", ConfigurationName:="DpnVratPripady.IkreDpnVratPripadyPortTypev1")>  _
    Public Interface IkreDpnVratPripadyPortTypev1
        
        ''' <summary>
        ''' Uses XmlSerializer with fault support. The five known types let the serializer handle
        ''' the abstract request and response base types in the message body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPripadyDleIcpe", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratPripadyDleIcpe(ByVal request As IkreDpnVratPripadyDleIcpeRequest) As IkreDpnVratPripadyDleIcpeResponse
        
        ''' <summary>
        ''' Paired with IkreDpnVratPripadyDleIcpe by the shared Action; awaiting it yields the same
        ''' response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPripadyDleIcpe", ReplyAction:="*")>  _
        Function IkreDpnVratPripadyDleIcpeAsync(ByVal request As IkreDpnVratPripadyDleIcpeRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPripadyDleIcpeResponse)
        
        ''' <summary>
        ''' Differs from IkreDpnVratPripadyDleIcpe in its request type and Action; the reply type is
        ''' the same.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPripadyDleRc", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratPripadyDleRc(ByVal request As IkreDpnVratPripadyDleRcRequest) As IkreDpnVratPripadyDleIcpeResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratPripadyDleRc under the same Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPripadyDleRc", ReplyAction:="*")>  _
        Function IkreDpnVratPripadyDleRcAsync(ByVal request As IkreDpnVratPripadyDleRcRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPripadyDleIcpeResponse)
        
        ''' <summary>
        ''' Takes its own request type and Action but returns the shared reply type, so its result
        ''' is read exactly like the other lookups.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratCiziPripadyDleRc", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratCiziPripadyDleRc(ByVal request As IkreDpnVratCiziPripadyDleRcRequest) As IkreDpnVratPripadyDleIcpeResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratCiziPripadyDleRc, matched to it by the identical Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratCiziPripadyDleRc", ReplyAction:="*")>  _
        Function IkreDpnVratCiziPripadyDleRcAsync(ByVal request As IkreDpnVratCiziPripadyDleRcRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPripadyDleIcpeResponse)
        
        ''' <summary>
        ''' The request type is IkreDpnVratPripadDleCislaRozhodnutiRequest, but the reply is still
        ''' IkreDpnVratPripadyDleIcpeResponse, the same shape that every other operation here
        ''' returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPripadDleCislaRozhodnuti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratPripadDleCislaRozhodnuti(ByVal request As IkreDpnVratPripadDleCislaRozhodnutiRequest) As IkreDpnVratPripadyDleIcpeResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratPripadDleCislaRozhodnuti.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPripadDleCislaRozhodnuti", ReplyAction:="*")>  _
        Function IkreDpnVratPripadDleCislaRozhodnutiAsync(ByVal request As IkreDpnVratPripadDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPripadyDleIcpeResponse)
        
        ''' <summary>
        ''' The last operation in this contract; it likewise returns
        ''' IkreDpnVratPripadyDleIcpeResponse and carries the same five known types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratCiziPripadDleCislaRozhodnuti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratCiziPripadDleCislaRozhodnuti(ByVal request As IkreDpnVratCiziPripadDleCislaRozhodnutiRequest) As IkreDpnVratPripadyDleIcpeResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratCiziPripadDleCislaRozhodnuti, paired by the shared Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratCiziPripadDleCislaRozhodnuti", ReplyAction:="*")>  _
        Function IkreDpnVratCiziPripadDleCislaRozhodnutiAsync(ByVal request As IkreDpnVratCiziPripadDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPripadyDleIcpeResponse)
        
    End Interface
    
    ''' <summary>
    ''' Copy of the choice-identifier enum. Member names must equal the element names they stand
    ''' for, and IncludeInSchema:=false keeps it out of schemas.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        ChybaSubKod
        
        VarovaniSubKod
        
        VysledekSubKod
    End Enum
    
    ''' <summary>
    ''' Same members and order as the other copies, so the integers agree; for example, CzechPoint =
    ''' 7 in each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        PortalIKR
        
        IKRWS
        
        ePodani
        
        ''' <summary>
        ''' XmlEnum supplies the hyphenated XML text that the identifier cannot contain.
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
    End Enum
    
    ''' <summary>
    ''' An unassigned value reads as OK, because OK is member 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        OK
        
        CHYBA
    End Enum
    
    ''' <summary>
    ''' Serialized by member name; FO = 0 through PZS = 4, matching the other copies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypKlientaType
        
        FO
        
        PO
        
        OSVC
        
        OVM
        
        PZS
    End Enum
    
End Namespace
