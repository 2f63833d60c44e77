' Defines data classes and enumerations that the .NET XmlSerializer maps to and from XML message
' bodies, mostly in one shared schema namespace, with two choice enumerations in the XML digital
' signature namespace. Each class only holds values: every property reads or writes one private
' backing field with no checks. Query classes nest a Pristupujici object and a Filtr inside a
' Doklad wrapper, which sits beside a Zprava part. Response classes pair one Doklad, or an array
' of them, with a Zprava part. Optional value-typed elements follow the serializer's Specified
' pattern, where an ignored Boolean companion decides whether the element is written at all.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Serializable allows formatter serialization of the whole object graph, DebuggerStepThrough makes
''' the debugger skip the property bodies, and XmlType places the type in the shared schema
''' namespace used by the other classes here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="http://www.sukl.cz/erp/201704")>  _
Public Class nacteni_vydavajici_type
    
    ''' <summary>
    ''' Reference-typed members like this one are left out of the XML when Nothing, since none is
    ''' marked nullable; on reading, an absent element leaves the field Nothing.
    ''' </summary>
    Private lekarnikField As identifikovana_osoba_type
    
    ''' <summary>
    ''' ICZ and Telefon are stored as free text; no format or length is checked here.
    ''' </summary>
    Private iCZField As String
    
    Private telefonField As String
    
    Private pZSField As identifikovany_poskytovatel_type
    
    '''<remarks/>
    Public Property Lekarnik() As identifikovana_osoba_type
        Get
            Return Me.lekarnikField
        End Get
        Set
            ' The setter stores the reference as given, so the caller and this object share the
            ' same nested instance afterwards.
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
Public Class nacteni_vydeje_doklad_odpoved_type
    
    ''' <summary>
    ''' Two separate identifiers are kept; nothing here derives one from the other or checks that
    ''' either is present.
    ''' </summary>
    Private iD_DokladuField As String
    
    Private iD_Dokladu_ERPField As String
    
    ''' <summary>
    ''' Written as xs:date because of the DataType on DatumVydeje, so only the calendar day is kept:
    ''' a value holding 14:30 on some day is written as that day alone, and reading it back yields
    ''' midnight.
    ''' </summary>
    Private datumVydejeField As Date
    
    Private vydavajiciField As nacteni_vydavajici_type
    
    ''' <summary>
    ''' Serialized as repeated VLP elements with no wrapper element around them; both Nothing and an
    ''' empty array write no VLP element.
    ''' </summary>
    Private vLPField() As nacteni_vydany_lp_erp_type
    
    Private poznField As String
    
    ''' <summary>
    ''' An enum can't be Nothing, so it is written only when UpozornitLekareSpecified is True;
    ''' setting BEZODKLADNE while leaving the flag False sends no element at all.
    ''' </summary>
    Private upozornitLekareField As upozornit_lekare
    
    Private upozornitLekareFieldSpecified As Boolean
    
    ''' <summary>
    ''' Zmena and Zalozeni have no DataType, so they travel as full xs:dateTime with the time of
    ''' day; lacking a Specified flag, they are always written, carrying the minimum Date value if
    ''' never set.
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
            ' Returns the stored array itself, so a caller that changes its elements changes this
            ' object's data too.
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
            ' On reading, the serializer sets this to True when the element was present, so False
            ' here means the document had no UpozornitLekare element, not that it held
            ' PRISTI_NAVSTEVA.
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
    ''' The single Doklad sits beside the Zprava; after reading, either is Nothing if its element
    ''' was absent.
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
    ''' Unlike the single-document response, Doklad here is an array written as one Doklad element
    ''' per entry, each in the shortened document form.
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
    ''' Holds the same identifiers, issue date and optional UpozornitLekare as the full document
    ''' response, but gives the provider and issuer as plain strings instead of nested objects and
    ''' adds a Zruseni part.
    ''' </summary>
    Private iD_DokladuField As String
    
    Private iD_Dokladu_ERPField As String
    
    ''' <summary>
    ''' Day-only xs:date, as in the full response, so any time of day is dropped.
    ''' </summary>
    Private datumVydejeField As Date
    
    Private nazevPZSField As String
    
    Private jmenoVydavajicihoField As String
    
    ''' <summary>
    ''' Items use the shortened type and are written as repeated VLP elements without a wrapper.
    ''' </summary>
    Private vLPField() As nacteni_zkraceny_lp_type
    
    Private poznField As String
    
    Private upozornitLekareField As upozornit_lekare
    
    ''' <summary>
    ''' Same Specified pattern as the full response: UpozornitLekare is sent only when this flag is
    ''' True.
    ''' </summary>
    Private upozornitLekareFieldSpecified As Boolean
    
    Private zmenaField As Date
    
    Private zalozeniField As Date
    
    ''' <summary>
    ''' Left out of the XML when Nothing, so a document without a Zruseni element reads back with
    ''' this field unset.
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
Public Class filtr_doklady_datumcas_type
    
    ''' <summary>
    ''' DatumCasOd and DatumCasDo are full xs:dateTime values, unlike the day-only filter type
    ''' below, and both are always written; nothing here requires Od to come before Do.
    ''' </summary>
    Private datumCasOdField As Date
    
    Private datumCasDoField As Date
    
    ''' <summary>
    ''' An Integer with no Specified flag, so it is always sent; if never set it goes out as 0.
    ''' </summary>
    Private limitField As Integer
    
    Private lpField As Boolean
    
    ''' <summary>
    ''' LP is sent only when this flag is True: setting LP to True alone sends no LP element, while
    ''' setting only LPSpecified to True sends False.
    ''' </summary>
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
    ''' The query document pairs the Pristupujici object with the date-time filter above.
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
    ''' Same Doklad-plus-Zprava shape as davka_dokladu_dotaz_type; only the Doklad type, and so the
    ''' kind of filter, differs.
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
    ''' The only member, written as xs:date, so a filter built from a value that has a time of day
    ''' sends just the day.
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
    ''' Same shape as the workplace query document, but with the day-only filter.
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
    ''' The XmlTypeAttribute on this class renames its schema type to ZalozeniPredpisuDotaz, so
    ''' renaming the class leaves the XML unchanged while changing that attribute does not.
    ''' </summary>
    Private dokladField As zalozeni_predpisu_erp_doklad_dotaz_type
    
    Private zpravaField As zprava_dotaz_type
    
    ''' <summary>
    ''' Written as a Signature element in the XML digital signature namespace rather than the
    ''' namespace of the rest of the class; the serializer matches on both name and namespace when
    ''' reading.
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
    ''' Carries only a Zprava, for a response that returns no document.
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
    ''' Kod and Nazev are both optional free text, and neither is checked against the other.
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


''' <summary>
''' Enum members serialize by name, not number: SMS is written as the text SMS, so renaming a member
''' changes the XML while renumbering it does not.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum notifikace

    EMAIL = 0

    SMS = 1
End Enum

''' <summary>
''' PRISTI_NAVSTEVA is the zero value and so what an unset UpozornitLekare field holds, which is why
''' the Specified flag, not this value, decides whether anything is sent.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum upozornit_lekare

    PRISTI_NAVSTEVA = 0

    BEZODKLADNE = 1
End Enum

''' <summary>
''' Six members; each _ZAM name sits three positions after its plain counterpart, for example
''' PACIENT at 0 and PACIENT_ZAM at 3.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum uhrada

    PACIENT = 0

    ZAKLADNI = 1

    ZVYSENA = 2

    PACIENT_ZAM = 3

    ZAKLADNI_ZAM = 4

    ZVYSENA_ZAM = 5
End Enum

''' <summary>
''' Member names are lowercase because they are the exact strings written to the XML.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum jednotka

    g = 0

    ks = 1
End Enum

''' <summary>
''' Only these three names are accepted on reading; any other text in the element makes the
''' serializer fail to read the document.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum rob_ztotozneni

    ECD = 0

    JPDN = 1

    JPDNA = 2
End Enum

''' <summary>
''' Numbers run from 0 to 7 in declaration order; only code and binary serialization see them, while
''' the XML carries the names.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum stav_elektronickeho_receptu

    KE_SCHVALENI = 0

    ZAMITNUTY = 1

    PREDEPSANY = 2

    PRIPRAVOVANY = 3

    CASTECNE_VYDANY = 4

    PLNE_VYDANY = 5

    NEDOKONCENY_VYDEJ = 6

    UZAVRENY = 7
End Enum

''' <summary>
''' Binary serialization stores the numeric value, so swapping M and F would change what stored
''' binary data reads back as, although the XML would be unaffected.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")> _
Public Enum pohlavi

    M = 0

    F = 1
End Enum

''' <summary>
''' IncludeInSchema False keeps this enum out of any exported schema; its member names stand for
''' element names in the XML digital signature namespace.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)> _
Public Enum ItemsChoiceType2

    ''' <summary>
    ''' The name '##any:' marks the choice for an element that matches none of the named members
    ''' below.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("##any:")> _
    Item = 0

    KeyName = 1

    KeyValue = 2

    MgmtData = 3

    PGPData = 4

    RetrievalMethod = 5

    SPKIData = 6

    X509Data = 7
End Enum

''' <summary>
''' Same pattern as ItemsChoiceType2, with a smaller set of element names.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)> _
Public Enum ItemsChoiceType1

    <System.Xml.Serialization.XmlEnumAttribute("##any:")> _
    Item = 0

    PGPKeyID = 1

    PGPKeyPacket = 2
End Enum
