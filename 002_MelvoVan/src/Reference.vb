' Declares the XML wire types used by several SOAP service clients: one serializable record of
' seven string elements, enumerations whose members map to the exact strings carried in messages,
' and three service contracts. Each contract exposes one request/response operation in both
' blocking and task-based form. Enumerations with the same XML type name and XML namespace are
' declared again inside each VB namespace, so each client group serializes against its own copy.
' These copies are distinct CLR types and cannot be assigned to one another. The XmlSerializer
' converts between wire strings and these members in both directions; none of the types holds
' shared state or needs a call order.
Imports System.Xml.Serialization


''' <summary>
''' Plain property bag for XML serialization. Serializable permits runtime serialization of the
''' private fields, DebuggerStepThrough makes the debugger step over the trivial accessors, and
''' DesignerCategory("code") opens the file in code view instead of a designer surface.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class lekar_type
    
    ''' <summary>
    ''' Every backing field starts as Nothing. With XmlElement and no IsNullable setting, the
    ''' XmlSerializer omits an element whose string is Nothing rather than writing an empty tag, so
    ''' an unset property simply disappears from the output.
    ''' </summary>
    Private identifikaceField As String
    
    Private uzivatelField As String
    
    Private zarizeniField As String
    
    Private odbornostField As String
    
    Private produktkodField As String
    
    Private iczField As String
    
    Private icpField As String
    
    ''' <summary>
    ''' Unqualified form writes each child element without a namespace prefix even when the parent
    ''' element is namespace-qualified. Every property in this class uses the same setting, so the
    ''' seven elements are all emitted unqualified in the serializer's member order, because no
    ''' Order value is given.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property identifikace() As String
        Get
            Return Me.identifikaceField
        End Get
        Set
            Me.identifikaceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property uzivatel() As String
        Get
            Return Me.uzivatelField
        End Get
        Set
            Me.uzivatelField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property zarizeni() As String
        Get
            Return Me.zarizeniField
        End Get
        Set
            Me.zarizeniField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property odbornost() As String
        Get
            Return Me.odbornostField
        End Get
        Set
            Me.odbornostField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property produktkod() As String
        Get
            Return Me.produktkodField
        End Get
        Set
            Me.produktkodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property icz() As String
        Get
            Return Me.iczField
        End Get
        Set
            Me.iczField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property icp() As String
        Get
            Return Me.icpField
        End Get
        Set
            Me.icpField = value
        End Set
    End Property
End Class

''' <summary>
''' Maps a request-status code to a member through XmlEnum. The wire text is the attribute string,
''' not the member name or its integer. Underlying integers are positional: Item0=0, Item1=1,
''' Item2=2, Item9=3, Item11=4, and so on. Casting a member to Integer therefore does not give the
''' status code. Deserializing a code that has no member, such as "5", makes the XmlSerializer
''' throw.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
Public Enum StavVyrizeniPozadavkuTyp
    
    <System.Xml.Serialization.XmlEnumAttribute("0")>  _
    Item0
    
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("9")>  _
    Item9
    
    ''' <summary>
    ''' Item11 carries "-1". Identifiers cannot contain a minus sign, and the name Item1 is already
    ''' taken by "1", so the name differs from the code it stands for.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
    Item11
    
    <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
    Item21
    
    ''' <summary>
    ''' Unlike Item1 and Item2, Item3 carries the negative code "-3". There is no member for a
    ''' positive "3", so a response containing "3" fails to deserialize.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
    Item3
    
    <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
    Item91
    
    ''' <summary>
    ''' Worked example: a response with "-10" becomes Item10, whose integer value is 8, its position
    ''' in this list. Comparisons must use members or wire strings, never raw numbers.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
    Item10
End Enum

''' <summary>
''' No XmlEnum attributes are present, so the member name itself is the wire value; for example,
''' osvc is written as "osvc". Renaming a member changes what is sent and accepted.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
Public Enum TypSubjektuTyp
    
    poj
    
    osvc
    
    zam
    
    zp
    
    si
    
    se
    
    fr
    
    zzp
    
    partner
End Enum

''' <summary>
''' XmlEnum maps MIME-type strings onto identifiers, because "/" cannot appear in a name.
''' applicationpdf is sent as "application/pdf".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/SeznamRegPojistencuB2B")>  _
Public Enum formatVystupuType
    
    <System.Xml.Serialization.XmlEnumAttribute("application/pdf")>  _
    applicationpdf
    
    <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
    textplain
End Enum

Namespace B2BFakturaZaDavky
    
    ''' <summary>
    ''' This copy has the same XML name, XML namespace and members as the top-level enum, but it is
    ''' a separate CLR type. A value from one copy must be converted by member name or wire string
    ''' before it can be used with the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' The wire values are the member names, exactly as in the top-level TypSubjektuTyp; keep the
    ''' member lists of all copies in step if the set of codes changes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
End Namespace

Namespace B2BFakturaZaObdobi
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' The single letters M and P are written as-is, because no XmlEnum is given. Any other letter
    ''' in a response makes deserialization throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/FakturaZaObdobiB2B")>  _
    Public Enum druhObdobiTyp
        
        M
        
        P
    End Enum
End Namespace

Namespace B2BOdeslaniZprav
    
    ''' <summary>
    ''' ConfigurationName is the contract name an endpoint in the application configuration must
    ''' reference. Namespace sets the WSDL target namespace the operation messages belong to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="B2BOdeslaniZprav.OdeslaniZpravPortType", Namespace:="http://www.gem.com/b2b/wss/2/odeslaniZprav")>  _
    Public Interface OdeslaniZpravPortType
        
        ''' <summary>
        ''' XmlSerializerFormat switches message serialization from the default
        ''' DataContractSerializer to the XmlSerializer, which honours the XmlEnum and XmlElement
        ''' attributes used by the wire types. SupportFaults=true also uses it for SOAP fault
        ''' details.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.gem.com/b2b/wss/2/odeslaniZprav/OdeslaniZpravPortType/processRequest", ReplyAction:="http://www.gem.com/b2b/wss/2/odeslaniZprav/OdeslaniZpravPortType/processResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function process(ByVal request As processRequest) As processResponse
        
        ''' <summary>
        ''' This method shares its Action and ReplyAction with process, so the framework treats the
        ''' two as one operation. The client can block or await a Task, and the same message goes
        ''' out either way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.gem.com/b2b/wss/2/odeslaniZprav/OdeslaniZpravPortType/processRequest", ReplyAction:="http://www.gem.com/b2b/wss/2/odeslaniZprav/OdeslaniZpravPortType/processResponse")>  _
        Function processAsync(ByVal request As processRequest) As System.Threading.Tasks.Task(Of processResponse)
    End Interface
    
    ''' <summary>
    ''' This copy has eleven members rather than nine. Item4 and Item8 are inserted after Item3,
    ''' which shifts the positional integers of the last two members. Item91 is 7 in the top-level
    ''' enum but 9 here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        ''' <summary>
        ''' Item4 maps to "-4". This code exists in this copy, in B2BPrevzetiSouboruDavekZdravPece
        ''' and in B2BRegistracePojistence, but not in the top-level enum or in the other
        ''' namespaces.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("-4")>  _
        Item4
        
        ''' <summary>
        ''' Item8 maps to "-8" and appears in this copy only. A "-8" response would fail to
        ''' deserialize in any other copy.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("-8")>  _
        Item8
        
        ''' <summary>
        ''' Item91 still maps to "-9", but its integer is 9 here, because two members precede it
        ''' that the other copies lack.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
End Namespace

Namespace B2BPrevzetiSouboruDavekZdravPece
    
    ''' <summary>
    ''' Ten members: Item4 ("-4") is added after Item3, so Item91 is 8 and Item10 is 9 in this copy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-4")>  _
        Item4
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' A single permitted value: only "text/plain" deserializes, and any other content type throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum TypDatovehoObsahuOdpovedSKTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
    End Enum
    
    ''' <summary>
    ''' Accepts only "application/pdf". This is the counterpart to the text-only enum above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum TypDatovehoObsahuOdpovedVKTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("application/pdf")>  _
        applicationpdf
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' Three accepted file content types. Each MIME string is mapped to an identifier with the "/"
    ''' removed, for example "application/zip" to applicationzip.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/PrevzetiSouboruDavekZdravPeceB2B")>  _
    Public Enum typDatovehoObsahuSouboruTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
        
        <System.Xml.Serialization.XmlEnumAttribute("text/xml")>  _
        textxml
        
        <System.Xml.Serialization.XmlEnumAttribute("application/zip")>  _
        applicationzip
    End Enum
End Namespace

Namespace B2BPrubehPojisteniDruh
    
    ''' <summary>
    ''' Same pattern as the other contracts: a blocking and a task-based method bound to one
    ''' operation, with ConfigurationName naming the contract for endpoint configuration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="B2BPrubehPojisteniDruh.PrubehPojisteniDruhB2B", Namespace:="http://xmlns.gemsystem.cz/PrubehPojisteniDruhB2B")>  _
    Public Interface PrubehPojisteniDruhB2B
        
        ''' <summary>
        ''' The Action is the bare string "process" rather than a URI. ReplyAction="*" means the
        ''' reply is not tied to one fixed action value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="process", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function process(ByVal request As processRequest) As processResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="process", ReplyAction:="*")>  _
        Function processAsync(ByVal request As processRequest) As System.Threading.Tasks.Task(Of processResponse)
    End Interface
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' The two member names pojisten and nepojisten are sent and accepted exactly as written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/PrubehPojisteniDruhB2B")>  _
    Public Enum stavTyp
        
        pojisten
        
        nepojisten
    End Enum
End Namespace

Namespace B2BRegistracePojistence
    
    ''' <summary>
    ''' This contract follows the same operation layout as the other two: process and processAsync
    ''' share one request action and one reply action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="B2BRegistracePojistence.RegistracePojistencePZSB2B", Namespace:="http://xmlns.gem.cz/B0_B2B_s/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B")>  _
    Public Interface RegistracePojistencePZSB2B
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://xmlns.gem.cz/B0_B2B_s/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/processRequest", ReplyAction:="http://xmlns.gem.cz/B0_B2B_s/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/processResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function process(ByVal request As processRequest) As processResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://xmlns.gem.cz/B0_B2B_s/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/processRequest", ReplyAction:="http://xmlns.gem.cz/B0_B2B_s/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/RegistracePojistencePZSB2B/processResponse")>  _
        Function processAsync(ByVal request As processRequest) As System.Threading.Tasks.Task(Of processResponse)
    End Interface
    
    ''' <summary>
    ''' Ten members, including Item4 ("-4"), so the positional integers match the
    ''' B2BPrevzetiSouboruDavekZdravPece copy but not the top-level one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-4")>  _
        Item4
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    ''' <summary>
    ''' AnonymousType=true models an inline simple type declared inside a parent element rather than
    ''' a named schema type. Only the four listed codes deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://xmlns.gemsystem.cz/B2B/RegistracePojistencePZSB2B/1")>  _
    Public Enum registracePojistenceTypKodOdbornosti
        
        ''' <summary>
        ''' Names get an "Item" prefix because identifiers cannot start with a digit. The leading
        ''' zeros belong to the wire value, so "1" does not match Item001 and fails deserialization.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("001")>  _
        Item001
        
        <System.Xml.Serialization.XmlEnumAttribute("002")>  _
        Item002
        
        <System.Xml.Serialization.XmlEnumAttribute("014")>  _
        Item014
        
        <System.Xml.Serialization.XmlEnumAttribute("603")>  _
        Item603
    End Enum
End Namespace

Namespace B2BSeznamRegPojistencu
    
    ''' <summary>
    ''' Nine members in the same order as the top-level copy, so positional integers line up with
    ''' it, though the types remain distinct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum StavVyrizeniPozadavkuTyp
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("9")>  _
        Item9
        
        <System.Xml.Serialization.XmlEnumAttribute("-1")>  _
        Item11
        
        <System.Xml.Serialization.XmlEnumAttribute("-2")>  _
        Item21
        
        <System.Xml.Serialization.XmlEnumAttribute("-3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("-9")>  _
        Item91
        
        <System.Xml.Serialization.XmlEnumAttribute("-10")>  _
        Item10
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/CommonB2B")>  _
    Public Enum TypSubjektuTyp
        
        poj
        
        osvc
        
        zam
        
        zp
        
        si
        
        se
        
        fr
        
        zzp
        
        partner
    End Enum
    
    ''' <summary>
    ''' This enum matches the top-level formatVystupuType value for value and shares its XML
    ''' namespace, but it is a separate type for this client group.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://xmlns.gemsystem.cz/SeznamRegPojistencuB2B")>  _
    Public Enum formatVystupuType
        
        <System.Xml.Serialization.XmlEnumAttribute("application/pdf")>  _
        applicationpdf
        
        <System.Xml.Serialization.XmlEnumAttribute("text/plain")>  _
        textplain
    End Enum
End Namespace
