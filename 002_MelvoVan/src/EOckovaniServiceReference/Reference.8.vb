' Declares the client contract CuzoWebServiceSoap for a SOAP service, along with the enums its XML
' messages carry. Every operation is declared twice under the same Action: once as a blocking
' method and once as a Task-returning method. Each takes one request object and returns one
' response object. The blocking members switch the operation to XmlSerializer and register four
' known types, which is why the enums below rely on XmlType namespaces and on their member names
' as the XML text. The signature-namespace choice enums record which element an item came from,
' while the anonymous enums in the service namespace hold the allowed codes for individual fields.
Option Strict On
Option Explicit On


Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' ConfigurationName is the key WCF uses to find a client endpoint in configuration. An
    ''' endpoint's contract attribute must carry exactly this string, or creating a client from
    ''' configuration fails to find a matching endpoint. The Namespace value becomes the XML
    ''' namespace of the contract, and the server must use the same one for messages to match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo", ConfigurationName:="EOckovaniServiceReference.CuzoWebServiceSoap")>  _
    Public Interface CuzoWebServiceSoap
        
        ''' <summary>
        ''' XmlSerializerFormat replaces the default DataContractSerializer with XmlSerializer for
        ''' this operation, and SupportFaults:=true sends fault details through the same serializer.
        ''' The ServiceKnownType entries register four types with the serializer even though the
        ''' signature doesn't name them, so instances of those types can appear inside the request
        ''' or response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function SeznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.SeznamOckovaniResponse
        
        ''' <summary>
        ''' Shares the Action string and the request and response types with SeznamOckovani, which
        ''' lets WCF treat the pair as one operation with a synchronous and a Task-based entry
        ''' point. Changing the Action, request type or response type of one member without the
        ''' other breaks that pairing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="SeznamOckovani", ReplyAction:="*")>  _
        Function SeznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.SeznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.SeznamOckovaniResponse)
        
        ''' <summary>
        ''' ServiceKnownType applies only to the operation it decorates, which is why the same four
        ''' entries are repeated on every blocking member. A type added to one operation is not
        ''' known to the others.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="NacistZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function NacistZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistZaznamOckovani", ReplyAction:="*")>  _
        Function NacistZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.NacistZaznamOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function PripravitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="PripravitZaznamOckovani", ReplyAction:="*")>  _
        Function PripravitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.PripravitZaznamOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function ZalozitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZalozitZaznamOckovani", ReplyAction:="*")>  _
        Function ZalozitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZalozitZaznamOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function ZmenitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZmenitZaznamOckovani", ReplyAction:="*")>  _
        Function ZmenitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZmenitZaznamOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function ZrusitZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="ZrusitZaznamOckovani", ReplyAction:="*")>  _
        Function ZrusitZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.ZrusitZaznamOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVypisProvedenehoOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function NacistVypisProvedenehoOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest) As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="NacistVypisProvedenehoOckovani", ReplyAction:="*")>  _
        Function NacistVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.NacistVypisProvedenehoOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutZaznamOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function StahnoutZaznamOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest) As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutZaznamOckovani", ReplyAction:="*")>  _
        Function StahnoutZaznamOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.StahnoutZaznamOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVypisProvedenehoOckovani", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function StahnoutVypisProvedenehoOckovani(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest) As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="StahnoutVypisProvedenehoOckovani", ReplyAction:="*")>  _
        Function StahnoutVypisProvedenehoOckovaniAsync(ByVal request As MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.StahnoutVypisProvedenehoOckovaniResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function GetAppInfo(ByVal request As MelvoVan.EOckovaniServiceReference.GetAppInfoRequest) As MelvoVan.EOckovaniServiceReference.GetAppInfoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetAppInfo", ReplyAction:="*")>  _
        Function GetAppInfoAsync(ByVal request As MelvoVan.EOckovaniServiceReference.GetAppInfoRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.GetAppInfoResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function AppPing(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingRequest) As MelvoVan.EOckovaniServiceReference.AppPingResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="AppPing", ReplyAction:="*")>  _
        Function AppPingAsync(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.AppPingResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zruseni_dokladu_doklad_dotaz_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(nacteni_ockovani_doklad_base)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(zprava_type)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(filtr_doklady_type))>  _
        Function AppPingZEP(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingZEPRequest) As MelvoVan.EOckovaniServiceReference.AppPingZEPResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="AppPingZEP", ReplyAction:="*")>  _
        Function AppPingZEPAsync(ByVal request As MelvoVan.EOckovaniServiceReference.AppPingZEPRequest) As System.Threading.Tasks.Task(Of MelvoVan.EOckovaniServiceReference.AppPingZEPResponse)
        
    End Interface
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        ''' <summary>
        ''' Item, value 0, is the member mapped to "##any:" and used for elements that match none of
        ''' the named ones. Members without XmlEnum, starting here, are written as their own names,
        ''' so X509CRL (value 1) names the element X509CRL in the signature namespace, and renaming
        ''' a member changes the element name read and written. IncludeInSchema:=false keeps the
        ''' enum itself out of generated schema.
        ''' </summary>
        X509CRL
        
        X509Certificate
        
        X509IssuerSerial
        
        X509SKI
        
        X509SubjectName
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        ''' <summary>
        ''' Numbering restarts in each choice enum: PGPKeyID is 1 here, X509CRL is 1 in
        ''' ItemsChoiceType and KeyName is 1 in ItemsChoiceType2. Casting a value between these
        ''' enums by number therefore names a different element.
        ''' </summary>
        PGPKeyID
        
        PGPKeyPacket
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        KeyName
        
        KeyValue
        
        MgmtData
        
        PGPData
        
        RetrievalMethod
        
        SPKIData
        
        ''' <summary>
        ''' Item through X509Data run from 0 to 7 in declaration order, so inserting a member shifts
        ''' every later number.
        ''' </summary>
        X509Data
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_baseKvadrantPodani
        
        ''' <summary>
        ''' H is 0 and D is 1, in the same order as
        ''' zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani, so converting between the two by
        ''' number keeps the letter. The XML carries the letter itself.
        ''' </summary>
        H
        
        D
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_baseMistoPodani
        
        ''' <summary>
        ''' P is 0 and S is 1 here, while in nacteni_ockovani_doklad_baseStranaPodani P is 1. So
        ''' CType(nacteni_ockovani_doklad_baseStranaPodani.P,
        ''' nacteni_ockovani_doklad_baseMistoPodani) gives S; map between these enums by name, not
        ''' by number.
        ''' </summary>
        P
        
        S
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_basePuvod
        
        ''' <summary>
        ''' Standardni is 0, RucneLekarem 1 and RucnePacientem 2. A field of this type that is never
        ''' assigned holds Standardni.
        ''' </summary>
        Standardni
        
        RucneLekarem
        
        RucnePacientem
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_baseStranaPodani
        
        ''' <summary>
        ''' L is 0 and P is 1, the same order as zalozeni_ockovani_doklad_dotaz_typeStranaPodani.
        ''' </summary>
        L
        
        P
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_zkraceny_vakcinace_doklad_odpoved_typePuvod
        
        ''' <summary>
        ''' Same three members in the same order as nacteni_ockovani_doklad_basePuvod, but a
        ''' distinct type. Under Option Strict, a value from one needs an explicit conversion before
        ''' it can be stored in the other.
        ''' </summary>
        Standardni
        
        RucneLekarem
        
        RucnePacientem
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Enum notifikace
        
        ''' <summary>
        ''' Declared as a named type in the common namespace rather than anonymously, so the same
        ''' XML type can be shared by several elements. EMAIL is 0 and is what an unset field of
        ''' this type holds.
        ''' </summary>
        EMAIL
        
        SMS
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Enum pohlavi
        
        ''' <summary>
        ''' M is 0, so an unassigned field of this type reads as M.
        ''' </summary>
        M
        
        F
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Enum rob_ztotozneni
        
        ''' <summary>
        ''' XmlSerializer matches incoming text to these names exactly and case-sensitively. Text
        ''' such as ecd, or any other unlisted value, makes deserialization throw rather than fall
        ''' back to a default.
        ''' </summary>
        ECD
        
        JPDN
        
        JPDNA
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani
        
        ''' <summary>
        ''' A separate type from the nacteni KvadrantPodani enum, with H at 0 and D at 1 in the same
        ''' order.
        ''' </summary>
        H
        
        D
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typeMistoPodani
        
        ''' <summary>
        ''' P is 0 and S is 1, matching nacteni_ockovani_doklad_baseMistoPodani.
        ''' </summary>
        P
        
        S
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typePuvod
        
        ''' <summary>
        ''' Only two values exist here, Standardni 0 and RucneLekarem 1, while the read-side Puvod
        ''' enums also have RucnePacientem 2. Converting RucnePacientem to this enum with CType
        ''' yields the undefined value 2, which XmlSerializer refuses to write. Such a value must be
        ''' rejected or mapped before a request is built.
        ''' </summary>
        Standardni
        
        RucneLekarem
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typeStranaPodani
        
        ''' <summary>
        ''' L is 0 and P is 1; as with MistoPodani, letters shared across enums do not share
        ''' numbers.
        ''' </summary>
        L
        
        P
    End Enum
    
End Namespace
