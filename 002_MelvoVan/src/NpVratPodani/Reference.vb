' Declares three XML-serialized enums in the NpVratPodani namespace. Each is a separate CLR type
' from its same-named counterpart in the other namespaces, even though XML names and members
' match.
Option Strict On
Option Explicit On


Namespace NpVratPodani
    
    ''' <summary>
    ''' Letters travel as text, and an unassigned field holds M, the zero member.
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


Namespace NpVratPodani
    
    ''' <summary>
    ''' An incoming value outside these names makes deserialization throw.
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


Namespace NpVratPodani
    
    ''' <summary>
    ''' The three-value status; unlike the two-value StatusKodType, it can also report VAROVANI.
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
