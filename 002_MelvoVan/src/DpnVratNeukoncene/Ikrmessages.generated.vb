' Maps a response message to XmlSerializer classes. The abstract root IkrOdpovedAbstractType
' carries the version attribute. IkreDpnOdpovedAbstractType adds a header and an application
' status. The header holds request, client and response info objects, and each status object holds
' repeated detail entries. XmlType, XmlElement and XmlAttribute attributes fix each element's
' namespace, name and position, so the object graph reads and writes in a fixed element order.
' Each setter stores its value and then raises PropertyChanged with the property's own name, so
' listeners see every assignment, including the ones XmlSerializer makes while reading a document.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnVratNeukoncene

    ''' <summary>
    ''' Serializable permits runtime serialization, DebuggerStepThrough makes the debugger step over
    ''' these accessors, and DesignerCategory("code") keeps the designer from opening the class as a
    ''' component. XmlType puts the type in the IkrMessageTypes namespace, which its child elements
    ''' also take unless a member overrides it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing field for the result code; it is meant to change only through VysledekKod so
        ''' that each change raises PropertyChanged.
        ''' </summary>
        Private vysledekKodField As AplikacniStatusKodType

        ''' <summary>
        ''' Array of detail entries; Nothing means no VysledekDetail elements are written.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType

        ''' <summary>
        ''' Order 0 places VysledekKod first. Once any element member of a class has an Order,
        ''' XmlSerializer requires one on every element member, or building the serializer throws,
        ''' so new elements here need an Order too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As AplikacniStatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                ' The field is assigned before the event fires, so a handler that reads
                ' VysledekKod sees the new value; there is no equality check, so setting the same
                ' value again still raises the event.
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property

        ''' <summary>
        ''' An element name on an array property writes each entry as a repeated sibling element
        ''' with no wrapper, so three entries become three VysledekDetail elements directly after
        ''' VysledekKod.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As VysledekDetailType()
            Get
                ' Returns the stored array itself, so replacing an item inside it raises no
                ' PropertyChanged; only assigning a whole new array through the setter does.
                Return Me.vysledekDetailField
            End Get
            Set
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property

        ''' <summary>
        ''' Each root class here declares its own event and helper rather than sharing a base, so
        ''' subscribers attach per object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so that subclasses can raise the event for their own properties. RaiseEvent
        ''' does nothing when no handler is attached, and handlers run synchronously on the thread
        ''' that called the setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' XmlInclude lists the subtypes so that XmlSerializer can recognise them through this abstract
    ''' type, writing and reading them with an xsi:type. A subtype left out of this list cannot be
    ''' serialized through the base type. MustInherit means only a concrete subtype can be created
    ''' or deserialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNeukonceneDpnOdpovedType))>  _
    Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds the version text written as an attribute of the response element.
        ''' </summary>
        Private verzeSluzbyField As String

        ''' <summary>
        ''' Serialized as an XML attribute rather than a child element, so it takes no Order; the
        ''' lowercase property name is used as the attribute name.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                ' Subclasses declare no event of their own and raise this one through
                ' RaisePropertyChanged, so a single subscription on the object covers both base
                ' and derived properties.
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Sits between the root and IkreDpnVratNeukonceneDpnOdpovedType and places its own elements in
    ''' the IkreDpnMessages namespace. The version attribute from the base stays on the same
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNeukonceneDpnOdpovedType))>  _
    Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits IkrOdpovedAbstractType

        ''' <summary>
        ''' Header and status objects are held by reference and may be Nothing, in which case
        ''' XmlSerializer omits their elements.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType

        Private aplikacniStatusField As AplikacniStatusType

        ''' <summary>
        ''' The header comes first and has no namespace override, so it is written in the class's
        ''' IkreDpnMessages namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
            Get
                Return Me.odpovedHlavickaField
            End Get
            Set
                Me.odpovedHlavickaField = value
                Me.RaisePropertyChanged("OdpovedHlavicka")
            End Set
        End Property

        ''' <summary>
        ''' The explicit namespace puts AplikacniStatus in IkrMessageTypes while its sibling stays
        ''' in IkreDpnMessages. On reading, an element with this name in any other namespace is
        ''' treated as unknown, which leaves the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>  _
        Public Property AplikacniStatus() As AplikacniStatusType
            Get
                Return Me.aplikacniStatusField
            End Get
            Set
                Me.aplikacniStatusField = value
                Me.RaisePropertyChanged("AplikacniStatus")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds four ordered elements to IkreHlavickaAbstractType. It declares no event of its own, so
    ''' its setters raise changes through the RaisePropertyChanged it inherits.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnOdpovedHlavickaType
        Inherits IkreHlavickaAbstractType

        ''' <summary>
        ''' The three info objects are defined in the IkrMessageTypes namespace. Their elements here
        ''' are still written in this class's namespace, and only their children take the other
        ''' namespace.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType

        Private klientInfoField As KlientInfoType

        Private odpovedInfoField As OdpovedInfoType

        Private jednotneEvidencniCisloField As String

        ''' <summary>
        ''' Order 0 to 3 fixes the sequence: request info, client info, response info, then the
        ''' number element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set
                Me.pozadavekInfoField = value
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property KlientInfo() As KlientInfoType
            Get
                Return Me.klientInfoField
            End Get
            Set
                Me.klientInfoField = value
                Me.RaisePropertyChanged("KlientInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property OdpovedInfo() As OdpovedInfoType
            Get
                Return Me.odpovedInfoField
            End Get
            Set
                Me.odpovedInfoField = value
                Me.RaisePropertyChanged("OdpovedInfo")
            End Set
        End Property

        ''' <summary>
        ''' A plain String with no DataType, so XmlSerializer writes the text unchanged and does not
        ''' check its format; Nothing leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JednotneEvidencniCislo() As String
            Get
                Return Me.jednotneEvidencniCisloField
            End Get
            Set
                Me.jednotneEvidencniCisloField = value
                Me.RaisePropertyChanged("JednotneEvidencniCislo")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes the incoming request. Its five elements are written in the order Cas, DuvodUcel,
    ''' Popis, VstupniKanalId, then PozadovanyVystupniKanalId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PozadavekInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Date is a value type with no companion Specified property, so Cas is always written; an
        ''' object whose field was never set serializes DateTime.MinValue.
        ''' </summary>
        Private casField As Date

        Private duvodUcelField As String

        Private popisField As String

        Private vstupniKanalIdField As KanalIdType

        Private pozadovanyVystupniKanalIdField As KanalIdType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set
                Me.casField = value
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property

        ''' <summary>
        ''' DuvodUcel and Popis are plain strings; Nothing omits their elements, while an empty
        ''' string writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DuvodUcel() As String
            Get
                Return Me.duvodUcelField
            End Get
            Set
                Me.duvodUcelField = value
                Me.RaisePropertyChanged("DuvodUcel")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        ''' <summary>
        ''' VstupniKanalId and PozadovanyVystupniKanalId share the type KanalIdType and differ only
        ''' in element name and position.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property VstupniKanalId() As KanalIdType
            Get
                Return Me.vstupniKanalIdField
            End Get
            Set
                Me.vstupniKanalIdField = value
                Me.RaisePropertyChanged("VstupniKanalId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property PozadovanyVystupniKanalId() As KanalIdType
            Get
                Return Me.pozadovanyVystupniKanalIdField
            End Get
            Set
                Me.pozadovanyVystupniKanalIdField = value
                Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
            End Set
        End Property

        ''' <summary>
        ''' Same event pattern as the other root classes: each setter calls RaisePropertyChanged
        ''' with its property's name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Identifies the calling client. The optional organization block and mailbox identifier follow
    ''' the client type, id and user name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Fields hold values only until they are serialized; none is validated on assignment.
        ''' </summary>
        Private typKlientaField As TypKlientaType

        Private klientIdField As String

        Private jmenoUzivateleField As String

        Private organizaceInfoField As KlientInfoTypeOrganizaceInfo

        Private identifikatorDatoveSchrankyField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property TypKlienta() As TypKlientaType
            Get
                Return Me.typKlientaField
            End Get
            Set
                Me.typKlientaField = value
                Me.RaisePropertyChanged("TypKlienta")
            End Set
        End Property

        ''' <summary>
        ''' DataType token tells XmlSerializer to treat the text as xs:token while the property
        ''' stays a String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=1)>  _
        Public Property KlientId() As String
            Get
                Return Me.klientIdField
            End Get
            Set
                Me.klientIdField = value
                Me.RaisePropertyChanged("KlientId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property JmenoUzivatele() As String
            Get
                Return Me.jmenoUzivateleField
            End Get
            Set
                Me.jmenoUzivateleField = value
                Me.RaisePropertyChanged("JmenoUzivatele")
            End Set
        End Property

        ''' <summary>
        ''' Nests the organization block as a child element, written in the order name, ICO,
        ''' variable symbol, certificate number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
            Get
                Return Me.organizaceInfoField
            End Get
            Set
                Me.organizaceInfoField = value
                Me.RaisePropertyChanged("OrganizaceInfo")
            End Set
        End Property

        ''' <summary>
        ''' Also an xs:token, like KlientId.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=4)>  _
        Public Property IdentifikatorDatoveSchranky() As String
            Get
                Return Me.identifikatorDatoveSchrankyField
            End Get
            Set
                Me.identifikatorDatoveSchrankyField = value
                Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' AnonymousType:=True maps this class to a schema type declared inline in its parent element,
    ''' so it has no type name of its own in the schema. It is reached only through
    ''' KlientInfo.OrganizaceInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", AnonymousType:=True)>  _
    Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' All four fields are strings; absent elements leave them Nothing after reading.
        ''' </summary>
        Private nazevOrganizaceField As String

        Private iCOField As String

        Private variabilniSymbolField As String

        Private cisloCertifikatuField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NazevOrganizace() As String
            Get
                Return Me.nazevOrganizaceField
            End Get
            Set
                Me.nazevOrganizaceField = value
                Me.RaisePropertyChanged("NazevOrganizace")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ICO() As String
            Get
                Return Me.iCOField
            End Get
            Set
                Me.iCOField = value
                Me.RaisePropertyChanged("ICO")
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer maps nonNegativeInteger to String, so the value is kept as text;
        ''' arithmetic on it needs an explicit parse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)>  _
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CisloCertifikatu() As String
            Get
                Return Me.cisloCertifikatuField
            End Get
            Set
                Me.cisloCertifikatuField = value
                Me.RaisePropertyChanged("CisloCertifikatu")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Describes the response itself: time, status, and the request and response identifiers in
    ''' that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class OdpovedInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Like PozadavekInfoType.Cas, this Date is always written, with DateTime.MinValue when
        ''' never set.
        ''' </summary>
        Private casField As Date

        Private statusField As StatusType

        Private pozadavekIdField As String

        Private odpovedIdField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set
                Me.casField = value
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property

        ''' <summary>
        ''' Nests a StatusType, whose code and details are separate from the AplikacniStatus object
        ''' held on IkreDpnOdpovedAbstractType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Status() As StatusType
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
                Me.RaisePropertyChanged("Status")
            End Set
        End Property

        ''' <summary>
        ''' PozadavekId and OdpovedId are plain strings with no format check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PozadavekId() As String
            Get
                Return Me.pozadavekIdField
            End Get
            Set
                Me.pozadavekIdField = value
                Me.RaisePropertyChanged("PozadavekId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property OdpovedId() As String
            Get
                Return Me.odpovedIdField
            End Get
            Set
                Me.odpovedIdField = value
                Me.RaisePropertyChanged("OdpovedId")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Has the same shape as AplikacniStatusType, a code followed by repeated details, but uses
    ''' StatusKodType and StatusTypeVysledekDetail instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private vysledekKodField As StatusKodType

        ''' <summary>
        ''' Nothing means no detail elements are written.
        ''' </summary>
        Private vysledekDetailField() As StatusTypeVysledekDetail

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As StatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property

        ''' <summary>
        ''' Entries are written as repeated VysledekDetail siblings with no wrapper; in-place edits
        ''' to the returned array raise no event.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' An anonymous schema type used only for the entries of StatusType.VysledekDetail, written as
    ''' a sub-code followed by a description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", AnonymousType:=True)>  _
    Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Each detail pairs one sub-code with an optional text.
        ''' </summary>
        Private chybaSubKodField As ChybaSubKodType

        Private popisField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ChybaSubKod() As ChybaSubKodType
            Get
                Return Me.chybaSubKodField
            End Get
            Set
                Me.chybaSubKodField = value
                Me.RaisePropertyChanged("ChybaSubKod")
            End Set
        End Property

        ''' <summary>
        ''' Popis is a plain string; Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' As in the other classes, the event fires after the field changes and does nothing when
        ''' no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
