' Declares the client side of a WCF SOAP contract with eight request/response operations, plus the
' enums its messages carry. Each operation comes as a blocking call and as a Task-returning call
' bound to the same Action. A caller builds the operation's request wrapper, invokes it through a
' WCF channel, and reads back IkreNpPripravPodaniRpdp1Response, which every operation here
' returns. Messages use XmlSerializer, so the enums below travel as text: the member name, or the
' XmlEnum string where one is given. Wire names come from the attribute strings, not the VB
' identifiers, so those strings have to keep matching what the service expects.
Option Strict On
Option Explicit On


Namespace NpPripravPodani
    
    ''' <summary>
    ''' ServiceContract Name and Namespace form the port type's qualified name on the wire.
    ''' ConfigurationName is the key a client endpoint in configuration uses to select this
    ''' contract. Changing any of the three strings breaks matching with the service or with the
    ''' config file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreNpPripravPodaniPortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreNpPripravPodani:v1", ConfigurationName:="NpPripravPodani.IkreNpPripravPodaniPortTypev1")>  _
    Public Interface IkreNpPripravPodaniPortTypev1
        
        ''' <summary>
        ''' The Action string is the SOAP action sent with the request, and ReplyAction * lets the
        ''' client accept a reply carrying any action. XmlSerializerFormat with SupportFaults makes
        ''' both the messages and declared faults use XmlSerializer. The ServiceKnownType list
        ''' registers six abstract types with that serializer so polymorphic parts of the request
        ''' and response graph can be resolved.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpdp1", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniRpdp1(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpdp1Request) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Shares its Action with the blocking method above, so WCF merges the pair into one
        ''' operation with a synchronous and a Task-based form. The serializer format and known
        ''' types declared on the blocking method therefore govern this call too. The Action strings
        ''' of the pair must stay identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpdp1", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniRpdp1Async(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpdp1Request) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' Takes its own request wrapper but returns the same response type as the first operation.
        ''' One response-handling path therefore serves this call as well.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpdp2", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniRpdp2(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpdp2Request) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Awaiting the returned task yields the same response object the blocking call would
        ''' return. A SOAP fault surfaces as an exception when the task is awaited, not as a
        ''' returned value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpdp2", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniRpdp2Async(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpdp2Request) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' Each operation block carries its own copy of the six-type known-type list. A type added
        ''' for polymorphic serialization has to be added to every block that needs it, not just
        ''' one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniPdp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniPdp(ByVal request As NpPripravPodani.IkreNpPripravPodaniPdpRequest) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' The Task form of the operation above; it relies on the serializer settings declared on
        ''' its blocking twin.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniPdp", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniPdpAsync(ByVal request As NpPripravPodani.IkreNpPripravPodaniPdpRequest) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' Example: a request built as IkreNpPripravPodaniRpop1Request goes out with action
        ''' IkreNpPripravPodaniRpop1. The reply is read as IkreNpPripravPodaniRpdp1Response, the
        ''' same type the Rpdp1 operation returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpop1", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniRpop1(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpop1Request) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Asynchronous form of the operation above, matched to it through the shared Action
        ''' string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpop1", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniRpop1Async(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpop1Request) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' Same shape as the previous operation, differing only in the request wrapper type and the
        ''' Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpop2", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniRpop2(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpop2Request) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Asynchronous counterpart, returning a task of the shared response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniRpop2", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniRpop2Async(ByVal request As NpPripravPodani.IkreNpPripravPodaniRpop2Request) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' The Action string here uses mixed case, while the matching member of TypPodaniNpType is
        ''' spelled PTNP. These two names are independent strings and are not derived from each
        ''' other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniPtNp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniPtNp(ByVal request As NpPripravPodani.IkreNpPripravPodaniPtNpRequest) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Task-returning form; it must keep the same Action as its blocking twin or WCF treats
        ''' them as separate operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniPtNp", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniPtNpAsync(ByVal request As NpPripravPodani.IkreNpPripravPodaniPtNpRequest) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' Another operation with the shared response type and the same six known types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniPhdzd", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniPhdzd(ByVal request As NpPripravPodani.IkreNpPripravPodaniPhdzdRequest) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Asynchronous counterpart of the operation above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniPhdzd", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniPhdzdAsync(ByVal request As NpPripravPodani.IkreNpPripravPodaniPhdzdRequest) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
        ''' <summary>
        ''' Last of the eight operations; its request type IkreNpPripravPodaniHolNpRequest is the
        ''' only thing besides the Action that sets it apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniHolNp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpPripravPodaniHolNp(ByVal request As NpPripravPodani.IkreNpPripravPodaniHolNpRequest) As NpPripravPodani.IkreNpPripravPodaniRpdp1Response
        
        ''' <summary>
        ''' Task-returning form of the final operation, bound to it by the shared Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpPripravPodaniHolNp", ReplyAction:="*")>  _
        Function IkreNpPripravPodaniHolNpAsync(ByVal request As NpPripravPodani.IkreNpPripravPodaniHolNpRequest) As System.Threading.Tasks.Task(Of NpPripravPodani.IkreNpPripravPodaniRpdp1Response)
        
    End Interface
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Two-value flag that XmlSerializer writes as the text A or N in the baseTypes namespace.
    ''' Because names, not numbers, go on the wire, reordering members leaves the XML unchanged but
    ''' renaming one does not. An unassigned field of this type holds A, the zero member.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cssz.cz/baseTypes")>  _
    Public Enum PriznakType
        
        '''<remarks/>
        A
        
        '''<remarks/>
        N
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Choice-identifier enum whose member names equal the names of alternative elements.
    ''' IncludeInSchema false keeps it out of exported schemas. The serializer uses these names to
    ''' pick or report which element is present, so renaming a member breaks that mapping.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType2
        
        '''<remarks/>
        ChybaSubKod
        
        '''<remarks/>
        VarovaniSubKod
        
        '''<remarks/>
        VysledekSubKod
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' XmlEnum supplies the wire text for members whose XML value contains a hyphen, which a VB
    ''' identifier cannot. For example, ePodatelna is written and read as e-Podatelna, while the
    ''' other members appear exactly as named. Reading a value not listed here makes deserialization
    ''' throw.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        '''<remarks/>
        PortalIKR
        
        '''<remarks/>
        IKRWS
        
        '''<remarks/>
        ePodani
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("e-Podatelna")>  _
        ePodatelna
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("e-Vypravna")>  _
        eVypravna
        
        '''<remarks/>
        MPSV
        
        '''<remarks/>
        B2B
        
        '''<remarks/>
        CzechPoint
        
        '''<remarks/>
        ISDS
        
        '''<remarks/>
        AccessPoint
        
        '''<remarks/>
        ZUR
        
        '''<remarks/>
        UI3001
        
        '''<remarks/>
        PortalWeb
        
        '''<remarks/>
        SIP
        
        '''<remarks/>
        MIP
        
        '''<remarks/>
        ISIM
        
        '''<remarks/>
        EVCZ
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Choice identifiers in the XML Signature namespace. Item maps to ##any:, the serializer's
    ''' marker for an element outside the listed names; the X509 members name the specific elements.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        '''<remarks/>
        X509CRL
        
        '''<remarks/>
        X509Certificate
        
        '''<remarks/>
        X509IssuerSerial
        
        '''<remarks/>
        X509SKI
        
        '''<remarks/>
        X509SubjectName
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Same pattern for a second set of signature alternatives: Item stands for any unlisted
    ''' element and each other member names one specific element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        '''<remarks/>
        KeyName
        
        '''<remarks/>
        KeyValue
        
        '''<remarks/>
        MgmtData
        
        '''<remarks/>
        PGPData
        
        '''<remarks/>
        RetrievalMethod
        
        '''<remarks/>
        SPKIData
        
        '''<remarks/>
        X509Data
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Three-way choice identifier in the signature namespace; Item again covers any element not
    ''' named by the other two members.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        '''<remarks/>
        PGPKeyID
        
        '''<remarks/>
        PGPKeyPacket
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Identifies which of the two alternative date elements a message holds. The value, not
    ''' element order, tells the serializer which name to write.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        '''<remarks/>
        DatumOcekavanehoPorodu
        
        '''<remarks/>
        DatumPorodu
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Two-value status in the message-types namespace. An unassigned field defaults to OK, the
    ''' zero member. It is a distinct type from the three-value application status used elsewhere.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Choice identifier for three alternative elements in the IkreNpMessages namespace; member
    ''' names must equal the element names.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType1
        
        '''<remarks/>
        NarizenaKarantena
        
        '''<remarks/>
        NemuzePecovatODite
        
        '''<remarks/>
        Onemocnela
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Eight members that correspond by name to the eight operations of the contract above. For
    ''' example, RPDP2 pairs with IkreNpPripravPodaniRpdp2 and HOLNP with IkreNpPripravPodaniHolNp.
    ''' Nothing in code links them, so adding an operation does not add a member.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypPodaniNpType
        
        '''<remarks/>
        RPDP1
        
        '''<remarks/>
        RPDP2
        
        '''<remarks/>
        PDP
        
        '''<remarks/>
        RPOP1
        
        '''<remarks/>
        RPOP2
        
        '''<remarks/>
        PTNP
        
        '''<remarks/>
        PHDZD
        
        '''<remarks/>
        HOLNP
    End Enum
    
End Namespace


Namespace NpPripravPodani
    
    ''' <summary>
    ''' Members with underscores such as OVM_FO have no XmlEnum, so the underscore appears in the
    ''' XML text exactly as written.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypKlientaType
        
        '''<remarks/>
        FO
        
        '''<remarks/>
        PO
        
        '''<remarks/>
        OSVC
        
        '''<remarks/>
        OVM
        
        '''<remarks/>
        PZS
        
        '''<remarks/>
        OVM_FO
        
        '''<remarks/>
        OVM_PFO
    End Enum
    
End Namespace
