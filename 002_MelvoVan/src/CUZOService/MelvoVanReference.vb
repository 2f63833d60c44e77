' Declares the enumerations that the CUZOService client's XML serializer uses for fixed-value
' fields, spread over three XML namespaces: the XML Signature namespace, a shared common namespace
' and the service's own namespace. Three of them are choice identifiers for signature key-info
' items. Several others are anonymous types tied to one element, which is why their names join an
' element type name and a field name. Values travel as member names, so the names must stay as
' they are, while order only decides the integers.
Option Strict On
Option Explicit On


Namespace CUZOService
    
    ''' <summary>
    ''' X509CRL through X509SubjectName must equal the element names inside an X509Data block,
    ''' because each item is written and read under the name of its tag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        X509CRL
        
        X509Certificate
        
        X509IssuerSerial
        
        X509SKI
        
        X509SubjectName
    End Enum
    
    ''' <summary>
    ''' Has the same members as CUERService.ItemsChoiceType1 but is a separate type, so the two
    ''' clients cannot share values without converting them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        PGPKeyID
        
        PGPKeyPacket
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType2
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        KeyName
        
        KeyValue
        
        MgmtData
        
        PGPData
        
        RetrievalMethod
        
        SPKIData
        
        X509Data
    End Enum
    
    ''' <summary>
    ''' PRAVIDELNE is 0, so an unassigned field of this type holds PRAVIDELNE.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum cleneni_ockovani_type
        
        PRAVIDELNE
        
        ZVLASTNI
        
        MIMORADNE
        
        DOBROVOLNE
    End Enum
    
    ''' <summary>
    ''' AnonymousType:=true marks the enum as the inline simple type of a single element, so no
    ''' named schema type stands for it. When reading, only H and D are accepted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_baseKvadrantPodani
        
        H
        
        D
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_baseMistoPodani
        
        P
        
        S
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_basePuvod
        
        Standardni
        
        RucneLekarem
        
        RucnePacientem
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_ockovani_doklad_baseStranaPodani
        
        L
        
        P
    End Enum
    
    ''' <summary>
    ''' Has the same members in the same order as nacteni_ockovani_doklad_basePuvod, so a numeric
    ''' cast between the two keeps the name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum nacteni_zkraceny_vakcinace_doklad_odpoved_typePuvod
        
        Standardni
        
        RucneLekarem
        
        RucnePacientem
    End Enum
    
    ''' <summary>
    ''' notifikace, pohlavi and rob_ztotozneni here belong to the common namespace, while
    ''' CUERService declares same-named enums in its own namespace. The XML text matches, but the
    ''' .NET types differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Enum notifikace
        
        EMAIL
        
        SMS
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Enum pohlavi
        
        M
        
        F
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/common")>  _
    Public Enum rob_ztotozneni
        
        ECD
        
        JPDN
        
        JPDNA
    End Enum
    
    ''' <summary>
    ''' The integer 2 is STAT here but ZVYSENA in CUERService.uhrada, so values must be mapped
    ''' between the two by name, not by number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum uhrada_type
        
        PACIENT
        
        ZAKLADNI
        
        ''' <summary>
        ''' The brackets are only escaped-identifier syntax; the value still serializes as STAT.
        ''' </summary>
        [STAT]
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani
        
        H
        
        D
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typeMistoPodani
        
        P
        
        S
    End Enum
    
    ''' <summary>
    ''' Holds only two of the three values of nacteni_ockovani_doklad_basePuvod. RucnePacientem (2)
    ''' has no counterpart here, and casting 2 to this type gives an undefined value that
    ''' XmlSerializer refuses to write.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typePuvod
        
        Standardni
        
        RucneLekarem
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.sukl.cz/erp/cuzo")>  _
    Public Enum zalozeni_ockovani_doklad_dotaz_typeStranaPodani
        
        L
        
        P
    End Enum
    
End Namespace
