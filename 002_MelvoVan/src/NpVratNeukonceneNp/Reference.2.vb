' Declares the client side of a second WCF SOAP contract with two operations, each as a blocking
' call and a Task call sharing one Action, plus the enums its messages use. Both operations go
' through XmlSerializer and return the same response type. Several enums repeat same-named ones
' from the NpPripravPodani namespace with identical XML namespaces and members. They are still
' separate CLR types, so under Option Strict a value cannot pass between the two contracts without
' an explicit conversion.
Option Strict On
Option Explicit On


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Name, Namespace and ConfigurationName identify this port type on the wire and in client
    ''' endpoint configuration; none of them is derived from the VB interface name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreNpVratNeukonceneNpPortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreNpVratNeukonceneNp:v1", ConfigurationName:="NpVratNeukonceneNp.IkreNpVratNeukonceneNpPortTypev1")>  _
    Public Interface IkreNpVratNeukonceneNpPortTypev1
        
        ''' <summary>
        ''' The known-type list has five entries here, without the submission base type the other
        ''' contract registers. Request and reply go through XmlSerializer, with faults included by
        ''' SupportFaults.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratNeukonceneNpDleRc", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpVratNeukonceneNpDleRc(ByVal request As NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest) As NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse
        
        ''' <summary>
        ''' Paired with the blocking method by its identical Action, so WCF merges them into one
        ''' operation whose serializer settings come from the blocking declaration.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratNeukonceneNpDleRc", ReplyAction:="*")>  _
        Function IkreNpVratNeukonceneNpDleRcAsync(ByVal request As NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcRequest) As System.Threading.Tasks.Task(Of NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse)
        
        ''' <summary>
        ''' Takes a different request wrapper but returns the same response type as the first
        ''' operation, so one handler can process replies from both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratNeukonceneNpDleCislaRozhodnuti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreNpVratNeukonceneNpDleCislaRozhodnuti(ByVal request As NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest) As NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse
        
        ''' <summary>
        ''' Task form of the operation above; awaiting it yields the shared response, or throws if
        ''' the service returns a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratNeukonceneNpDleCislaRozhodnuti", ReplyAction:="*")>  _
        Function IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync(ByVal request As NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of NpVratNeukonceneNp.IkreNpVratNeukonceneNpDleRcResponse)
        
    End Interface
    
End Namespace


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Three-value application status, separate from the two-value StatusKodType below even though
    ''' both share the OK and CHYBA member names and the same XML namespace. An unassigned field
    ''' holds OK.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
        
        '''<remarks/>
        VAROVANI
    End Enum
    
End Namespace


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Members are written to XML by name, so renaming one changes the text sent or expected. A
    ''' received value outside this list makes deserialization throw.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum ChybaSubKodType
        
        '''<remarks/>
        PREKROCEN_CAS
        
        '''<remarks/>
        PREKROCEN_SEZNAM
        
        '''<remarks/>
        NENI_OPRAVNENI
        
        '''<remarks/>
        NEPLATNY_CAS
        
        '''<remarks/>
        NEPLATNA_VERZE
        
        '''<remarks/>
        NENI_K_DISPOZICI
        
        '''<remarks/>
        NEVALIDNI_DATA
        
        '''<remarks/>
        APLIKACNI_CHYBA
        
        '''<remarks/>
        SPECIFIKACE_V_POPISU
    End Enum
    
End Namespace


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Single-letter members serialized as the letters themselves in the IkreNpMessages namespace;
    ''' the default value is M, the zero member.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Enum DruhDavkyNpType
        
        '''<remarks/>
        M
        
        '''<remarks/>
        T
        
        '''<remarks/>
        N
        
        '''<remarks/>
        L
        
        '''<remarks/>
        Z
    End Enum
    
End Namespace


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Choice identifier, not a schema type, as IncludeInSchema false shows. Its member names must
    ''' equal the element names they select between.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        '''<remarks/>
        ChybaSubKod
        
        '''<remarks/>
        VarovaniSubKod
        
        '''<remarks/>
        VysledekSubKod
    End Enum
    
End Namespace


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Two-value status that defaults to OK when unassigned.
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


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' XmlEnum maps ePodatelna and eVypravna to hyphenated wire text; all other members are sent
    ''' exactly as spelled.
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


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Flag serialized as the text A or N in the baseTypes namespace; an unassigned field holds A.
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


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Client-type codes written verbatim, underscores included, since no member carries an XmlEnum
    ''' override.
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


Namespace NpVratNeukonceneNp
    
    ''' <summary>
    ''' Same eight codes as the identically named enum in NpPripravPodani, but a separate CLR type.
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
