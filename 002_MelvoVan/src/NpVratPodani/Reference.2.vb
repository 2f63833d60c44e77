' Declares a WCF client contract with five operations, each offered as a blocking call and as a
' Task-returning call. It also declares the enumerations that the XmlSerializer maps to fixed text
' values in SOAP messages and B2B XML documents. Each enum member serializes as its own name
' unless an XmlEnum attribute gives a different wire text, and reading any text not listed throws,
' so each member list is the exact set of accepted values. The namespaces aaa, bbb, ccc, ddd, eee,
' fff and ggg each hold their own copy of the CommonB2B enumerations. A plain endpoint selector
' and a JSON error contract sit alongside them.
Option Strict On
Option Explicit On


Namespace NpVratPodani

    ''' <summary>
    ''' The client endpoint configuration must name this contract by its ConfigurationName,
    ''' NpVratPodani.IkreNpVratPodaniPortTypev1. Name and Namespace give the port type identity on
    ''' the wire, so changing either breaks matching with the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(Name:="IkreNpVratPodaniPortType-v1", [Namespace]:="urn:cz:isvs:cssz:services:IkreNpVratPodani:v1", ConfigurationName:="NpVratPodani.IkreNpVratPodaniPortTypev1")>  _
    Public Interface IkreNpVratPodaniPortTypev1
        
        ''' <summary>
        ''' Action is sent as the SOAP action of the request, and ReplyAction "*" accepts a reply
        ''' whatever its action. XmlSerializerFormat makes this operation use the XmlSerializer
        ''' instead of the data contract serializer, which is why the XmlType and XmlEnum attributes
        ''' on the types below take effect. SupportFaults lets declared faults be read with the same
        ''' serializer. The ServiceKnownType entries register the abstract base types with the
        ''' serializer for this operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratPodaniDleIcpe", ReplyAction:="*")>  _
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PripadAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreNpVratPodaniDleIcpe(ByVal request As IkreNpVratPodaniDleIcpeRequest) As IkreNpVratPodaniDleIcpeResponse
        
        ''' <summary>
        ''' Shares its Action string with the blocking method, so WCF treats the two as one
        ''' operation and a caller may use either form. The serializer and known-type attributes are
        ''' set only on the blocking twin.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratPodaniDleIcpe", ReplyAction:="*")>  _
        Function IkreNpVratPodaniDleIcpeAsync(ByVal request As IkreNpVratPodaniDleIcpeRequest) As System.Threading.Tasks.Task(Of IkreNpVratPodaniDleIcpeResponse)
        
        ''' <summary>
        ''' The lookup by this key returns the same response type as IkreNpVratPodaniDleIcpe, so
        ''' results of both lookups can be handled by one code path. A change to that response type
        ''' affects both operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratPodaniDleCislaRozhodnuti", ReplyAction:="*")>  _
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PripadAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreNpVratPodaniDleCislaRozhodnuti(ByVal request As IkreNpVratPodaniDleCislaRozhodnutiRequest) As IkreNpVratPodaniDleIcpeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratPodaniDleCislaRozhodnuti", ReplyAction:="*")>  _
        Function IkreNpVratPodaniDleCislaRozhodnutiAsync(ByVal request As IkreNpVratPodaniDleCislaRozhodnutiRequest) As System.Threading.Tasks.Task(Of IkreNpVratPodaniDleIcpeResponse)
        
        ''' <summary>
        ''' This third lookup variant also replies with IkreNpVratPodaniDleIcpeResponse, so that
        ''' type now serves three operations and must stay compatible with all of their replies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratPodaniDleRc", ReplyAction:="*")>  _
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PripadAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreNpVratPodaniDleRc(ByVal request As IkreNpVratPodaniDleRcRequest) As IkreNpVratPodaniDleIcpeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratPodaniDleRc", ReplyAction:="*")>  _
        Function IkreNpVratPodaniDleRcAsync(ByVal request As IkreNpVratPodaniDleRcRequest) As System.Threading.Tasks.Task(Of IkreNpVratPodaniDleIcpeResponse)
        
        ''' <summary>
        ''' Unlike the three lookups above, this detail operation has its own request and response
        ''' types. It repeats the same serializer and known-type setup.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratDetailPodani", ReplyAction:="*")>  _
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PripadAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreNpVratDetailPodani(ByVal request As IkreNpVratDetailPodaniRequest) As IkreNpVratDetailPodaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratDetailPodani", ReplyAction:="*")>  _
        Function IkreNpVratDetailPodaniAsync(ByVal request As IkreNpVratDetailPodaniRequest) As System.Threading.Tasks.Task(Of IkreNpVratDetailPodaniResponse)
        
        ''' <summary>
        ''' Second detail operation, again with dedicated request and response types. Its attribute
        ''' set matches the other operations, so a known type added to one operation has to be added
        ''' to each operation that needs it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratDetailPripadu", ReplyAction:="*")>  _
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PripadAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(PodaniAbstractNpType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrOdpovedAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekDataAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkreHlavickaAbstractType))>  _
        <System.ServiceModel.ServiceKnownTypeAttribute(GetType(IkrPozadavekAbstractType))>  _
        Function IkreNpVratDetailPripadu(ByVal request As IkreNpVratDetailPripaduRequest) As IkreNpVratDetailPripaduResponse
        
        ''' <summary>
        ''' As with every Task-returning twin here, the Task completes with the deserialized reply.
        ''' If the call raises a communication error or SOAP fault, that exception surfaces when the
        ''' Task is awaited.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="IkreNpVratDetailPripadu", ReplyAction:="*")>  _
        Function IkreNpVratDetailPripaduAsync(ByVal request As IkreNpVratDetailPripaduRequest) As System.Threading.Tasks.Task(Of IkreNpVratDetailPripaduResponse)
        
    End Interface
    
    ''' <summary>
    ''' IncludeInSchema false keeps this enum out of any exported schema, so it exists only on the
    ''' .NET side. ChybaSubKod is 0, which is also what an unassigned field of this type holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        ChybaSubKod
        
        VarovaniSubKod
        
        VysledekSubKod
    End Enum
    
    ''' <summary>
    ''' Like ItemChoiceType, this is kept out of exported schemas. It is a separate type because it
    ''' belongs to the IkreNpMessages namespace rather than IkrMessageTypes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType1
        
        DatumOcekavanehoPorodu
        
        DatumPorodu
    End Enum
    
    ''' <summary>
    ''' Third schema-hidden enum of this kind, with three members. NarizenaKarantena is 0 and so is
    ''' the default of an unset field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType2
        
        NarizenaKarantena
        
        NemuzePecovatODite
        
        Onemocnela
    End Enum
    
    ''' <summary>
    ''' The order of members fixes their integer values, so inserting a member in the middle
    ''' renumbers the later ones for any code that stores the integer rather than the text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum KanalIdType
        
        ''' <summary>
        ''' Members without XmlEnum serialize as their exact, case-sensitive name. Renaming
        ''' PortalIKR would therefore change the text written and make the old text fail to read.
        ''' </summary>
        PortalIKR
        
        IKRWS
        
        ePodani
        
        ''' <summary>
        ''' The wire text is e-Podatelna, with a hyphen that a Visual Basic identifier cannot
        ''' contain. Renaming the member leaves the XML unchanged, whereas editing the attribute
        ''' text changes what is sent and accepted.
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
    
    ''' <summary>
    ''' A two-value flag written as the letter A or N. Any other text, including a lowercase letter,
    ''' fails to deserialize. A is 0, so an unassigned PriznakType field reads as A.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cssz.cz/baseTypes")>  _
    Public Enum PriznakType
        
        A
        
        N
    End Enum
    
    ''' <summary>
    ''' OK is 0, so a StatusKodType field never set by the deserializer holds OK rather than CHYBA.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum StatusKodType
        
        OK
        
        CHYBA
    End Enum
    
    ''' <summary>
    ''' Underscored members such as OVM_FO serialize with the underscore, because no XmlEnum
    ''' attribute overrides the name.
    ''' </summary>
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
    
    ''' <summary>
    ''' Eight codes, from RPDP1 at 0 to HOLNP at 7. The text is what travels in XML, so only stored
    ''' integers depend on this order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum TypPodaniNpType
        
        RPDP1
        
        RPDP2
        
        PDP
        
        RPOP1
        
        RPOP2
        
        PTNP
        
        PHDZD
        
        HOLNP
    End Enum
    
End Namespace

Namespace aaa
    
    ''' <summary>
    ''' Wire codes are the XmlEnum texts, not the integer values, because members are numbered by
    ''' position. Item11, which carries "-1", has integer value 4, and Item10, which carries "-10",
    ''' has value 8. Code that needs the numeric code must take it from the XmlEnum text rather than
    ''' cast the member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        ''' <summary>
        ''' The name Item11 stands for the code "-1", not eleven. Likewise Item21 is "-2", Item91 is
        ''' "-9" and Item10 is "-10", so match on the member and never on the digits in its name.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' Lowercase member names are the wire values themselves. poj is 0 and partner is 8.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
End Namespace

Namespace bbb
    
    ''' <summary>
    ''' This copy has the same codes as MelvoVan.aaa. A response containing "-4" fails to
    ''' deserialize here, because only the eee and fff copies define it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' Same nine members in the same order as the aaa copy, so a value can be moved between the
    ''' copies by an integer cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' M is 0 and P is 1. Only these uppercase letters are accepted when reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/FakturaZaObdobiB2B")>  _
    Public Enum druhObdobiTyp
        
        M
        
        P
    End Enum
    
End Namespace

Namespace ccc
    
    ''' <summary>
    ''' Same nine codes and same member order as the aaa copy, so an integer cast between the two
    ''' keeps each code. The copies are still distinct types and need that cast or a conversion by
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' Identical member order to every other TypSubjektuTyp copy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
End Namespace

Namespace ddd
    
    ''' <summary>
    ''' Another copy without "-4". Its ordinals match aaa, bbb, ccc and ggg, where Item91 is 7 and
    ''' Item10 is 8.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' Reading accepts only the two exact MIME strings named in the XmlEnum attributes.
    ''' applicationpdf is 0, so an unset field means PDF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/SeznamRegPojistencuB2B")>  _
    Public Enum formatVystupuType
        
        <System.Xml.Serialization.XmlEnumAttribute("application/pdf")>  _
        applicationpdf
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
    End Enum
    
End Namespace

Namespace eOckovani.Engine
    ''' <summary>
    ''' Carries no serialization attributes, so it is used only in code.
    ''' </summary>
    Public Enum Endpoint
        ''' <summary>
        ''' None is 0, so an Endpoint field left unassigned selects no real target until it is set.
        ''' </summary>
        None
        PublicTest
        CertTest
        Produkce
    End Enum
End Namespace

Namespace eOckovani.Entity
    ''' <summary>
    ''' Declares the JSON shape of an error reply as three properties, with the JSON key of each
    ''' given by its JsonProperty attribute.
    ''' </summary>
    Public Interface IResponseErrorModel
        <Newtonsoft.Json.JsonProperty("kodChyby")>
        Property KodChyby() As String
        <Newtonsoft.Json.JsonProperty("popisChyby")>
        Property PopisChyby() As String
        ''' <summary>
        ''' Typed as a List of Object, so Json.NET fills each detail entry with its own form of an
        ''' untyped value, such as a JObject for an object or a primitive for a string or number.
        ''' Callers must check each entry's runtime type.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("detailChyby")>
        Property DetailChyby() As System.Collections.Generic.List(Of Object)
    End Interface
End Namespace

Namespace eee
    
    ''' <summary>
    ''' This copy adds Item4 for "-4", so from that member on its integer values are one higher than
    ''' in the copies without it. Casting aaa.Item91 (7) to this type by integer yields Item4, which
    ''' writes "-4" instead of "-9". Convert between copies by member name, for example with the
    ''' text from ToString, instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        ''' <summary>
        ''' Inserted between Item3 and Item91, which moves Item91 to 8 and Item10 to 9 in this copy.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("-4")>  _
        Item4
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' Single member, so a document whose content type is anything other than exactly text/plain
    ''' fails to deserialize into this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum TypDatovehoObsahuOdpovedSKTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
    End Enum
    
    ''' <summary>
    ''' Accepts application/pdf and nothing else. Since it is the only member, every value of this
    ''' type serializes to that text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum TypDatovehoObsahuOdpovedVKTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("application/pdf")>  _
        applicationpdf
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' Three accepted content types, in the order text/plain (0), text/xml (1) and application/zip
    ''' (2). A file of any other type cannot be described with this enum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum typDatovehoObsahuSouboruTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
        
        <System.Xml.Serialization.XmlEnumAttribute("text/xml")>  _
        textxml
        
        <System.Xml.Serialization.XmlEnumAttribute("application/zip")>  _
        applicationzip
    End Enum
    
End Namespace

Namespace fff
    
    ''' <summary>
    ''' Identical member list and order to the eee copy, including Item4. An integer cast between
    ''' eee and fff keeps every code, but between fff and the copies without Item4 it holds only up
    ''' to Item3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-4")>  _
        Item4
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' Same single text/plain value as the eee copy. The two remain separate .NET types even though
    ''' their XML type names match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum TypDatovehoObsahuOdpovedSKTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum TypDatovehoObsahuOdpovedVKTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("application/pdf")>  _
        applicationpdf
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' Same three content types and order as the eee copy, so an integer cast between the two keeps
    ''' each value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum typDatovehoObsahuSouboruTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
        
        <System.Xml.Serialization.XmlEnumAttribute("text/xml")>  _
        textxml
        
        <System.Xml.Serialization.XmlEnumAttribute("application/zip")>  _
        applicationzip
    End Enum
    
End Namespace

Namespace ggg
    
    ''' <summary>
    ''' Lacks Item4, like the aaa to ddd copies, so a "-4" read with this type throws, and its
    ''' Item91 is 7 as in aaa.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' poj through partner have the same order in all seven TypSubjektuTyp copies, so integer casts
    ''' between them always keep the value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' This duplicates druhObdobiTyp in MelvoVan.bbb and shares its XML type name and namespace,
    ''' so the two cannot be used in one serializer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xmlns.gemsystem.cz/FakturaZaObdobiB2B")>  _
    Public Enum druhObdobiTyp
        
        ''' <summary>
        ''' Member order matches the bbb copy, so an integer cast between the two maps M to M and P
        ''' to P.
        ''' </summary>
        M
        
        P
    End Enum
    
End Namespace
