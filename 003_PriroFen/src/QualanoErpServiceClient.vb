''' <summary>
''' The root element is body in no namespace, and IsNullable False means a Nothing root is not
''' written as an xsi:nil element. Child elements use unqualified form, so they carry no
''' namespace either. Changing these attributes changes the element names the service receives.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlRootAttribute("body", [Namespace]:="", IsNullable:=False)> _
Public Class body_type

    ''' <summary>
    ''' Starts as Nothing, so a newly built body_type writes no firma element until a firma_type is
    ''' assigned. The setter keeps the caller's object itself, so later edits to that object show up
    ''' in the next serialization.
    ''' </summary>
    Private firmaField As firma_type

    ''' <summary>
    ''' Neither the getter nor the setter copies this array. Callers therefore share one
    ''' instance, and changes to its items are seen by every holder.
    ''' </summary>
    Private lekarField() As lekar_type

    ''' <summary>
    ''' A plain string with no format or length check. Whatever text it holds is written as the
    ''' element content, and the serializer escapes XML special characters such as ampersands and
    ''' angle brackets.
    ''' </summary>
    Private dataField As String

    ''' <summary>
    ''' Backs the orderid attribute of the root body element. It is never a child element, so it
    ''' cannot repeat.
    ''' </summary>
    Private orderidField As String

    ''' <summary>
    ''' Unqualified form writes this element without a namespace. A Nothing value omits the
    ''' element rather than writing an empty one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property firma() As firma_type
        Get
            Return Me.firmaField
        End Get
        Set(ByVal value As firma_type)
            Me.firmaField = value
        End Set
    End Property

    ''' <summary>
    ''' Each array item is written as its own sibling lekar element with no wrapping element, so
    ''' three items give three lekar elements directly under body. A Nothing or empty array
    ''' writes none. Reading XML that has no lekar elements leaves the property Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("lekar", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property lekar() As lekar_type()
        Get
            Return Me.lekarField
        End Get
        Set(ByVal value As lekar_type())
            ' Assigning a new array replaces the whole list in one step. Arrays cannot grow in
            ' place, so adding an entry means building a longer array and assigning it here.
            ' Example: assigning a two-item array after a three-item one makes the next
            ' serialization write two lekar elements instead of three.
            Me.lekarField = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute gives no element name, so the name is taken from the property, data. An empty
    ''' string still writes an empty data element, while Nothing writes none, so the two are not
    ''' interchangeable in the output.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property data() As String
        Get
            Return Me.dataField
        End Get
        Set(ByVal value As String)
            Me.dataField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute of the body element rather than as a child element. A Nothing
    ''' value leaves the attribute out entirely.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property orderid() As String
        Get
            Return Me.orderidField
        End Get
        Set(ByVal value As String)
            ' An empty string is written as orderid with an empty value. Nothing leaves the
            ' attribute out. Code that reads the XML back can tell these two cases apart.
            Me.orderidField = value
        End Set
    End Property
End Class

''' <summary>
''' This class has no XmlRoot, so it is serialized only as the firma element inside body. Its
''' three children are unqualified strings and are left out when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class firma_type

    ''' <summary>
    ''' Like its two siblings, this field starts as Nothing. A firma_type that is assigned to body
    ''' but never filled therefore serializes as an empty firma element with no children.
    ''' </summary>
    Private nazevField As String

    ''' <summary>
    ''' Kept as a string, so leading zeros or spaces in the value pass into the XML unchanged.
    ''' Nothing here parses the value as a number.
    ''' </summary>
    Private icoField As String

    ''' <summary>
    ''' Backing field for rejstrik. No length limit or trimming is applied before it is written.
    ''' </summary>
    Private rejstrikField As String

    ''' <summary>
    ''' These three properties read and write their fields directly, with no trimming or validation.
    ''' Any check on company values has to be done by the caller before assignment.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set(ByVal value As String)
            Me.nazevField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property ico() As String
        Get
            Return Me.icoField
        End Get
        Set(ByVal value As String)
            Me.icoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property rejstrik() As String
        Get
            Return Me.rejstrikField
        End Get
        Set(ByVal value As String)
            Me.rejstrikField = value
        End Set
    End Property
End Class

''' <summary>
''' One instance is serialized per item of the lekar array in body. All seven members are plain
''' strings, and this class applies no length or format check to any of them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class lekar_type

    ''' <summary>
    ''' All seven backing fields start as Nothing. A lekar element is still written for each array
    ''' item, even when every one of its fields is Nothing, and it then has no children.
    ''' </summary>
    Private identifikaceField As String

    Private uzivatelField As String

    Private zarizeniField As String

    Private odbornostField As String

    Private produktkodField As String

    Private iczField As String

    Private icpField As String

    ''' <summary>
    ''' Each of the seven properties becomes a child element named after the property. The value is
    ''' read and written with no transformation, so the text the caller assigns is the text that
    ''' goes out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property identifikace() As String
        Get
            Return Me.identifikaceField
        End Get
        Set(ByVal value As String)
            Me.identifikaceField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property uzivatel() As String
        Get
            Return Me.uzivatelField
        End Get
        Set(ByVal value As String)
            Me.uzivatelField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property zarizeni() As String
        Get
            Return Me.zarizeniField
        End Get
        Set(ByVal value As String)
            Me.zarizeniField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property odbornost() As String
        Get
            Return Me.odbornostField
        End Get
        Set(ByVal value As String)
            Me.odbornostField = value
        End Set
    End Property

    ''' <summary>
    ''' The property name produktkod is also the element name in the XML. Renaming the property
    ''' without adding an explicit element name would change what the service receives.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property produktkod() As String
        Get
            Return Me.produktkodField
        End Get
        Set(ByVal value As String)
            Me.produktkodField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property icz() As String
        Get
            Return Me.iczField
        End Get
        Set(ByVal value As String)
            Me.iczField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property icp() As String
        Get
            Return Me.icpField
        End Get
        Set(ByVal value As String)
            Me.icpField = value
        End Set
    End Property
End Class

''' <summary>
''' IncludeInSchema False keeps this enum out of any schema exported from these types. The XmlType
''' namespace places it in the xmldsig namespace, and the explicit numbers fix each member's integer
''' value.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)> _
Public Enum ItemsChoiceType

    ''' <summary>
    ''' Same ##any: rule: Item covers any element that is not one of the X509 names listed after
    ''' it.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("##any:")> _
    Item = 0

    ''' <summary>
    ''' X509CRL and the members after it have no XmlEnum attribute. They serialize under their exact
    ''' member names, so renaming a member changes the text written to the XML.
    ''' </summary>
    X509CRL = 1

    X509Certificate = 2

    X509IssuerSerial = 3

    X509SKI = 4

    ''' <summary>
    ''' The explicit values 0 through 5 keep each member's number fixed, even if the members are
    ''' reordered in this declaration.
    ''' </summary>
    X509SubjectName = 5
End Enum

''' <summary>
''' Handler signature for the completion event. Reading e.Result throws when the call failed or
''' was cancelled, so a handler should test e.Error and e.Cancelled before touching it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub SeznamPredpisuCompletedEventHandler(ByVal sender As Object, ByVal e As SeznamPredpisuCompletedEventArgs)

''' <summary>
''' Carries the outcome of one asynchronous SeznamPredpisu call to its handler. Error, Cancelled and
''' UserState come from the base class, and Result adds the typed response on top of them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class SeznamPredpisuCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the raw return values of the call. Result reads it only after the error and
    ''' cancellation checks have passed.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' This constructor is Friend, so handlers receive these arguments but code outside this
    ''' assembly cannot build them. The results array is kept by reference, not copied, so later
    ''' changes to its contents show through Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps exception, cancelled and userState. RaiseExceptionIfNecessary,
        ' which every Result getter calls first, relies on the first two of these.
        MyBase.New(exception, cancelled, userState)
        ' If results is Nothing, a Result read that passes the checks throws
        ' NullReferenceException at results(0). If results is an empty array, it throws
        ' IndexOutOfRangeException instead.
        Me.results = results
    End Sub

    ''' <summary>
    ''' Result is recomputed on every read rather than cached. Worked example: with Error set and
    ''' Cancelled True, the error is checked first, so the read throws TargetInvocationException,
    ''' not InvalidOperationException.
    ''' </summary>
    Public ReadOnly Property Result() As seznam_predpisu_erp_odpoved_type
        Get
            ' Throws before any result is read. If the call failed, the stored error is
            ' rethrown wrapped in a TargetInvocationException. If the call was cancelled, an
            ' InvalidOperationException is raised instead. Check Error and Cancelled first
            ' wherever a handler must not throw.
            Me.RaiseExceptionIfNecessary()
            ' Only the first slot of the results array is read, and any later entries are
            ' ignored. A Nothing entry comes back as Nothing. An entry of another type makes
            ' CType throw InvalidCastException.
            Return CType(Me.results(0), seznam_predpisu_erp_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for NacistInformaceOZrusenemVydeji completion. Like every delegate in this
''' file, it passes an Object sender and a typed arguments object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub NacistInformaceOZrusenemVydejiCompletedEventHandler(ByVal sender As Object, ByVal e As NacistInformaceOZrusenemVydejiCompletedEventArgs)

''' <summary>
''' Same shape as the other completion classes. The base class holds the error, the cancellation
''' flag and the user state, and Result casts slot zero of the stored array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class NacistInformaceOZrusenemVydejiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Result only ever reads element 0 of this array. Further elements are carried along but never
    ''' exposed.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' userState is passed through untouched and comes back as UserState. This lets one handler
    ''' tell apart several outstanding calls that it serves.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Shares its response type with NacistInformaceOZrusenemPredpisu. The two results differ
    ''' only by which call produced them.
    ''' </summary>
    Public ReadOnly Property Result() As nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Get
            ' Worked example: with Error Nothing and Cancelled False, nothing is thrown and
            ' control reaches the cast below.
            Me.RaiseExceptionIfNecessary()
            ' CType on a Nothing entry returns Nothing rather than throwing. A handler must still
            ' test the response for Nothing, even after Error and Cancelled were clean.
            Return CType(Me.results(0), nacteni_informace_o_zrusenem_dokladu_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for GetAppInfo completion. The arguments object exposes an
''' app_info_odpoved_type through Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub GetAppInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetAppInfoCompletedEventArgs)

''' <summary>
''' Wraps the GetAppInfo outcome. Reading Result is the only way to get the typed response, and it
''' throws on failure or cancellation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class GetAppInfoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Keeps the caller's results array by reference. Replacing slot zero after construction
    ''' changes what Result returns.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As app_info_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            ' A slot-zero entry of any type other than app_info_odpoved_type makes this cast throw
            ' InvalidCastException.
            Return CType(Me.results(0), app_info_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for NacistInformaceOZrusenemPredpisu completion. Its Result type matches the
''' NacistInformaceOZrusenemVydeji arguments.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub NacistInformaceOZrusenemPredpisuCompletedEventHandler(ByVal sender As Object, ByVal e As NacistInformaceOZrusenemPredpisuCompletedEventArgs)

''' <summary>
''' The outcome of a NacistInformaceOZrusenemPredpisu call. The shared response type means one
''' routine can inspect this result and the NacistInformaceOZrusenemVydeji result alike.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class NacistInformaceOZrusenemPredpisuCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly creates these arguments. Handlers elsewhere receive
    ''' them but cannot build them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Get
            ' When Cancelled is True and Error is Nothing, this throws InvalidOperationException
            ' and the cast below never runs.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), nacteni_informace_o_zrusenem_dokladu_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for NacistCiselnikChyb completion, whose Result is a
''' cis_chyb_verze_odpoved_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub NacistCiselnikChybCompletedEventHandler(ByVal sender As Object, ByVal e As NacistCiselnikChybCompletedEventArgs)

''' <summary>
''' Completion arguments for NacistCiselnikChyb. The pattern is the same: the error and cancellation
''' checks first, then the slot-zero cast.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class NacistCiselnikChybCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The exception passed here becomes Error. When it is set, any Result read rethrows it
    ''' wrapped, so the original exception is found in InnerException.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As cis_chyb_verze_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            ' Returns the stored object itself, not a copy. Changes a handler makes to the
            ' returned response are visible to every other holder of it.
            Return CType(Me.results(0), cis_chyb_verze_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for ZrusitPredpis completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub ZrusitPredpisCompletedEventHandler(ByVal sender As Object, ByVal e As ZrusitPredpisCompletedEventArgs)

''' <summary>
''' Completion arguments for ZrusitPredpis. Result returns the same response type that the
''' ZalozitPredpis and ZmenitPredpis arguments return.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ZrusitPredpisCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Same response type as ZalozitPredpis and ZmenitPredpis, so one routine can process the
    ''' results of all three calls.
    ''' </summary>
    Public ReadOnly Property Result() As ulozeni_dokladu_odpoved_type
        Get
            ' This check runs again on every read. A handler that reads Result twice after a
            ' failure throws twice.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), ulozeni_dokladu_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for NacistPredpis completion, whose Result is a
''' nacteni_predpisu_erp_odpoved_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub NacistPredpisCompletedEventHandler(ByVal sender As Object, ByVal e As NacistPredpisCompletedEventArgs)

''' <summary>
''' Completion arguments for NacistPredpis. The same rules apply: check Error and Cancelled before
''' reading Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class NacistPredpisCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As nacteni_predpisu_erp_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            ' Only slot zero is cast. Example: for results holding two objects, the second is
            ' ignored and the first is returned as the response.
            Return CType(Me.results(0), nacteni_predpisu_erp_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for AppPing completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub AppPingCompletedEventHandler(ByVal sender As Object, ByVal e As AppPingCompletedEventArgs)

''' <summary>
''' Completion arguments for AppPing. Its Result type is shared with AppPingZEP and
''' PripravitVydejePredepisujiciho, so one routine can inspect all three.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class AppPingCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Shares zprava_bez_odpoved_type with AppPingZEP and PripravitVydejePredepisujiciho.
    ''' </summary>
    Public ReadOnly Property Result() As zprava_bez_odpoved_type
        Get
            ' A failed ping surfaces here as TargetInvocationException. Handlers that only need to
            ' know whether the call succeeded can test Error instead of reading Result.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), zprava_bez_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for ZalozitPredpis completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub ZalozitPredpisCompletedEventHandler(ByVal sender As Object, ByVal e As ZalozitPredpisCompletedEventArgs)

''' <summary>
''' Completion arguments for ZalozitPredpis. Result throws on error or cancellation before any
''' response is read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ZalozitPredpisCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' cancelled feeds the Cancelled property. When it is True, every Result read throws, whatever
    ''' the results array contains.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Shares ulozeni_dokladu_odpoved_type with ZrusitPredpis and ZmenitPredpis.
    ''' </summary>
    Public ReadOnly Property Result() As ulozeni_dokladu_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), ulozeni_dokladu_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for NacistVerze completion, whose Result is a verze_aplikace_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub NacistVerzeCompletedEventHandler(ByVal sender As Object, ByVal e As NacistVerzeCompletedEventArgs)

''' <summary>
''' Completion arguments for NacistVerze. It follows the same check-then-cast pattern as the other
''' completion classes here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class NacistVerzeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As verze_aplikace_type
        Get
            Me.RaiseExceptionIfNecessary()
            ' Throws InvalidCastException if slot zero holds anything that is neither Nothing nor
            ' a verze_aplikace_type.
            Return CType(Me.results(0), verze_aplikace_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for PripravitVydejePredepisujiciho completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub PripravitVydejePredepisujicihoCompletedEventHandler(ByVal sender As Object, ByVal e As PripravitVydejePredepisujicihoCompletedEventArgs)

''' <summary>
''' Completion arguments for PripravitVydejePredepisujiciho. Result returns the
''' zprava_bez_odpoved_type shared with AppPing and AppPingZEP.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PripravitVydejePredepisujicihoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As zprava_bez_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), zprava_bez_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for SeznamVydejuPredepisujiciho completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub SeznamVydejuPredepisujicihoCompletedEventHandler(ByVal sender As Object, ByVal e As SeznamVydejuPredepisujicihoCompletedEventArgs)

''' <summary>
''' Completion arguments for SeznamVydejuPredepisujiciho. Result yields a
''' seznam_vydeju_erp_odpoved_type once the checks pass.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class SeznamVydejuPredepisujicihoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As seznam_vydeju_erp_odpoved_type
        Get
            ' With both Error and Cancelled clear, this returns without effect. A handler that has
            ' already tested them can read Result without a try block around this check.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), seznam_vydeju_erp_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for NacistVydej completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub NacistVydejCompletedEventHandler(ByVal sender As Object, ByVal e As NacistVydejCompletedEventArgs)

''' <summary>
''' Completion arguments for NacistVydej. Result casts slot zero to nacteni_vydeje_erp_odpoved_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class NacistVydejCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As nacteni_vydeje_erp_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), nacteni_vydeje_erp_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for AppPingZEP completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub AppPingZEPCompletedEventHandler(ByVal sender As Object, ByVal e As AppPingZEPCompletedEventArgs)

''' <summary>
''' Completion arguments for AppPingZEP. Its Result type matches AppPing, so the two outcomes can be
''' processed by one routine.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class AppPingZEPCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As zprava_bez_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), zprava_bez_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for StahnoutVydejePredepisujiciho completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub StahnoutVydejePredepisujicihoCompletedEventHandler(ByVal sender As Object, ByVal e As StahnoutVydejePredepisujicihoCompletedEventArgs)

''' <summary>
''' Completion arguments for StahnoutVydejePredepisujiciho. Its Result is a
''' stazeni_souboru_odpoved_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class StahnoutVydejePredepisujicihoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Shares stazeni_souboru_odpoved_type with StahnoutPruvodku.
    ''' </summary>
    Public ReadOnly Property Result() As stazeni_souboru_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), stazeni_souboru_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for StahnoutPruvodku completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub StahnoutPruvodkuCompletedEventHandler(ByVal sender As Object, ByVal e As StahnoutPruvodkuCompletedEventArgs)

''' <summary>
''' Completion arguments for StahnoutPruvodku. It shares its response type with
''' StahnoutVydejePredepisujiciho, so both results can be processed by one routine.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class StahnoutPruvodkuCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As stazeni_souboru_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            ' Each read returns the same stored response object. Repeated reads do not copy it.
            Return CType(Me.results(0), stazeni_souboru_odpoved_type)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for ZmenitPredpis completion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")> _
Public Delegate Sub ZmenitPredpisCompletedEventHandler(ByVal sender As Object, ByVal e As ZmenitPredpisCompletedEventArgs)

''' <summary>
''' Completion arguments for ZmenitPredpis. Result returns ulozeni_dokladu_odpoved_type, like
''' ZalozitPredpis and ZrusitPredpis.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ZmenitPredpisCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ulozeni_dokladu_odpoved_type
        Get
            Me.RaiseExceptionIfNecessary()
            ' A Nothing in slot zero passes through as Nothing, while an entry of another type
            ' throws InvalidCastException. The caller handles both outcomes after the checks
            ' above.
            Return CType(Me.results(0), ulozeni_dokladu_odpoved_type)
        End Get
    End Property
End Class
