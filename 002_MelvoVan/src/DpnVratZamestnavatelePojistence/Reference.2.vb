' Declares the WCF client contract for a service with a single operation, offered as a blocking
' method and a Task-returning Async twin under one Action, plus the XML-serialized enums its
' messages use. The enums repeat those in DpnVratPripady member for member, but as separate CLR
' types in this namespace. They therefore convert by explicit CType with matching integers; for
' example, ChybaSubKodType.NEVALIDNI_DATA is 6 in both.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace DpnVratZamestnavatelePojistence
    
    ''' <summary>
    ''' Three-valued status, where VAROVANI = 2 sits beside OK and CHYBA; an unassigned value reads
    ''' as OK.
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
    ''' Members are written by name; integers run from PREKROCEN_CAS = 0 to SPECIFIKACE_V_POPISU =
    ''' 8.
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
    ''' The ConfigurationName is split across two string literals joined with &amp;, which folds
    ''' into one constant string. A configured endpoint's contract name must match that joined text
    ''' exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnVratZamestnavatelePojistencePortType-v1", Namespace:="urn:cz:isvs:cssz:services:IkreDpnVratZamestnavatelePojistence:v1", ConfigurationName:="DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePo"& _ 
        "rtTypev1")>  _
    Public Interface IkreDpnVratZamestnavatelePojistencePortTypev1
        
        ''' <summary>
        ''' Blocking form: it uses XmlSerializer with fault support and registers the five abstract
        ''' base types as known types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratZamestnavatelePojistence", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratZamestnavatelePojistence(ByVal request As IkreDpnVratZamestnavatelePojistenceRequest) As IkreDpnVratZamestnavatelePojistenceResponse
        
        ''' <summary>
        ''' Paired with the blocking method by name and identical Action; awaiting it yields the
        ''' same response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratZamestnavatelePojistence", ReplyAction:="*")>  _
        Function IkreDpnVratZamestnavatelePojistenceAsync(ByVal request As IkreDpnVratZamestnavatelePojistenceRequest) As System.Threading.Tasks.Task(Of IkreDpnVratZamestnavatelePojistenceResponse)
        
    End Interface
    
    ''' <summary>
    ''' Choice-identifier copy: member names must equal the element names, and it is excluded from
    ''' schemas.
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
    ''' Written by member name, or by XmlEnum text for the two hyphenated values; integers run from
    ''' PortalIKR = 0 to ISIM = 15.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        PortalIKR
        
        IKRWS
        
        ePodani
        
        ''' <summary>
        ''' Maps the XML text e-Podatelna, which is not a legal identifier, onto ePodatelna.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        OK
        
        CHYBA
    End Enum
    
    ''' <summary>
    ''' FO = 0 through PZS = 4, the same order as the copies in the other namespaces.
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
