Option Strict On
Option Explicit On

Imports System.Security.Permissions
Imports System.Threading
Imports System.Threading.Tasks
Imports System.Xml.Serialization

Namespace DpnNotifikace
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnNotifikacePortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreDpnNotifikace:v1", ConfigurationName:="DpnNotifikace.IkreDpnNotifikacePortTypev1")>  _
    Public Interface IkreDpnNotifikacePortTypev1
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratNotifikace", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreDpnVratNotifikace(ByVal request As IkreDpnVratNotifikaceRequest) As IkreDpnVratNotifikaceResponse
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratNotifikace", ReplyAction:="*")>  _
        Function IkreDpnVratNotifikaceAsync(ByVal request As IkreDpnVratNotifikaceRequest) As System.Threading.Tasks.Task(Of IkreDpnVratNotifikaceResponse)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPotvrdNotifikace", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)), _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))> _
        Function IkreDpnPotvrdNotifikace(ByVal request As IkreDpnPotvrdNotifikaceRequest) As IkreDpnPotvrdNotifikaceResponse
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPotvrdNotifikace", ReplyAction:="*")>  _
        Function IkreDpnPotvrdNotifikaceAsync(ByVal request As IkreDpnPotvrdNotifikaceRequest) As System.Threading.Tasks.Task(Of IkreDpnPotvrdNotifikaceResponse)
        
    End Interface

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        '''<remarks/>
        ChybaSubKod
        
        '''<remarks/>
        VarovaniSubKod
        
        '''<remarks/>
        VysledekSubKod
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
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
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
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
        
    End Enum

End Namespace

Namespace DpnPripravPodani

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
        
        '''<remarks/>
        VAROVANI
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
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

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum DruhPrilohyType
        
        '''<remarks/>
        LEKARSKA_ZPRAVA
        
        '''<remarks/>
        PROPOUSTECI_ZPRAVA
        
        '''<remarks/>
        JINA
        
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnPripravPodaniPortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreDpnPripravPodani:v1", ConfigurationName:="DpnPripravPodani.IkreDpnPripravPodaniPortTypev1")>  _
    Public Interface IkreDpnPripravPodaniPortTypev1
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniRdpn1", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniRdpn1(ByVal request As IkreDpnPripravPodaniRdpn1Request) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniRdpn1", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniRdpn1Async(ByVal request As IkreDpnPripravPodaniRdpn1Request) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniRdpn3", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniRdpn3(ByVal request As IkreDpnPripravPodaniRdpn3Request) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniRdpn3", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniRdpn3Async(ByVal request As IkreDpnPripravPodaniRdpn3Request) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniPtdpn", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniPtdpn(ByVal request As IkreDpnPripravPodaniPtdpnRequest) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniPtdpn", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniPtdpnAsync(ByVal request As IkreDpnPripravPodaniPtdpnRequest) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniHol", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniHol(ByVal request As IkreDpnPripravPodaniHolRequest) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniHol", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniHolAsync(ByVal request As IkreDpnPripravPodaniHolRequest) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZolusu", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniZolusu(ByVal request As IkreDpnPripravPodaniZolusuRequest) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZolusu", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniZolusuAsync(ByVal request As IkreDpnPripravPodaniZolusuRequest) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZolusou", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniZolusou(ByVal request As IkreDpnPripravPodaniZolusouRequest) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZolusou", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniZolusouAsync(ByVal request As IkreDpnPripravPodaniZolusouRequest) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZuspvy", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniZuspvy(ByVal request As IkreDpnPripravPodaniZuspvyRequest) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZuspvy", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniZuspvyAsync(ByVal request As IkreDpnPripravPodaniZuspvyRequest) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZpnpus", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PracovniNeschopnostAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnPripravPodaniZpnpus(ByVal request As IkreDpnPripravPodaniZpnpusRequest) As IkreDpnPripravPodaniRdpn1Response
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnPripravPodaniZpnpus", ReplyAction:="*")>  _
        Function IkreDpnPripravPodaniZpnpusAsync(ByVal request As IkreDpnPripravPodaniZpnpusRequest) As System.Threading.Tasks.Task(Of IkreDpnPripravPodaniRdpn1Response)
        
    End Interface

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        '''<remarks/>
        ChybaSubKod
        
        '''<remarks/>
        VarovaniSubKod
        
        '''<remarks/>
        VysledekSubKod
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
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

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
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

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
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

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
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

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KodDruhuNemociType
        
        '''<remarks/>
        URZ
        
        '''<remarks/>
        NEM
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cssz.cz/baseTypes")>  _
    Public Enum PriznakType
        
        '''<remarks/>
        A
        
        '''<remarks/>
        N
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum SpravcePojisteniType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("101")>  _
        Item101
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("102")>  _
        Item102
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("103")>  _
        Item103
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("104")>  _
        Item104
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("105")>  _
        Item105
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("199")>  _
        Item199
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
        
    End Enum

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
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

Namespace DpnSpravaIcpe
    
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
        
        '''<remarks/>
        VAROVANI
        
    End Enum
    
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(Name:="IkreDpnSpravaIcpePortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreDpnSpravaIcpe:v1", ConfigurationName:="DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1")>  _
    Public Interface IkreDpnSpravaIcpePortTypev1
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVytvorIcpe", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVytvorIcpe(ByVal request As IkreDpnVytvorIcpeRequest) As IkreDpnVytvorIcpeResponse
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVytvorIcpe", ReplyAction:="*")>  _
        Function IkreDpnVytvorIcpeAsync(ByVal request As IkreDpnVytvorIcpeRequest) As System.Threading.Tasks.Task(Of IkreDpnVytvorIcpeResponse)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratIcpe", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnVratIcpe(ByVal request As IkreDpnVratIcpeRequest) As IkreDpnVratIcpeResponse
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnVratIcpe", ReplyAction:="*")>  _
        Function IkreDpnVratIcpeAsync(ByVal request As IkreDpnVratIcpeRequest) As System.Threading.Tasks.Task(Of IkreDpnVratIcpeResponse)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnZneplatniIcpe", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreDpnZneplatniIcpe(ByVal request As IkreDpnZneplatniIcpeRequest) As IkreDpnZneplatniIcpeResponse
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreDpnZneplatniIcpe", ReplyAction:="*")>  _
        Function IkreDpnZneplatniIcpeAsync(ByVal request As IkreDpnZneplatniIcpeRequest) As System.Threading.Tasks.Task(Of IkreDpnZneplatniIcpeResponse)
        
    End Interface
    
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        '''<remarks/>
        ChybaSubKod
        
        '''<remarks/>
        VarovaniSubKod
        
        '''<remarks/>
        VysledekSubKod
        
    End Enum
   
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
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
        
    End Enum
    
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cssz.cz/baseTypes")>  _
    Public Enum PriznakType
        
        '''<remarks/>
        A
        
        '''<remarks/>
        N
        
    End Enum
    
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        CHYBA
        
    End Enum
    
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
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
        
    End Enum

End Namespace
