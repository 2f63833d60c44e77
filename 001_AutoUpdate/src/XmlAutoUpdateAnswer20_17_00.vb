' Maps an XML document onto objects that XmlSerializer can read and write. The document's root
' element is in no namespace and holds a flat run of answer child elements. XmlAutoUpdateAnswer
' owns only the array, and each answerType item carries seven child elements and four attributes.
' For the three value-type attributes, a paired Specified flag decides whether the attribute is
' written, and the serializer sets that flag when it reads the attribute. The getters and setters
' only move the backing fields, so the serializer and calling code see the same state.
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
Public Class XmlAutoUpdateAnswer

    ''' <summary>
    ''' No wrapping element surrounds the items: each array entry becomes one answer element
    ''' directly under the root, in array order, and a Nothing array writes no answer element at
    ''' all. Because IsNullable is True on the root, serializing a Nothing root object writes an
    ''' empty root marked xsi:nil.
    ''' </summary>
    Private answerField() As answerType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("answer", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property answer() As answerType()
        Get
            Return Me.answerField
        End Get
        Set
            Me.answerField = value
        End Set
    End Property

End Class
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class answerType

    Private operaceField As String

    ''' <summary>
    ''' Value-type elements such as this one have no Specified partner, so False is still written as
    ''' an element. A document that lacks the element also leaves False after reading, so the two
    ''' cases cannot be told apart.
    ''' </summary>
    Private upozornitField As Boolean

    ''' <summary>
    ''' With no DataType set, datum and elem4 travel as full xs:dateTime text including the time; a
    ''' value never assigned goes out as DateTime.MinValue.
    ''' </summary>
    Private datumField As DateTime

    Private elem1Field As String

    Private elem2Field As Integer

    Private elem3Field As Boolean

    Private elem4Field As DateTime

    ''' <summary>
    ''' attr1 is a String, so a Nothing value alone keeps the attribute off the element, and it
    ''' needs no Specified flag.
    ''' </summary>
    Private attr1Field As String

    Private attr2Field As Integer

    ''' <summary>
    ''' attr2 is written only while this is True. On reading, the serializer sets it True when the
    ''' attribute is present, so an absent attr2 reads as 0 with this flag False.
    ''' </summary>
    Private attr2FieldSpecified As Boolean

    Private attr3Field As Boolean

    Private attr3FieldSpecified As Boolean

    Private attr4Field As DateTime

    Private attr4FieldSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property operace() As String
        Get
            Return Me.operaceField
        End Get
        Set
            Me.operaceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property upozornit() As Boolean
        Get
            Return Me.upozornitField
        End Get
        Set
            Me.upozornitField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property datum() As DateTime
        Get
            Return Me.datumField
        End Get
        Set
            Me.datumField = value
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
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property elem4() As DateTime
        Get
            Return Me.elem4Field
        End Get
        Set
            Me.elem4Field = value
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
            ' Setting attr2 does not touch attr2Specified; a caller that forgets to set the flag
            ' True loses the value silently on writing.
            Me.attr2Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property attr2Specified() As Boolean
        Get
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
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property attr4() As DateTime
        Get
            Return Me.attr4Field
        End Get
        Set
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
End Class
