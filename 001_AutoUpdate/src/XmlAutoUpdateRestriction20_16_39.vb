' Maps an XML document whose root, in no namespace, holds a flat run of uzivatel elements onto
' objects for XmlSerializer. XmlAutoUpdateRestriction owns only the array. Each uzivatelType item
' holds scalar child elements, nested adresa_Type, textfaktury_Type and other element types, and
' eleven attributes; all but attr1 are value types paired with a Specified flag that controls
' whether they are written. Child elements are written in property declaration order. Every Date
' here carries DataType date, so its time part is lost on a round trip.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=true)>  _
Public Class XmlAutoUpdateRestriction

    ''' <summary>
    ''' Each entry is written as one uzivatel element directly under the root, with no wrapper and
    ''' in array order, and a Nothing array writes none. The root's IsNullable True makes a Nothing
    ''' root object serialize as an empty root marked xsi:nil.
    ''' </summary>
    Private uzivatelField() As uzivatelType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("uzivatel", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property uzivatel() As uzivatelType()
        Get
            Return Me.uzivatelField
        End Get
        Set
            Me.uzivatelField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class uzivatelType

    ''' <summary>
    ''' Integral elements such as this Long and poclic have no Specified partner: 0 is written like
    ''' any other number, and an element absent from the input reads back as 0.
    ''' </summary>
    Private idField As Long

    Private identifikaceField As String

    ''' <summary>
    ''' post_adresa and fakt_adresa share adresa_Type, so both child elements hold the same five
    ''' inner elements. A Nothing reference leaves that element out when writing. A document without
    ''' it leaves the property Nothing after reading, so callers must check it before reaching into
    ''' its members.
    ''' </summary>
    Private post_adresaField As adresa_Type

    Private fakt_adresaField As adresa_Type

    ''' <summary>
    ''' Element names come from the property names, not the types, so this field is written as an
    ''' emaily element even though its type is email_Type; renaming a property changes the XML it
    ''' reads and writes.
    ''' </summary>
    Private telefonyField As telefony_Type

    Private emailyField As email_Type

    ''' <summary>
    ''' String elements in this class are written only when not Nothing. An empty string still
    ''' yields an empty element, so Nothing and empty produce different output and read back
    ''' differently.
    ''' </summary>
    Private bank_spojField As String

    Private icoField As String

    Private dicField As String

    Private iczField As String

    Private icpField As String

    Private odbornostField As odbornost_Type

    Private lekodbField As String

    ''' <summary>
    ''' Boolean child elements in this class, as opposed to the povol_ attributes, have no Specified
    ''' partner. Each is written as true or false on every serialization, and one absent from the
    ''' input reads as False.
    ''' </summary>
    Private kartaField As Boolean

    Private uzivsmlField As Boolean

    Private servissmlField As Boolean

    Private distributorField As String

    Private expedientField As String

    Private instalovalField As String

    ''' <summary>
    ''' These four Date fields, plus splatf, datgen, datzmraz, datvys and elem4, are mapped with
    ''' DataType date. Only the year-month-day part is written, and reading yields midnight, so any
    ''' time held in memory is lost on a round trip. An unset value goes out as the date part of
    ''' DateTime.MinValue.
    ''' </summary>
    Private datobjeField As Date

    Private datexpeField As Date

    Private zarukadoField As Date

    Private splacenoField As Date

    ''' <summary>
    ''' Decimal elements (cenakc, cenaservis, cenaf, km, elem6) are written with invariant
    ''' formatting, so 1234.5 goes out as 1234.5 whatever the machine's culture. Input text that
    ''' uses a comma as the decimal separator makes deserialization fail.
    ''' </summary>
    Private cenakcField As Decimal

    ''' <summary>
    ''' sleva and prokod are Strings, so the serializer passes their text through without parsing;
    ''' nothing checks that their content is numeric or well formed.
    ''' </summary>
    Private slevaField As String

    Private prokodField As String

    Private verzeField As String

    Private sitField As Boolean

    ''' <summary>
    ''' A value outside the Int32 range in the document makes deserialization fail rather than wrap
    ''' or clamp.
    ''' </summary>
    Private poclicField As Integer

    Private mediumField As String

    Private poznField As String

    Private cenaservisField As Decimal

    Private macdField As Boolean

    Private nacdField As Boolean

    Private pomField As Boolean

    Private cfakservisField As String

    Private adresaField As Boolean

    Private cenafField As Decimal

    Private cislofField As String

    Private splatfField As Date

    Private zalcdrwField As Boolean

    Private mawinField As Boolean

    Private poslatciseField As Boolean

    Private datgenField As Date

    ''' <summary>
    ''' casgen and cas are Strings, so unlike the Date fields they keep whatever text the document
    ''' holds; the serializer does not combine casgen with datgen or check its format.
    ''' </summary>
    Private casgenField As String

    Private datzmrazField As Date

    Private ma2dbField As Boolean

    ''' <summary>
    ''' typver and moduly are written as child elements through their own type mappings; here they
    ''' fix only the element names and their place in the output order.
    ''' </summary>
    Private typverField As typver_Type

    Private modulyField As moduly_Type

    Private kmField As Decimal

    Private casField As String

    Private specField As String

    Private gdprField As Boolean

    Private novytssField As Boolean

    Private smlovaozouField As Boolean

    Private datvysField As Date

    ''' <summary>
    ''' textfaktury nests a textfaktury_Type, whose inner element names are the case-sensitive
    ''' Text01 to Text05; a Nothing reference omits the whole textfaktury element.
    ''' </summary>
    Private textfakturyField As textfaktury_Type

    ''' <summary>
    ''' elem1 to elem6 are plain child elements. elem4 here is date-only, while answerType.elem4
    ''' carries a full dateTime. A value read from this class therefore arrives at midnight, and
    ''' passing it into answerType.elem4 writes that midnight time.
    ''' </summary>
    Private elem1Field As String

    Private elem2Field As Integer

    Private elem3Field As Boolean

    Private elem4Field As Date

    Private elem5Field As Long

    Private elem6Field As Decimal

    ''' <summary>
    ''' The povol_ flags are attributes on the uzivatel element, not child elements, and each pairs
    ''' with a Specified field. With povol_aupd True but povol_aupdSpecified False, nothing is
    ''' written, and a reader of that output sees povol_aupd False.
    ''' </summary>
    Private povol_aupdField As Boolean

    Private povol_aupdFieldSpecified As Boolean

    Private povol_hlaposplatField As Boolean

    Private povol_hlaposplatFieldSpecified As Boolean

    Private povol_progField As Boolean

    Private povol_progFieldSpecified As Boolean

    Private povol_smsField As Boolean

    Private povol_smsFieldSpecified As Boolean

    Private povol_emailField As Boolean

    Private povol_emailFieldSpecified As Boolean

    ''' <summary>
    ''' attr1 is a String, so a Nothing value alone omits the attribute, and it has no Specified
    ''' flag.
    ''' </summary>
    Private attr1Field As String

    Private attr2Field As Integer

    Private attr2FieldSpecified As Boolean

    Private attr3Field As Boolean

    Private attr3FieldSpecified As Boolean

    ''' <summary>
    ''' attr4 here is date-only because its attribute mapping sets DataType date, whereas
    ''' answerType.attr4 is written as full dateTime text.
    ''' </summary>
    Private attr4Field As Date

    Private attr4FieldSpecified As Boolean

    ''' <summary>
    ''' attr5 and attr6 follow the same Specified rule. For example, attr6 set to 9.5 with
    ''' attr6Specified False writes no attr6 attribute, and reading that output gives 0 with the
    ''' flag False.
    ''' </summary>
    Private attr5Field As Long

    Private attr5FieldSpecified As Boolean

    Private attr6Field As Decimal

    Private attr6FieldSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property id() As Long
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property identifikace() As String
        Get
            Return Me.identifikaceField
        End Get
        Set
            ' The setter does no trimming or validation; any text, including Nothing or empty, is
            ' stored and later written as given.
            Me.identifikaceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property post_adresa() As adresa_Type
        Get
            Return Me.post_adresaField
        End Get
        Set
            Me.post_adresaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property fakt_adresa() As adresa_Type
        Get
            Return Me.fakt_adresaField
        End Get
        Set
            Me.fakt_adresaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property telefony() As telefony_Type
        Get
            Return Me.telefonyField
        End Get
        Set
            Me.telefonyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property emaily() As email_Type
        Get
            Return Me.emailyField
        End Get
        Set
            Me.emailyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property bank_spoj() As String
        Get
            Return Me.bank_spojField
        End Get
        Set
            Me.bank_spojField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property ico() As String
        Get
            Return Me.icoField
        End Get
        Set
            Me.icoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property dic() As String
        Get
            Return Me.dicField
        End Get
        Set
            Me.dicField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property icz() As String
        Get
            Return Me.iczField
        End Get
        Set
            Me.iczField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property icp() As String
        Get
            Return Me.icpField
        End Get
        Set
            Me.icpField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property odbornost() As odbornost_Type
        Get
            Return Me.odbornostField
        End Get
        Set
            Me.odbornostField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property lekodb() As String
        Get
            Return Me.lekodbField
        End Get
        Set
            Me.lekodbField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property karta() As Boolean
        Get
            Return Me.kartaField
        End Get
        Set
            Me.kartaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property uzivsml() As Boolean
        Get
            Return Me.uzivsmlField
        End Get
        Set
            Me.uzivsmlField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property servissml() As Boolean
        Get
            Return Me.servissmlField
        End Get
        Set
            Me.servissmlField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property distributor() As String
        Get
            Return Me.distributorField
        End Get
        Set
            Me.distributorField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property expedient() As String
        Get
            Return Me.expedientField
        End Get
        Set
            Me.expedientField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property instaloval() As String
        Get
            Return Me.instalovalField
        End Get
        Set
            Me.instalovalField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property datobje() As Date
        Get
            Return Me.datobjeField
        End Get
        Set
            ' The setter keeps the full DateTime, time included; trimming to a date happens only
            ' when XmlSerializer writes it, so code reading this property before serialization
            ' still sees the time.
            Me.datobjeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property datexpe() As Date
        Get
            Return Me.datexpeField
        End Get
        Set
            Me.datexpeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property zarukado() As Date
        Get
            Return Me.zarukadoField
        End Get
        Set
            Me.zarukadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property splaceno() As Date
        Get
            Return Me.splacenoField
        End Get
        Set
            Me.splacenoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cenakc() As Decimal
        Get
            Return Me.cenakcField
        End Get
        Set
            ' No rounding happens here, and Decimal keeps its scale, so 100.50 is written as
            ' 100.50 rather than 100.5.
            Me.cenakcField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property sleva() As String
        Get
            Return Me.slevaField
        End Get
        Set
            Me.slevaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property prokod() As String
        Get
            Return Me.prokodField
        End Get
        Set
            Me.prokodField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property verze() As String
        Get
            Return Me.verzeField
        End Get
        Set
            Me.verzeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property sit() As Boolean
        Get
            Return Me.sitField
        End Get
        Set
            Me.sitField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property poclic() As Integer
        Get
            Return Me.poclicField
        End Get
        Set
            ' No range check is made; a negative value is stored and written as it stands.
            Me.poclicField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property medium() As String
        Get
            Return Me.mediumField
        End Get
        Set
            Me.mediumField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pozn() As String
        Get
            Return Me.poznField
        End Get
        Set
            Me.poznField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cenaservis() As Decimal
        Get
            Return Me.cenaservisField
        End Get
        Set
            Me.cenaservisField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property macd() As Boolean
        Get
            Return Me.macdField
        End Get
        Set
            Me.macdField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nacd() As Boolean
        Get
            Return Me.nacdField
        End Get
        Set
            Me.nacdField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pom() As Boolean
        Get
            Return Me.pomField
        End Get
        Set
            Me.pomField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cfakservis() As String
        Get
            Return Me.cfakservisField
        End Get
        Set
            Me.cfakservisField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property adresa() As Boolean
        Get
            Return Me.adresaField
        End Get
        Set
            Me.adresaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cenaf() As Decimal
        Get
            Return Me.cenafField
        End Get
        Set
            Me.cenafField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cislof() As String
        Get
            Return Me.cislofField
        End Get
        Set
            Me.cislofField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property splatf() As Date
        Get
            Return Me.splatfField
        End Get
        Set
            Me.splatfField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property zalcdrw() As Boolean
        Get
            Return Me.zalcdrwField
        End Get
        Set
            Me.zalcdrwField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property mawin() As Boolean
        Get
            Return Me.mawinField
        End Get
        Set
            Me.mawinField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property poslatcise() As Boolean
        Get
            Return Me.poslatciseField
        End Get
        Set
            Me.poslatciseField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property datgen() As Date
        Get
            Return Me.datgenField
        End Get
        Set
            Me.datgenField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property casgen() As String
        Get
            Return Me.casgenField
        End Get
        Set
            ' Any text is accepted here; the serializer never checks it against a time or date
            ' format.
            Me.casgenField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property datzmraz() As Date
        Get
            Return Me.datzmrazField
        End Get
        Set
            Me.datzmrazField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property ma2db() As Boolean
        Get
            Return Me.ma2dbField
        End Get
        Set
            Me.ma2dbField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property typver() As typver_Type
        Get
            Return Me.typverField
        End Get
        Set
            Me.typverField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property moduly() As moduly_Type
        Get
            Return Me.modulyField
        End Get
        Set
            Me.modulyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property km() As Decimal
        Get
            Return Me.kmField
        End Get
        Set
            Me.kmField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cas() As String
        Get
            Return Me.casField
        End Get
        Set
            Me.casField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property spec() As String
        Get
            Return Me.specField
        End Get
        Set
            Me.specField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property gdpr() As Boolean
        Get
            Return Me.gdprField
        End Get
        Set
            Me.gdprField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property novytss() As Boolean
        Get
            Return Me.novytssField
        End Get
        Set
            Me.novytssField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property smlovaozou() As Boolean
        Get
            Return Me.smlovaozouField
        End Get
        Set
            Me.smlovaozouField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property datvys() As Date
        Get
            Return Me.datvysField
        End Get
        Set
            Me.datvysField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property textfaktury() As textfaktury_Type
        Get
            Return Me.textfakturyField
        End Get
        Set
            Me.textfakturyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property elem1() As String
        Get
            Return Me.elem1Field
        End Get
        Set
            Me.elem1Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property elem2() As Integer
        Get
            Return Me.elem2Field
        End Get
        Set
            Me.elem2Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property elem3() As Boolean
        Get
            Return Me.elem3Field
        End Get
        Set
            Me.elem3Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property elem4() As Date
        Get
            ' After deserialization this always holds a midnight time, because the element was
            ' mapped as a date only.
            Return Me.elem4Field
        End Get
        Set
            Me.elem4Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property elem5() As Long
        Get
            Return Me.elem5Field
        End Get
        Set
            Me.elem5Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property elem6() As Decimal
        Get
            Return Me.elem6Field
        End Get
        Set
            Me.elem6Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property povol_aupd() As Boolean
        Get
            Return Me.povol_aupdField
        End Get
        Set
            ' Assigning povol_aupd leaves povol_aupdSpecified untouched; the flag must be set True
            ' separately or the attribute is dropped on writing.
            Me.povol_aupdField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property povol_aupdSpecified() As Boolean
        Get
            Return Me.povol_aupdFieldSpecified
        End Get
        Set
            ' The serializer sets this True when it reads a povol_aupd attribute, so after
            ' deserialization it tells whether the document carried the attribute at all.
            Me.povol_aupdFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property povol_hlaposplat() As Boolean
        Get
            Return Me.povol_hlaposplatField
        End Get
        Set
            Me.povol_hlaposplatField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property povol_hlaposplatSpecified() As Boolean
        Get
            Return Me.povol_hlaposplatFieldSpecified
        End Get
        Set
            Me.povol_hlaposplatFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property povol_prog() As Boolean
        Get
            Return Me.povol_progField
        End Get
        Set
            Me.povol_progField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property povol_progSpecified() As Boolean
        Get
            Return Me.povol_progFieldSpecified
        End Get
        Set
            Me.povol_progFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property povol_sms() As Boolean
        Get
            Return Me.povol_smsField
        End Get
        Set
            Me.povol_smsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property povol_smsSpecified() As Boolean
        Get
            Return Me.povol_smsFieldSpecified
        End Get
        Set
            Me.povol_smsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property povol_email() As Boolean
        Get
            Return Me.povol_emailField
        End Get
        Set
            Me.povol_emailField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property povol_emailSpecified() As Boolean
        Get
            Return Me.povol_emailFieldSpecified
        End Get
        Set
            Me.povol_emailFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property attr1() As String
        Get
            Return Me.attr1Field
        End Get
        Set
            Me.attr1Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property attr2() As Integer
        Get
            Return Me.attr2Field
        End Get
        Set
            Me.attr2Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property attr2Specified() As Boolean
        Get
            ' After a read this is True only if the document had an attr2 attribute; a present
            ' attr2 with value 0 still gives True, which is how 0 and absent are told apart.
            Return Me.attr2FieldSpecified
        End Get
        Set
            Me.attr2FieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property attr3() As Boolean
        Get
            Return Me.attr3Field
        End Get
        Set
            Me.attr3Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property attr3Specified() As Boolean
        Get
            Return Me.attr3FieldSpecified
        End Get
        Set
            Me.attr3FieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
    Public Property attr4() As Date
        Get
            Return Me.attr4Field
        End Get
        Set
            ' As with the date elements, the time part assigned here survives in memory but not
            ' through serialization.
            Me.attr4Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property attr4Specified() As Boolean
        Get
            Return Me.attr4FieldSpecified
        End Get
        Set
            Me.attr4FieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property attr5() As Long
        Get
            Return Me.attr5Field
        End Get
        Set
            Me.attr5Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property attr5Specified() As Boolean
        Get
            Return Me.attr5FieldSpecified
        End Get
        Set
            Me.attr5FieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property attr6() As Decimal
        Get
            Return Me.attr6Field
        End Get
        Set
            Me.attr6Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property attr6Specified() As Boolean
        Get
            Return Me.attr6FieldSpecified
        End Get
        Set
            ' Clearing this to False after a read drops attr6 from the next write, even though
            ' attr6 still holds the value that was read.
            Me.attr6FieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class adresa_Type

    ''' <summary>
    ''' Each adresa_Type holds five optional String elements. A Nothing field is left out of the
    ''' output, and one absent from the input stays Nothing, so a partly filled address round-trips
    ''' with its gaps intact.
    ''' </summary>
    Private jmenoField As String

    Private zarizeniField As String

    Private ulice_cpField As String

    Private mestoField As String

    Private pscField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property jmeno() As String
        Get
            Return Me.jmenoField
        End Get
        Set
            ' The setter stores the reference as given; no validation or trimming takes place
            ' before serialization.
            Me.jmenoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property zarizeni() As String
        Get
            Return Me.zarizeniField
        End Get
        Set
            Me.zarizeniField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property ulice_cp() As String
        Get
            Return Me.ulice_cpField
        End Get
        Set
            Me.ulice_cpField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property mesto() As String
        Get
            Return Me.mestoField
        End Get
        Set
            Me.mestoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property psc() As String
        Get
            Return Me.pscField
        End Get
        Set
            Me.pscField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class textfaktury_Type

    ''' <summary>
    ''' No explicit element name is given, so element names come from the capitalized property names
    ''' Text01 to Text05, not from these lowercase fields. XML names are case-sensitive, so an input
    ''' element spelled text01 is ignored and Text01 stays Nothing.
    ''' </summary>
    Private text01Field As String

    Private text02Field As String

    Private text03Field As String

    Private text04Field As String

    Private text05Field As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Text01() As String
        Get
            Return Me.text01Field
        End Get
        Set
            ' Any text, including Nothing, is accepted; Nothing omits the Text01 element on
            ' writing, while an empty string writes an empty one.
            Me.text01Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Text02() As String
        Get
            Return Me.text02Field
        End Get
        Set
            Me.text02Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Text03() As String
        Get
            Return Me.text03Field
        End Get
        Set
            Me.text03Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Text04() As String
        Get
            Return Me.text04Field
        End Get
        Set
            Me.text04Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Text05() As String
        Get
            Return Me.text05Field
        End Get
        Set
            Me.text05Field = value
        End Set
    End Property
End Class
