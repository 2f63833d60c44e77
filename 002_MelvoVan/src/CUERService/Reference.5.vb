' Declares plain data classes that XmlSerializer maps to and from XML elements, all in the one
' namespace set on each class. Every private field backs a single public read/write property with
' no logic in between. Classes nest by type: identifikovana_osoba_type, odbornost_type and
' zdravotni_pojistovna_type appear as members of other classes here, so a message is a tree of
' these objects. Reference-typed members left Nothing are dropped from the output. Value-typed
' members are always written unless a paired Specified flag turns them off. Nothing here validates
' or fills in a value, so whatever the caller assigns is what gets serialized.
Imports System.Xml.Serialization

Namespace CUERService

    ' Moved here from 003_PriroFen/src/AmbulatniErpService.vb: the CUER 201704 types that only
    ' that file held, so that MelvoVan and PriroFen compile one copy.

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class identifikovana_osoba_type
    
        ''' <summary>
        ''' Kod and Jmeno become child elements in the namespace declared on the class. If either is
        ''' Nothing, the serializer leaves that element out instead of writing an empty one.
        ''' </summary>
        Private kodField As String
    
        Private jmenoField As jmeno_osoby_type
    
        '''<remarks/>
        Public Property Kod() As String
            Get
                ' The getter never creates a value, so a freshly constructed object returns
                ' Nothing here until Kod is assigned.
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class identifikovany_poskytovatel_type
    
        ''' <summary>
        ''' All five String members of this class are optional on output: any left Nothing produces
        ''' no element, so none of them needs a Specified flag.
        ''' </summary>
        Private kodField As String
    
        Private nazevField As String
    
        ''' <summary>
        ''' IC is a String with no DataType, so the serializer writes it verbatim and keeps leading
        ''' zeros or spaces exactly as given.
        ''' </summary>
        Private icField As String
    
        ''' <summary>
        ''' The odd casing of the field name has no effect on the XML, because XmlSerializer takes
        ''' element names from the public property DIC and ignores private fields.
        ''' </summary>
        Private dICField As String
    
        Private telefonField As String
    
        Private adresaField As adresa_type
    
        '''<remarks/>
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property IC() As String
            Get
                Return Me.icField
            End Get
            Set
                Me.icField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property DIC() As String
            Get
                Return Me.dICField
            End Get
            Set
                Me.dICField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
            End Set
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class nacteni_zkraceny_lp_type
    
        ''' <summary>
        ''' This Decimal has no Specified companion, so Mnozstvi is always written. An object whose
        ''' Mnozstvi was never set still sends the element, with the value 0.
        ''' </summary>
        Private mnozstviField As Decimal
    
        Private nazevField As String
    
        ''' <summary>
        ''' Kod and Navod are plain strings and drop out of the XML when left Nothing, unlike
        ''' Mnozstvi above.
        ''' </summary>
        Private kodField As String
    
        Private navodField As String
    
        '''<remarks/>
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Navod() As String
            Get
                Return Me.navodField
            End Get
            Set
                Me.navodField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class zruseni_type
    
        ''' <summary>
        ''' A Date with no DataType serializes as a full date-time, so the time of day is kept. With
        ''' no Specified flag it is always written, and an unset value goes out as Date.MinValue.
        ''' </summary>
        Private datumCasZruseniField As Date
    
        Private duvodZruseniField As String
    
        '''<remarks/>
        Public Property DatumCasZruseni() As Date
            Get
                Return Me.datumCasZruseniField
            End Get
            Set
                Me.datumCasZruseniField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property DuvodZruseni() As String
            Get
                Return Me.duvodZruseniField
            End Get
            Set
                Me.duvodZruseniField = value
            End Set
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class nacteni_predepsany_lp_erp_type
    
        ''' <summary>
        ''' Mnozstvi here is an Integer, unlike the Decimal of the same name in
        ''' nacteni_zkraceny_lp_type. Fractional quantities can't be carried, and an unset value is
        ''' sent as 0.
        ''' </summary>
        Private mnozstviField As Integer
    
        Private navodField As String
    
        Private diagnozaField As diagnoza_type
    
        ''' <summary>
        ''' Diagnoza and PridruzenaDiagnoza share one type but serialize under their own element
        ''' names. Swapping the two assignments swaps the elements on the wire without raising any
        ''' error.
        ''' </summary>
        Private pridruzenaDiagnozaField As diagnoza_type
    
        Private uhradaField As uhrada
    
        ''' <summary>
        ''' HVLPReg, HVLPNereg, IPLP and INN are independent members. Nothing in this class limits
        ''' how many of them are set, so whatever combination the caller assigns is serialized as
        ''' given.
        ''' </summary>
        Private hVLPRegField As hvlp_type
    
        Private hVLPNeregField As hvlp_type
    
        Private iPLPField As iplp_predpis_type
    
        Private iNNField As inn_predpis_type
    
        ''' <summary>
        ''' A Boolean can't be Nothing, so the serializer writes Nezamenovat only when
        ''' NezamenovatSpecified is True. Without the flag, an explicit False and "not sent" look
        ''' the same to the receiver.
        ''' </summary>
        Private nezamenovatField As Boolean
    
        ''' <summary>
        ''' XmlSerializer finds this flag by the Specified naming convention. On output it decides
        ''' whether Nezamenovat is emitted; after deserialization it is True exactly when the
        ''' element was present in the XML.
        ''' </summary>
        Private nezamenovatFieldSpecified As Boolean
    
        ''' <summary>
        ''' Prekroceni follows the same pairing as Nezamenovat: it reaches the XML only when
        ''' PrekroceniSpecified is True.
        ''' </summary>
        Private prekroceniField As Boolean
    
        Private prekroceniFieldSpecified As Boolean
    
        ''' <summary>
        ''' ZadankaZP and ID_LP_Zdroj hold Strings mapped to the schema type integer. Digit strings
        ''' of any length therefore pass without numeric overflow, but the caller must supply them
        ''' already formatted as integer text.
        ''' </summary>
        Private zadankaZPField As String
    
        Private iD_LP_ZdrojField As String
    
        ''' <summary>
        ''' ID_LP has no DataType, so unlike the two members above it is serialized as a plain
        ''' string and may hold any text.
        ''' </summary>
        Private iD_LPField As String
    
        '''<remarks/>
        Public Property Mnozstvi() As Integer
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Navod() As String
            Get
                Return Me.navodField
            End Get
            Set
                Me.navodField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Diagnoza() As diagnoza_type
            Get
                Return Me.diagnozaField
            End Get
            Set
                Me.diagnozaField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property PridruzenaDiagnoza() As diagnoza_type
            Get
                Return Me.pridruzenaDiagnozaField
            End Get
            Set
                Me.pridruzenaDiagnozaField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Uhrada() As uhrada
            Get
                Return Me.uhradaField
            End Get
            Set
                Me.uhradaField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property HVLPReg() As hvlp_type
            Get
                Return Me.hVLPRegField
            End Get
            Set
                Me.hVLPRegField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property HVLPNereg() As hvlp_type
            Get
                Return Me.hVLPNeregField
            End Get
            Set
                Me.hVLPNeregField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property IPLP() As iplp_predpis_type
            Get
                Return Me.iPLPField
            End Get
            Set
                Me.iPLPField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property INN() As inn_predpis_type
            Get
                Return Me.iNNField
            End Get
            Set
                Me.iNNField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Nezamenovat() As Boolean
            Get
                Return Me.nezamenovatField
            End Get
            Set
                ' Setting Nezamenovat on its own sends nothing. For example, Nezamenovat = True
                ' with NezamenovatSpecified still False produces no element at all, so callers
                ' must set both.
                Me.nezamenovatField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NezamenovatSpecified() As Boolean
            Get
                Return Me.nezamenovatFieldSpecified
            End Get
            Set
                Me.nezamenovatFieldSpecified = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Prekroceni() As Boolean
            Get
                Return Me.prekroceniField
            End Get
            Set
                Me.prekroceniField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrekroceniSpecified() As Boolean
            Get
                Return Me.prekroceniFieldSpecified
            End Get
            Set
                Me.prekroceniFieldSpecified = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property ZadankaZP() As String
            Get
                Return Me.zadankaZPField
            End Get
            Set
                Me.zadankaZPField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property ID_LP_Zdroj() As String
            Get
                Return Me.iD_LP_ZdrojField
            End Get
            Set
                Me.iD_LP_ZdrojField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ID_LP() As String
            Get
                Return Me.iD_LPField
            End Get
            Set
                Me.iD_LPField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class nacteni_revize_type
    
        ''' <summary>
        ''' Lekar uses identifikovana_osoba_type, the same shape nacteni_predepisujici_type uses for
        ''' its Lekar, so in both places the person goes out as Kod plus Jmeno.
        ''' </summary>
        Private lekarField As identifikovana_osoba_type
    
        Private telefonField As String
    
        ''' <summary>
        ''' Schvaleno carries only a calendar date, because DataType date makes the serializer drop
        ''' the time of day. A value set at 14:30 reads back at midnight. With no Specified flag it
        ''' is always written.
        ''' </summary>
        Private schvalenoField As Date
    
        '''<remarks/>
        Public Property Lekar() As identifikovana_osoba_type
            Get
                Return Me.lekarField
            End Get
            Set
                Me.lekarField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property Schvaleno() As Date
            Get
                Return Me.schvalenoField
            End Get
            Set
                Me.schvalenoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class nacteni_doporucujici_type
    
        ''' <summary>
        ''' Jmeno here is jmeno_osoby_type held directly, not wrapped in identifikovana_osoba_type
        ''' as in the Lekar members elsewhere in this file, so no Kod element accompanies it.
        ''' </summary>
        Private jmenoField As jmeno_osoby_type
    
        ''' <summary>
        ''' PZS here is doporucujici_poskytovatel_type, a different type from the
        ''' identifikovany_poskytovatel_type used by nacteni_predepisujici_type. Data can't be
        ''' assigned from one to the other without mapping it field by field.
        ''' </summary>
        Private pZSField As doporucujici_poskytovatel_type
    
        Private odbornostField As odbornost_type
    
        '''<remarks/>
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property PZS() As doporucujici_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Odbornost() As odbornost_type
            Get
                Return Me.odbornostField
            End Get
            Set
                Me.odbornostField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class odbornost_type
    
        ''' <summary>
        ''' odbornost_type has just two string members and is used by both nacteni_doporucujici_type
        ''' and nacteni_predepisujici_type. A change to its shape alters both messages.
        ''' </summary>
        Private kodField As String
    
        Private nazevField As String
    
        '''<remarks/>
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class nacteni_predepisujici_type
    
        ''' <summary>
        ''' Each of the eight members is a String or a class declared in this file, so all of them
        ''' are optional on output and none has a Specified flag.
        ''' </summary>
        Private lekarField As identifikovana_osoba_type
    
        Private oddeleniField As String
    
        Private iCZField As String
    
        Private iCPField As String
    
        ''' <summary>
        ''' The identifikovany_poskytovatel_type held in PZS has its own Telefon, separate from this
        ''' class's Telefon. The two are different elements at different depths, and setting one
        ''' doesn't fill the other.
        ''' </summary>
        Private pZSField As identifikovany_poskytovatel_type
    
        Private telefonField As String
    
        Private emailField As String
    
        Private odbornostField As odbornost_type
    
        '''<remarks/>
        Public Property Lekar() As identifikovana_osoba_type
            Get
                Return Me.lekarField
            End Get
            Set
                Me.lekarField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Oddeleni() As String
            Get
                Return Me.oddeleniField
            End Get
            Set
                Me.oddeleniField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ICZ() As String
            Get
                Return Me.iCZField
            End Get
            Set
                Me.iCZField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ICP() As String
            Get
                Return Me.iCPField
            End Get
            Set
                Me.iCPField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property PZS() As identifikovany_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Odbornost() As odbornost_type
            Get
                Return Me.odbornostField
            End Get
            Set
                Me.odbornostField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class zdravotni_pojistovna_type
    
        ''' <summary>
        ''' Same two-string shape as odbornost_type, but a separate type, so VB won't let an
        ''' instance of one be assigned where the other is declared.
        ''' </summary>
        Private kodField As String
    
        Private nazevField As String
    
        '''<remarks/>
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
    Public Class nacteni_pacient_type
    
        ''' <summary>
        ''' Notifikace, Hmotnost and Pohlavi each come with a Specified flag that decides whether
        ''' they are written. The String members and the nested types are simply left out when
        ''' Nothing.
        ''' </summary>
        Private totoznostField As totoznost_type
    
        Private cpField As String
    
        Private zpField As zdravotni_pojistovna_type
    
        Private telefonField As String
    
        Private emailField As String
    
        Private notifikaceField As notifikace
    
        ''' <summary>
        ''' NotifikaceSpecified must be True for Notifikace to be sent. After reading XML that lacks
        ''' the element, Notifikace keeps its default value and this flag stays False.
        ''' </summary>
        Private notifikaceFieldSpecified As Boolean
    
        Private vezniceField As String
    
        ''' <summary>
        ''' Hmotnost is written only when HmotnostSpecified is True. Setting Hmotnost to 72.5 while
        ''' leaving the flag False sends no Hmotnost element at all.
        ''' </summary>
        Private hmotnostField As Decimal
    
        Private hmotnostFieldSpecified As Boolean
    
        Private pohlaviField As pohlavi
    
        ''' <summary>
        ''' Pohlavi follows the same rule. After reading a message that lacks the element, Pohlavi
        ''' holds its default and PohlaviSpecified is False, so check the flag before trusting the
        ''' value.
        ''' </summary>
        Private pohlaviFieldSpecified As Boolean
    
        '''<remarks/>
        Public Property Totoznost() As totoznost_type
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ZP() As zdravotni_pojistovna_type
            Get
                Return Me.zpField
            End Get
            Set
                Me.zpField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Notifikace() As notifikace
            Get
                Return Me.notifikaceField
            End Get
            Set
                Me.notifikaceField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NotifikaceSpecified() As Boolean
            Get
                Return Me.notifikaceFieldSpecified
            End Get
            Set
                Me.notifikaceFieldSpecified = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Veznice() As String
            Get
                Return Me.vezniceField
            End Get
            Set
                Me.vezniceField = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Hmotnost() As Decimal
            Get
                Return Me.hmotnostField
            End Get
            Set
                Me.hmotnostField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HmotnostSpecified() As Boolean
            Get
                Return Me.hmotnostFieldSpecified
            End Get
            Set
                Me.hmotnostFieldSpecified = value
            End Set
        End Property
    
        '''<remarks/>
        Public Property Pohlavi() As pohlavi
            Get
                Return Me.pohlaviField
            End Get
            Set
                Me.pohlaviField = value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PohlaviSpecified() As Boolean
            Get
                Return Me.pohlaviFieldSpecified
            End Get
            Set
                Me.pohlaviFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
