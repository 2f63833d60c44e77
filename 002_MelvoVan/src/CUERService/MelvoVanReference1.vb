' Declares the enumerations that the CUERService client's XML serializer uses to read and write
' fixed-value elements and attributes. Two of them sit in the XML Signature namespace and record
' which child element a signature key-info item holds. The rest belong to the service's own schema
' namespace. Only Item has an explicit XmlEnum name, so every other value is written exactly as
' its member name, and renaming a member changes the XML the service receives.
Option Strict On
Option Explicit On


Namespace CUERService
    
    ''' <summary>
    ''' The member names PGPKeyID and PGPKeyPacket must equal the element names of the signature
    ''' schema, because the serializer uses them to pick the element written for each item. Member
    ''' order has no effect on the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        ''' <summary>
        ''' Item is mapped to "##any:", which stands for any other element, whatever its namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        PGPKeyID
        
        PGPKeyPacket
    End Enum
    
    ''' <summary>
    ''' IncludeInSchema:=false keeps this enum out of any schema exported from these types; it
    ''' serves only to tag items while serializing.
    ''' </summary>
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
    ''' A field of this type that is never assigned holds VEREJNE, the zero value, because members
    ''' take 0, 1, 2, 3 in declaration order; the XML carries only the name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum druh_pojisteni
        
        VEREJNE
        
        SMLUVNI_PRIPOJISTENI
        
        CESTOVNI_PRIPOJISTENI
        
        POJISTENI_EU
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum jednotka
        
        g
        
        ks
    End Enum
    
    ''' <summary>
    ''' notifikace, pohlavi and rob_ztotozneni are declared again in CUZOService under another
    ''' namespace. The types are distinct, so a value must be converted by name when moving between
    ''' the two clients.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum notifikace
        
        EMAIL
        
        SMS
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum pohlavi
        
        M
        
        F
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum rob_ztotozneni
        
        ECD
        
        JPDN
        
        JPDNA
    End Enum
    
    ''' <summary>
    ''' Reordering these eight members leaves the XML unchanged, but it shifts their integers
    ''' (KE_SCHVALENI = 0 … UZAVRENY = 7). Any code that stores or compares the integer would then
    ''' read a different state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum stav_elektronickeho_receptu
        
        KE_SCHVALENI
        
        ZAMITNUTY
        
        PREDEPSANY
        
        PRIPRAVOVANY
        
        CASTECNE_VYDANY
        
        PLNE_VYDANY
        
        NEDOKONCENY_VYDEJ
        
        UZAVRENY
    End Enum
    
    ''' <summary>
    ''' The integer 2 here is ZVYSENA, while in CUZOService.uhrada_type it is STAT. Casting the
    ''' integer between the two therefore changes meaning, and converting by name fails for the four
    ''' members the other enum lacks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum uhrada
        
        PACIENT
        
        ZAKLADNI
        
        ZVYSENA
        
        PACIENT_ZAM
        
        ZAKLADNI_ZAM
        
        ZVYSENA_ZAM
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Enum upozornit_lekare
        
        PRISTI_NAVSTEVA
        
        BEZODKLADNE
    End Enum
    
End Namespace
