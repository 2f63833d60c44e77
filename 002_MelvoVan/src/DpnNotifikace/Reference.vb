' Declares two enumerations for application status and error sub-codes in a message-types
' namespace. The XML serializer reads and writes them by member name, so an unknown code in a
' reply makes deserialization fail.
Option Strict On
Option Explicit On


Namespace DpnNotifikace
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Enum AplikacniStatusKodType
        
        OK
        
        CHYBA
        
        VAROVANI
    End Enum
    
    ''' <summary>
    ''' The nine members take 0 to 8 in declaration order; only the names appear in XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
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
    
End Namespace
