Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Each class maps to a schema type of the same name in the service namespace. XmlSerializer
''' needs the implicit public parameterless constructor and public read-write properties.
''' Declaring only a constructor with parameters, or making a setter non-public, would stop the
''' type from being read back from a response.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class nacteni_vydavajici_type
    
    ''' <summary>
    ''' Every member of this type is a reference. An unset member stays Nothing, and the
    ''' serializer then writes no element for it, so the message never carries a member the
    ''' caller did not set.
    ''' </summary>
    Private lekarnikField As identifikovana_osoba_type
    
    Private iCZField As String
    
    Private telefonField As String
    
    Private pZSField As identifikovany_poskytovatel_type
    
    '''<remarks/>
    Public Property Lekarnik() As identifikovana_osoba_type
        Get
            ' The debugger steps over these accessors because of the class attribute. Put
            ' breakpoints in the calling code instead.
            Return Me.lekarnikField
        End Get
        Set
            Me.lekarnikField = value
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
    Public Property Telefon() As String
        Get
            Return Me.telefonField
        End Get
        Set
            Me.telefonField = value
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
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class identifikovana_osoba_type
    
    ''' <summary>
    ''' Kod and Jmeno are both references, so either may be absent in a deserialized response.
    ''' Readers should check for Nothing before using them.
    ''' </summary>
    Private kodField As String
    
    Private jmenoField As jmeno_osoby_type
    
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
    ''' Element order on the wire follows the property order here. Keep this order in line with
    ''' the schema sequence when adding or moving members.
    ''' </summary>
    Private kodField As String
    
    Private nazevField As String
    
    Private icField As String
    
    Private dICField As String
    
    Private telefonField As String
    
    ''' <summary>
    ''' Adresa is a nested type and is only written when set. A provider without an address goes
    ''' out with Kod, Nazev and the other strings only.
    ''' </summary>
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
Public Class nacteni_vydeje_doklad_odpoved_type
    
    ''' <summary>
    ''' ID_Dokladu and ID_Dokladu_ERP are separate strings with no format rule in this class.
    ''' Keep them distinct when storing or comparing documents.
    ''' </summary>
    Private iD_DokladuField As String
    
    Private iD_Dokladu_ERPField As String
    
    ''' <summary>
    ''' DatumVydeje carries DataType "date", so only the calendar day is written, as yyyy-MM-dd.
    ''' A value of 14:30 on a given day goes out as that day alone and is read back at 00:00.
    ''' </summary>
    Private datumVydejeField As Date
    
    Private vydavajiciField As nacteni_vydavajici_type
    
    ''' <summary>
    ''' The XmlElement attribute on this array writes each item as its own VLP element directly
    ''' inside the document, with no wrapping list element. A Nothing array writes no VLP
    ''' elements at all. Code reading a response should allow VLP to be Nothing as well as
    ''' empty.
    ''' </summary>
    Private vLPField() As nacteni_vydany_lp_erp_type
    
    Private poznField As String
    
    ''' <summary>
    ''' UpozornitLekare is a value type, so it cannot be Nothing. Whether it appears on the wire
    ''' is governed by UpozornitLekareSpecified below.
    ''' </summary>
    Private upozornitLekareField As upozornit_lekare
    
    ''' <summary>
    ''' This is the XmlSerializer "Specified" pattern. When the flag is False the
    ''' UpozornitLekare element is left out, whatever value the field holds. On reading, the
    ''' flag becomes True only if the element was present. Setting UpozornitLekare without also
    ''' setting this flag sends nothing.
    ''' </summary>
    Private upozornitLekareFieldSpecified As Boolean
    
    ''' <summary>
    ''' Zmena and Zalozeni have no DataType, so they travel as full date-times including the
    ''' time of day. They have no Specified flag, so they are always written. If never set, they
    ''' go out as 0001-01-01T00:00:00.
    ''' </summary>
    Private zmenaField As Date
    
    Private zalozeniField As Date
    
    '''<remarks/>
    Public Property ID_Dokladu() As String
        Get
            Return Me.iD_DokladuField
        End Get
        Set
            Me.iD_DokladuField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ID_Dokladu_ERP() As String
        Get
            Return Me.iD_Dokladu_ERPField
        End Get
        Set
            Me.iD_Dokladu_ERPField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property DatumVydeje() As Date
        Get
            Return Me.datumVydejeField
        End Get
        Set
            Me.datumVydejeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Vydavajici() As nacteni_vydavajici_type
        Get
            Return Me.vydavajiciField
        End Get
        Set
            Me.vydavajiciField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("VLP")>  _
    Public Property VLP() As nacteni_vydany_lp_erp_type()
        Get
            Return Me.vLPField
        End Get
        Set
            Me.vLPField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Pozn() As String
        Get
            Return Me.poznField
        End Get
        Set
            Me.poznField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpozornitLekare() As upozornit_lekare
        Get
            Return Me.upozornitLekareField
        End Get
        Set
            Me.upozornitLekareField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property UpozornitLekareSpecified() As Boolean
        Get
            Return Me.upozornitLekareFieldSpecified
        End Get
        Set
            Me.upozornitLekareFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zmena() As Date
        Get
            Return Me.zmenaField
        End Get
        Set
            Me.zmenaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zalozeni() As Date
        Get
            Return Me.zalozeniField
        End Get
        Set
            Me.zalozeniField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class nacteni_vydeje_erp_odpoved_type
    
    ''' <summary>
    ''' A response pairs the dispensing document with the message header. Doklad is Nothing when
    ''' the response carries no document, so read Zprava before relying on Doklad.
    ''' </summary>
    Private dokladField As nacteni_vydeje_doklad_odpoved_type
    
    Private zpravaField As zprava_odpoved_type
    
    '''<remarks/>
    Public Property Doklad() As nacteni_vydeje_doklad_odpoved_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zprava() As zprava_odpoved_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class seznam_vydeju_erp_odpoved_type
    
    ''' <summary>
    ''' Repeated Doklad elements are written side by side without a wrapper, as with VLP. A list
    ''' with no documents may deserialize to Nothing rather than an empty array.
    ''' </summary>
    Private dokladField() As nacteni_zkraceny_vydej_erp_doklad_odpoved_type
    
    Private zpravaField As zprava_odpoved_type
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Doklad")>  _
    Public Property Doklad() As nacteni_zkraceny_vydej_erp_doklad_odpoved_type()
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zprava() As zprava_odpoved_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class nacteni_zkraceny_vydej_erp_doklad_odpoved_type
    
    ''' <summary>
    ''' This short form carries the provider and dispenser as plain strings (NazevPZS,
    ''' JmenoVydavajiciho) instead of the nested types used by
    ''' nacteni_vydeje_doklad_odpoved_type. Data from the two shapes cannot be swapped without
    ''' mapping.
    ''' </summary>
    Private iD_DokladuField As String
    
    Private iD_Dokladu_ERPField As String
    
    ''' <summary>
    ''' DatumVydeje is date-only here too. Zmena and Zalozeni below keep the time of day and are
    ''' always written.
    ''' </summary>
    Private datumVydejeField As Date
    
    Private nazevPZSField As String
    
    Private jmenoVydavajicihoField As String
    
    Private vLPField() As nacteni_zkraceny_lp_type
    
    Private poznField As String
    
    Private upozornitLekareField As upozornit_lekare
    
    Private upozornitLekareFieldSpecified As Boolean
    
    Private zmenaField As Date
    
    Private zalozeniField As Date
    
    ''' <summary>
    ''' Zruseni is a reference and is written only when set. A document without a Zruseni
    ''' element comes back with this member as Nothing.
    ''' </summary>
    Private zruseniField As zruseni_type
    
    '''<remarks/>
    Public Property ID_Dokladu() As String
        Get
            Return Me.iD_DokladuField
        End Get
        Set
            Me.iD_DokladuField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ID_Dokladu_ERP() As String
        Get
            Return Me.iD_Dokladu_ERPField
        End Get
        Set
            Me.iD_Dokladu_ERPField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property DatumVydeje() As Date
        Get
            Return Me.datumVydejeField
        End Get
        Set
            Me.datumVydejeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NazevPZS() As String
        Get
            Return Me.nazevPZSField
        End Get
        Set
            Me.nazevPZSField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property JmenoVydavajiciho() As String
        Get
            Return Me.jmenoVydavajicihoField
        End Get
        Set
            Me.jmenoVydavajicihoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("VLP")>  _
    Public Property VLP() As nacteni_zkraceny_lp_type()
        Get
            Return Me.vLPField
        End Get
        Set
            Me.vLPField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Pozn() As String
        Get
            Return Me.poznField
        End Get
        Set
            Me.poznField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UpozornitLekare() As upozornit_lekare
        Get
            Return Me.upozornitLekareField
        End Get
        Set
            Me.upozornitLekareField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property UpozornitLekareSpecified() As Boolean
        Get
            Return Me.upozornitLekareFieldSpecified
        End Get
        Set
            Me.upozornitLekareFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zmena() As Date
        Get
            Return Me.zmenaField
        End Get
        Set
            Me.zmenaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zalozeni() As Date
        Get
            Return Me.zalozeniField
        End Get
        Set
            Me.zalozeniField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zruseni() As zruseni_type
        Get
            Return Me.zruseniField
        End Get
        Set
            Me.zruseniField = value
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
    ''' Mnozstvi is a Decimal, so fractional quantities fit, and it has no Specified flag, so it
    ''' is always written. An item built without a quantity goes out as 0.
    ''' </summary>
    Private mnozstviField As Decimal
    
    Private nazevField As String
    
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
    ''' DatumCasZruseni has no DataType, so the time of day is kept. It is always written, as
    ''' 0001-01-01T00:00:00 when unset.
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
Public Class filtr_doklady_datumcas_type
    
    ''' <summary>
    ''' DatumCasOd and DatumCasDo are full date-times and are always written. An unset bound
    ''' goes out as 0001-01-01T00:00:00 rather than being left out. This differs from
    ''' filtr_doklady_datum_type, which sends a date alone.
    ''' </summary>
    Private datumCasOdField As Date
    
    Private datumCasDoField As Date
    
    ''' <summary>
    ''' Limit is an Integer with no Specified flag, so it is always sent. A filter built without
    ''' setting it sends 0.
    ''' </summary>
    Private limitField As Integer
    
    ''' <summary>
    ''' LP is sent only together with LPSpecified. For example, LP = True with LPSpecified =
    ''' False writes no LP element, and the filter goes out as if LP had never been given.
    ''' </summary>
    Private lpField As Boolean
    
    Private lpFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property DatumCasOd() As Date
        Get
            Return Me.datumCasOdField
        End Get
        Set
            Me.datumCasOdField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatumCasDo() As Date
        Get
            Return Me.datumCasDoField
        End Get
        Set
            Me.datumCasDoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Limit() As Integer
        Get
            Return Me.limitField
        End Get
        Set
            Me.limitField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property LP() As Boolean
        Get
            Return Me.lpField
        End Get
        Set
            Me.lpField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LPSpecified() As Boolean
        Get
            Return Me.lpFieldSpecified
        End Get
        Set
            Me.lpFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class seznam_dokladu_pracoviste_doklad_dotaz_type
    
    ''' <summary>
    ''' The query pairs the caller's identification with the date-time filter. Both are
    ''' references and are omitted when Nothing.
    ''' </summary>
    Private pristupujiciField As identifikace_pristupujiciho_type
    
    Private filtrField As filtr_doklady_datumcas_type
    
    '''<remarks/>
    Public Property Pristupujici() As identifikace_pristupujiciho_type
        Get
            Return Me.pristupujiciField
        End Get
        Set
            Me.pristupujiciField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Filtr() As filtr_doklady_datumcas_type
        Get
            Return Me.filtrField
        End Get
        Set
            Me.filtrField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class seznam_dokladu_pracoviste_dotaz_type
    
    ''' <summary>
    ''' The outer query holds the document part and the message header as siblings, Doklad
    ''' first, then Zprava.
    ''' </summary>
    Private dokladField As seznam_dokladu_pracoviste_doklad_dotaz_type
    
    Private zpravaField As zprava_dotaz_type
    
    '''<remarks/>
    Public Property Doklad() As seznam_dokladu_pracoviste_doklad_dotaz_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zprava() As zprava_dotaz_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class filtr_doklady_datum_type
    
    ''' <summary>
    ''' Datum carries DataType "date", so any time part set by the caller is dropped on the
    ''' wire. For example, a Date at 23:59 sends the same day as one at 00:00.
    ''' </summary>
    Private datumField As Date
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property Datum() As Date
        Get
            Return Me.datumField
        End Get
        Set
            Me.datumField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class davka_dokladu_doklad_dotaz_type
    
    ''' <summary>
    ''' This has the same shape as seznam_dokladu_pracoviste_doklad_dotaz_type but uses the
    ''' date-only filter. The two filter types are not interchangeable.
    ''' </summary>
    Private pristupujiciField As identifikace_pristupujiciho_type
    
    Private filtrField As filtr_doklady_datum_type
    
    '''<remarks/>
    Public Property Pristupujici() As identifikace_pristupujiciho_type
        Get
            Return Me.pristupujiciField
        End Get
        Set
            Me.pristupujiciField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Filtr() As filtr_doklady_datum_type
        Get
            Return Me.filtrField
        End Get
        Set
            Me.filtrField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class davka_dokladu_dotaz_type
    
    Private dokladField As davka_dokladu_doklad_dotaz_type
    
    Private zpravaField As zprava_dotaz_type
    
    '''<remarks/>
    Public Property Doklad() As davka_dokladu_doklad_dotaz_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zprava() As zprava_dotaz_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("ZalozeniPredpisuDotaz", Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class zalozeni_predpisu_erp_dotaz_type
    
    ''' <summary>
    ''' The XmlType attribute names the XML type ZalozeniPredpisuDotaz, independent of the class
    ''' name. Renaming this class does not change the wire type name, but changing the attribute
    ''' does.
    ''' </summary>
    Private dokladField As zalozeni_predpisu_erp_doklad_dotaz_type
    
    Private zpravaField As zprava_dotaz_type
    
    ''' <summary>
    ''' Signature sits after Doklad and Zprava as a sibling element.
    ''' </summary>
    Private signatureField As SignatureType
    
    '''<remarks/>
    Public Property Doklad() As zalozeni_predpisu_erp_doklad_dotaz_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Zprava() As zprava_dotaz_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Property Signature() As SignatureType
        Get
            Return Me.signatureField
        End Get
        Set
            Me.signatureField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class zprava_bez_odpoved_type
    
    ''' <summary>
    ''' This type holds only a message header and carries no document. It fits a response whose
    ''' result is conveyed entirely by Zprava.
    ''' </summary>
    Private zpravaField As zprava_odpoved_type
    
    '''<remarks/>
    Public Property Zprava() As zprava_odpoved_type
        Get
            Return Me.zpravaField
        End Get
        Set
            Me.zpravaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class diagnoza_type
    
    ''' <summary>
    ''' Kod and Nazev are plain strings with no format rule here. Both may be absent in a
    ''' deserialized response.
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
Public Class nacteni_predepsany_lp_erp_type
    
    ''' <summary>
    ''' Mnozstvi here is an Integer, unlike the Decimal quantity in nacteni_zkraceny_lp_type.
    ''' Fractional amounts cannot be carried in this type. It is always written, as 0 when
    ''' unset.
    ''' </summary>
    Private mnozstviField As Integer
    
    Private navodField As String
    
    Private diagnozaField As diagnoza_type
    
    ''' <summary>
    ''' Diagnoza and PridruzenaDiagnoza share diagnoza_type and are each written only when set.
    ''' </summary>
    Private pridruzenaDiagnozaField As diagnoza_type
    
    Private uhradaField As uhrada
    
    ''' <summary>
    ''' HVLPReg and HVLPNereg use the same hvlp_type but serialize under different element
    ''' names. The property an instance is assigned to decides which element it becomes.
    ''' </summary>
    Private hVLPRegField As hvlp_type
    
    Private hVLPNeregField As hvlp_type
    
    Private iPLPField As iplp_predpis_type
    
    Private iNNField As inn_predpis_type
    
    ''' <summary>
    ''' Nezamenovat and Prekroceni each follow the Specified pattern. The Boolean value is sent
    ''' only when its matching flag is True. On reading, a False flag means the element was
    ''' absent, not that the value was False.
    ''' </summary>
    Private nezamenovatField As Boolean
    
    Private nezamenovatFieldSpecified As Boolean
    
    Private prekroceniField As Boolean
    
    Private prekroceniFieldSpecified As Boolean
    
    ''' <summary>
    ''' ZadankaZP and ID_LP_Zdroj are typed as xs:integer in the message but held as String.
    ''' This lets long digit sequences pass through without an Integer or Long range limit. The
    ''' setters do no digit check.
    ''' </summary>
    Private zadankaZPField As String
    
    Private iD_LP_ZdrojField As String
    
    ''' <summary>
    ''' ID_LP has no DataType, so it travels as an ordinary string, unlike ID_LP_Zdroj above.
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
    
    Private lekarField As identifikovana_osoba_type
    
    Private telefonField As String
    
    ''' <summary>
    ''' Schvaleno is date-only. A time set on it is dropped on the wire.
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
    ''' This type takes doporucujici_poskytovatel_type for PZS, not
    ''' identifikovany_poskytovatel_type. Provider objects from nacteni_predepisujici_type
    ''' cannot be assigned here directly.
    ''' </summary>
    Private jmenoField As jmeno_osoby_type
    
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
    ''' Each member is a reference and is omitted when Nothing. Only the members the caller sets
    ''' appear in the message.
    ''' </summary>
    Private lekarField As identifikovana_osoba_type
    
    Private oddeleniField As String
    
    Private iCZField As String
    
    Private iCPField As String
    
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
    ''' Totoznost and ZP are nested types written only when set. CP, Telefon, Email and Veznice
    ''' are plain strings with no format rule in this class.
    ''' </summary>
    Private totoznostField As totoznost_type
    
    Private cpField As String
    
    Private zpField As zdravotni_pojistovna_type
    
    Private telefonField As String
    
    Private emailField As String
    
    ''' <summary>
    ''' Notifikace is an enum value type. It is sent only when NotifikaceSpecified is True, so
    ''' an unset flag leaves the element out even if a value was assigned.
    ''' </summary>
    Private notifikaceField As notifikace
    
    Private notifikaceFieldSpecified As Boolean
    
    Private vezniceField As String
    
    ''' <summary>
    ''' Hmotnost is sent only with HmotnostSpecified. For example, Hmotnost = 12.5 with
    ''' HmotnostSpecified = False writes no element. On reading, HmotnostSpecified = False means
    ''' no weight was given, not a weight of 0.
    ''' </summary>
    Private hmotnostField As Decimal
    
    Private hmotnostFieldSpecified As Boolean
    
    ''' <summary>
    ''' Pohlavi follows the same Specified pattern. Its default enum value is never sent unless
    ''' PohlaviSpecified is set to True.
    ''' </summary>
    Private pohlaviField As pohlavi
    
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
