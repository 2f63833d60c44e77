' Declares the client-side WCF contract for one SOAP service, plus the XML-serialized enums its
' messages use. Each of the four operations appears twice: once as a blocking method and once as a
' Task-returning Async method with the same Action, and WCF pairs the two as one operation. The
' blocking method carries the serializer-format and known-type attributes. Three of the four
' operations reply with the same response type, so their results can be handled alike. Each enum
' member maps to a fixed XML string, so member names and XmlEnum texts decide what goes on the
' wire, and declaration order decides each member's integer.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace DpnVratPodani
    
    ''' <summary>
    ''' ConfigurationName must match the contract named by a client endpoint in the application
    ''' configuration, or a channel built from that endpoint will not find this interface. Name and
    ''' Namespace set the SOAP port type that this proxy targets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnVratPodaniPortType-v1", Namespace:="urn:cz:isvs:cssz:services:IkreDpnVratPodani:v1", ConfigurationName:="DpnVratPodani.IkreDpnVratPodaniPortTypev1")>  _
    Public Interface IkreDpnVratPodaniPortTypev1
        
        ''' <summary>
        ''' XmlSerializerFormat switches WCF from DataContractSerializer to XmlSerializer, which is
        ''' what makes the XmlEnum texts on the enums below take effect. SupportFaults lets SOAP
        ''' faults be read with that same serializer. The seven ServiceKnownType entries register
        ''' abstract base types so the serializer can handle them in message bodies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPodaniDleIcpe", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratPodaniDleIcpe(ByVal request As IkreDpnVratPodaniDleIcpeRequest) As IkreDpnVratPodaniDleIcpeResponse
        
        ''' <summary>
        ''' WCF pairs this Task-returning method with IkreDpnVratPodaniDleIcpe by name and shared
        ''' Action, so it carries only the operation attribute. Awaiting it yields the same response
        ''' type as the blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPodaniDleIcpe", ReplyAction:="*")>  _
        Function IkreDpnVratPodaniDleIcpeAsync(ByVal request As IkreDpnVratPodaniDleIcpeRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPodaniDleIcpeResponse)
        
        ''' <summary>
        ''' Takes its own request type but returns IkreDpnVratPodaniDleIcpeResponse, the same reply
        ''' type as IkreDpnVratPodaniDleIcpe, so one routine can process the replies of both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPodaniDleRc", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratPodaniDleRc(ByVal request As IkreDpnVratPodaniDleRcRequest) As IkreDpnVratPodaniDleIcpeResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratPodaniDleRc; it is paired by the shared Action and returns a
        ''' Task of the shared reply type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPodaniDleRc", ReplyAction:="*")>  _
        Function IkreDpnVratPodaniDleRcAsync(ByVal request As IkreDpnVratPodaniDleRcRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPodaniDleIcpeResponse)
        
        ''' <summary>
        ''' Also replies with IkreDpnVratPodaniDleIcpeResponse, making three of the four operations
        ''' share that type. Its known-type list is identical to the other operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPodaniPripadu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratPodaniPripadu(ByVal request As IkreDpnVratPodaniPripaduRequest) As IkreDpnVratPodaniDleIcpeResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratPodaniPripadu, paired with it through the same Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratPodaniPripadu", ReplyAction:="*")>  _
        Function IkreDpnVratPodaniPripaduAsync(ByVal request As IkreDpnVratPodaniPripaduRequest) As System.Threading.Tasks.Task(Of IkreDpnVratPodaniDleIcpeResponse)
        
        ''' <summary>
        ''' The only operation in this contract with a response type of its own,
        ''' IkreDpnVratDetailPodaniResponse. Code that handles the other three replies therefore
        ''' cannot be reused here unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratDetailPodani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratDetailPodani(ByVal request As IkreDpnVratDetailPodaniRequest) As IkreDpnVratDetailPodaniResponse
        
        ''' <summary>
        ''' Async twin of IkreDpnVratDetailPodani; its Task resolves to
        ''' IkreDpnVratDetailPodaniResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratDetailPodani", ReplyAction:="*")>  _
        Function IkreDpnVratDetailPodaniAsync(ByVal request As IkreDpnVratDetailPodaniRequest) As System.Threading.Tasks.Task(Of IkreDpnVratDetailPodaniResponse)
        
    End Interface
    
    ''' <summary>
    ''' IncludeInSchema:=false keeps this enum out of generated schemas. XmlSerializer uses an enum
    ''' like this as a choice identifier, reading each member name as the XML element name it stands
    ''' for, so renaming a member changes which element is written or recognised.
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
    ''' Members without XmlEnum serialize as their own names, so a rename changes the text sent, and
    ''' incoming text matching no member fails deserialization. Integers follow declaration order,
    ''' from PortalIKR = 0 to ISIM = 15.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        PortalIKR
        
        IKRWS
        
        ePodani
        
        ''' <summary>
        ''' A hyphen cannot appear in a VB identifier, so XmlEnum maps the XML text e-Podatelna to
        ''' this member in both directions.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("e-Podatelna")>  _
        ePodatelna
        
        ''' <summary>
        ''' Same mapping for the hyphenated text e-Vypravna; dropping the attribute would write
        ''' eVypravna instead.
        ''' </summary>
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
    ''' An unassigned field of this type holds 0, which reads as URZ, the first member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KodDruhuNemociType
        
        URZ
        
        NEM
    End Enum
    
    ''' <summary>
    ''' This type is declared in a different XML namespace from the other enums in this file, so its
    ''' schema type is qualified by that namespace. The members A and N are written as-is.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cssz.cz/baseTypes")>  _
    Public Enum PriznakType
        
        A
        
        N
    End Enum
    
    ''' <summary>
    ''' Identifiers cannot begin with a digit, so each member carries XmlEnum with its numeric text.
    ''' The wire value is that text, not the enum's integer: for example, Item199 is written as 199
    ''' even though its integer value is 5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum SpravcePojisteniType
        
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
        
        <System.Xml.Serialization.XmlEnumAttribute("199")>  _
        Item199
    End Enum
    
    ''' <summary>
    ''' Two-valued status: an unassigned value equals OK, because OK is member 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        OK
        
        CHYBA
    End Enum
    
    ''' <summary>
    ''' Serialized by member name; declaration order gives FO = 0 through PZS = 4.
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
    
    ''' <summary>
    ''' Eight members, from RDPN1 = 0 to ZPNPUS = 7, each written by name. Inserting a member in the
    ''' middle shifts the integer of every later member, which matters to any code that stores or
    ''' compares the integers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypPodaniDpnType
        
        RDPN1
        
        RDPN3
        
        PTDPN
        
        HOL
        
        ZOLUSU
        
        ZOLUSOU
        
        ZUSPVY
        
        ZPNPUS
    End Enum
    
End Namespace
