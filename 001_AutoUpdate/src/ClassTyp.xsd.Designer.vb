Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class moduly_Type
    
    Private mOD01Field As nulajedna_Type
    
    Private mOD02Field As nulajedna_Type
    
    Private mOD03Field As nulajedna_Type
    
    Private mOD04Field As nulajedna_Type
    
    Private mOD05Field As nulajedna_Type
    
    Private mOD06Field As nulajedna_Type
    
    Private mOD07Field As nulajedna_Type
    
    Private mOD08Field As nulajedna_Type
    
    Private mOD09Field As nulajedna_Type
    
    Private mOD10Field As nulajedna_Type
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD01() As nulajedna_Type
        Get
            Return Me.mOD01Field
        End Get
        Set
            Me.mOD01Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD02() As nulajedna_Type
        Get
            Return Me.mOD02Field
        End Get
        Set
            Me.mOD02Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD03() As nulajedna_Type
        Get
            Return Me.mOD03Field
        End Get
        Set
            Me.mOD03Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD04() As nulajedna_Type
        Get
            Return Me.mOD04Field
        End Get
        Set
            Me.mOD04Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD05() As nulajedna_Type
        Get
            Return Me.mOD05Field
        End Get
        Set
            Me.mOD05Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD06() As nulajedna_Type
        Get
            Return Me.mOD06Field
        End Get
        Set
            Me.mOD06Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD07() As nulajedna_Type
        Get
            Return Me.mOD07Field
        End Get
        Set
            Me.mOD07Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD08() As nulajedna_Type
        Get
            Return Me.mOD08Field
        End Get
        Set
            Me.mOD08Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD09() As nulajedna_Type
        Get
            Return Me.mOD09Field
        End Get
        Set
            Me.mOD09Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property MOD10() As nulajedna_Type
        Get
            Return Me.mOD10Field
        End Get
        Set
            Me.mOD10Field = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class email_Type
    
    Private e_MAILField As String
    
    Private e_MAIL2Field As String
    
    Private e_MAIL3Field As String
    
    Private e_MAIL4Field As String
    
    Private e_MAIL5Field As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property E_MAIL() As String
        Get
            Return Me.e_MAILField
        End Get
        Set
            Me.e_MAILField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property E_MAIL2() As String
        Get
            Return Me.e_MAIL2Field
        End Get
        Set
            Me.e_MAIL2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property E_MAIL3() As String
        Get
            Return Me.e_MAIL3Field
        End Get
        Set
            Me.e_MAIL3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property E_MAIL4() As String
        Get
            Return Me.e_MAIL4Field
        End Get
        Set
            Me.e_MAIL4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property E_MAIL5() As String
        Get
            Return Me.e_MAIL5Field
        End Get
        Set
            Me.e_MAIL5Field = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class telefony_Type
    
    Private teloField As String
    
    Private teldField As String
    
    Private telmField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property telo() As String
        Get
            Return Me.teloField
        End Get
        Set
            Me.teloField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property teld() As String
        Get
            Return Me.teldField
        End Get
        Set
            Me.teldField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property telm() As String
        Get
            Return Me.telmField
        End Get
        Set
            Me.telmField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=true)>  _
Partial Public Class XmlAutoUpdate
    
    Private setActionField As setActionType
    
    Private verzePrgField As verzePrgType
    
    Private noveciseField As noveciseType
    
    Private souborField() As souborType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property setAction() As setActionType
        Get
            Return Me.setActionField
        End Get
        Set
            Me.setActionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property verzePrg() As verzePrgType
        Get
            Return Me.verzePrgField
        End Get
        Set
            Me.verzePrgField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property novecise() As noveciseType
        Get
            Return Me.noveciseField
        End Get
        Set
            Me.noveciseField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("soubor", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property soubor() As souborType()
        Get
            Return Me.souborField
        End Get
        Set
            Me.souborField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class setActionType
    
    Private pol1Field As String
    
    Private pol2Field As String
    
    Private pol3Field As String
    
    Private download_noveciseField As Boolean = False
    
    Private download_souboryField As Boolean = False
    
    Private restartField As Boolean = False
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pol1() As String
        Get
            Return Me.pol1Field
        End Get
        Set
            Me.pol1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pol2() As String
        Get
            Return Me.pol2Field
        End Get
        Set
            Me.pol2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pol3() As String
        Get
            Return Me.pol3Field
        End Get
        Set
            Me.pol3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(false)>  _
    Public Property download_novecise() As Boolean
        Get
            Return Me.download_noveciseField
        End Get
        Set
            Me.download_noveciseField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(false)>  _
    Public Property download_soubory() As Boolean
        Get
            Return Me.download_souboryField
        End Get
        Set
            Me.download_souboryField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(false)>  _
    Public Property restart() As Boolean
        Get
            Return Me.restartField
        End Get
        Set
            Me.restartField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class souborType
    
    Private nazevSoubouruField As String
    
    Private copyOdkudField As String
    
    Private copyKamField As String
    
    Private datumField As Date
    
    Private elem1Field As String
    
    Private elem2Field As Integer
    
    Private elem3Field As Boolean
    
    Private elem4Field As Date
    
    Private downloadField As Boolean
    
    Private typSouboruField As String
    
    Private attr1Field As String
    
    Private attr2Field As Integer
    
    Private attr2FieldSpecified As Boolean
    
    Private attr3Field As Boolean
    
    Private attr3FieldSpecified As Boolean
    
    Private attr4Field As Date
    
    Private attr4FieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nazevSoubouru() As String
        Get
            Return Me.nazevSoubouruField
        End Get
        Set
            Me.nazevSoubouruField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property copyOdkud() As String
        Get
            Return Me.copyOdkudField
        End Get
        Set
            Me.copyOdkudField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property copyKam() As String
        Get
            Return Me.copyKamField
        End Get
        Set
            Me.copyKamField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property datum() As Date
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
    Public Property elem4() As Date
        Get
            Return Me.elem4Field
        End Get
        Set
            Me.elem4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property download() As Boolean
        Get
            Return Me.downloadField
        End Get
        Set
            Me.downloadField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property typSouboru() As String
        Get
            Return Me.typSouboruField
        End Get
        Set
            Me.typSouboruField = value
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
    Public Property attr4() As Date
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class noveciseType
    
    Private nazevSoubouruField As String
    
    Private copyOdkudField As String
    
    Private copyKamField As String
    
    Private datumField As Date
    
    Private downloadField As Boolean = False
    
    Private attr1Field As String
    
    Private attr2Field As Integer
    
    Private attr2FieldSpecified As Boolean
    
    Private attr3Field As Boolean
    
    Private attr3FieldSpecified As Boolean
    
    Private attr4Field As Date
    
    Private attr4FieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nazevSoubouru() As String
        Get
            Return Me.nazevSoubouruField
        End Get
        Set
            Me.nazevSoubouruField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property copyOdkud() As String
        Get
            Return Me.copyOdkudField
        End Get
        Set
            Me.copyOdkudField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property copyKam() As String
        Get
            Return Me.copyKamField
        End Get
        Set
            Me.copyKamField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property datum() As Date
        Get
            Return Me.datumField
        End Get
        Set
            Me.datumField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(false)>  _
    Public Property download() As Boolean
        Get
            Return Me.downloadField
        End Get
        Set
            Me.downloadField = value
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
    Public Property attr4() As Date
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class verzePrgType
    
    Private majorField As Integer
    
    Private minorField As Integer
    
    Private revisionField As Integer
    
    Private datumField As Date
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property major() As Integer
        Get
            Return Me.majorField
        End Get
        Set
            Me.majorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property minor() As Integer
        Get
            Return Me.minorField
        End Get
        Set
            Me.minorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property revision() As Integer
        Get
            Return Me.revisionField
        End Get
        Set
            Me.revisionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property datum() As Date
        Get
            Return Me.datumField
        End Get
        Set
            Me.datumField = value
        End Set
    End Property
End Class
