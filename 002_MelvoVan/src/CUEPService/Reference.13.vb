' Declares the enumerations that XmlSerializer maps to and from string values in SOAP messages,
' spread over the XML Signature namespace and the two service schema namespaces named in each
' XmlType attribute. Each member is written and read by its exact name, so renaming a member
' changes the value on the wire, and an incoming value with no matching member makes
' deserialization throw. Several enums repeat subsets of others with different numbers: SCHVALENY
' is 4 in stav_schvalovani_poukazu, 2 in schvaleni_stav_schvalovani_poukazu and 3 in
' zmena_stavu_schvalovani_predpisu_doklad_typeStav. Convert between these enums by member name,
' not by casting the integer.
Option Strict On
Option Explicit On


Namespace CUEPService
    
    ''' <summary>
    ''' Its members other than Item are the element names allowed inside X509Data of the XML
    ''' Signature schema, and Item, serialized as "##any:", stands for an element from any other
    ''' namespace. IncludeInSchema false keeps this helper type out of exported schemas. A variable
    ''' of this type that is never set holds 0, which is Item. The CUERService namespace declares
    ''' its own enum with the same name and members; the two are distinct types, so a value of one
    ''' must be converted by name before it is used where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        [Item]
        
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        [Item]
        
        '''<remarks/>
        PGPKeyID
        
        '''<remarks/>
        PGPKeyPacket
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false),  _
     System.SerializableAttribute()>  _
    Public Enum ItemsChoiceType2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        [Item]
        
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum lecebna_pomucka_repasovana
        
        '''<remarks/>
        NOVA
        
        '''<remarks/>
        REPASOVANA
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum zpusob_vyporadani_reklamace_zp
        
        '''<remarks/>
        VRACEN
        
        '''<remarks/>
        VYMENEN
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.SerializableAttribute()>  _
    Public Enum druh_pojisteni
        
        '''<remarks/>
        NEZADANO
        
        '''<remarks/>
        VEREJNE
        
        '''<remarks/>
        SMLUVNI_PRIPOJISTENI
        
        '''<remarks/>
        CESTOVNI_PRIPOJISTENI
        
        '''<remarks/>
        POJISTENI_EU
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.SerializableAttribute()>  _
    Public Enum notifikace
        
        '''<remarks/>
        EMAIL
        
        '''<remarks/>
        SMS
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.SerializableAttribute()>  _
    Public Enum rob_ztotozneni
        
        '''<remarks/>
        ECD
        
        '''<remarks/>
        JPDN
        
        '''<remarks/>
        JPDNA
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.SerializableAttribute()>  _
    Public Enum pohlavi
        
        '''<remarks/>
        M
        
        '''<remarks/>
        F
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum stav_schvalovani_poukazu
        
        '''<remarks/>
        NEVYZADUJE_SCHVALENI
        
        '''<remarks/>
        KE_SCHVALENI
        
        '''<remarks/>
        PREVZATO_ZP
        
        '''<remarks/>
        INFORMACE_PRO_ZP
        
        '''<remarks/>
        SCHVALENY
        
        '''<remarks/>
        ZAMITNUTY
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.SerializableAttribute()>  _
    Public Enum typ_prilohy
        
        '''<remarks/>
        CENKAL
        
        '''<remarks/>
        TECHPOP
        
        '''<remarks/>
        ZDRDOK
        
        '''<remarks/>
        OST
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.SerializableAttribute()>  _
    Public Enum typ_pristupujiciho
        
        '''<remarks/>
        LEKAR
        
        '''<remarks/>
        LEKARNIK
        
        '''<remarks/>
        PACIENT
        
        '''<remarks/>
        PRAC_ZP
        
        '''<remarks/>
        POLICIE
        
        '''<remarks/>
        UREDNIK
        
        '''<remarks/>
        KLINICKY_FARMACEUT
        
        '''<remarks/>
        ASISTENT_LEKARE
        
        '''<remarks/>
        ASISTENT_FARMACEUT
        
        '''<remarks/>
        SPECIALISTA_OPTIKA
        
        '''<remarks/>
        PRAC_VYDEJNA
        
        '''<remarks/>
        JINY
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum stav_elektronickeho_poukazu
        
        '''<remarks/>
        PREDEPSANY
        
        '''<remarks/>
        PRIPRAVOVANY
        
        '''<remarks/>
        CASTECNE_VYDANY
        
        '''<remarks/>
        PLNE_VYDANY
        
        '''<remarks/>
        NEDOKONCENY_VYDEJ
        
        '''<remarks/>
        CEKA_NA_PODKLADY
        
        '''<remarks/>
        PRIPRAVOVANE_PODKLADY
        
        '''<remarks/>
        DODANE_PODKLADY
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum uhrada_type
        
        '''<remarks/>
        PACIENT
        
        '''<remarks/>
        UHR1
        
        '''<remarks/>
        UHR2
        
        '''<remarks/>
        UHR3
        
        '''<remarks/>
        PACIENT_ZAM
        
        '''<remarks/>
        UHR1_ZAM
        
        '''<remarks/>
        UHR2_ZAM
        
        '''<remarks/>
        UHR3_ZAM
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum optika_ochylka_vertikalni
        
        '''<remarks/>
        NAHORU
        
        '''<remarks/>
        DOLU
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum optika_vzdalenost
        
        '''<remarks/>
        DALKA
        
        '''<remarks/>
        BLIZKO
        
        '''<remarks/>
        STRED
        
        '''<remarks/>
        JINAVZDALENOST
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum lecebna_pomucka_docasna
        
        '''<remarks/>
        DOCASNA
        
        '''<remarks/>
        TRVALA
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum optika_ochylka_horizontalni
        
        '''<remarks/>
        NASALNE
        
        '''<remarks/>
        TEMPORALNE
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum optika_bifokalni_typ
        
        '''<remarks/>
        STRABISMUS
        
        '''<remarks/>
        PRESBYOPIE
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum schvaleni_stav_schvalovani_poukazu
        
        '''<remarks/>
        PREVZATO_ZP
        
        '''<remarks/>
        INFORMACE_PRO_ZP
        
        '''<remarks/>
        SCHVALENY
        
        '''<remarks/>
        ZAMITNUTY
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum ulozeni_stav_schvalovani_poukazu
        
        '''<remarks/>
        NEVYZADUJE_SCHVALENI
        
        '''<remarks/>
        KE_SCHVALENI
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum ulozeni_stav_elektronickeho_poukazu
        
        '''<remarks/>
        PREDEPSANY
        
        '''<remarks/>
        CEKA_NA_PODKLADY
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep"),  _
     System.SerializableAttribute()>  _
    Public Enum upresneni_notifikace_schvalovani_poukazu
        
        '''<remarks/>
        EPOUKAZ_SCHVALEN_PRIPRAVENO
        
        '''<remarks/>
        EPOUKAZ_SCHVALEN_VYCKEJTE
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep", AnonymousType:=true),  _
     System.SerializableAttribute()>  _
    Public Enum zmena_stavu_schvalovani_predpisu_doklad_typeStav
        
        '''<remarks/>
        KE_SCHVALENI
        
        '''<remarks/>
        PREVZATO_ZP
        
        '''<remarks/>
        INFORMACE_PRO_ZP
        
        '''<remarks/>
        SCHVALENY
        
        '''<remarks/>
        ZAMITNUTY
    End Enum
    
End Namespace
