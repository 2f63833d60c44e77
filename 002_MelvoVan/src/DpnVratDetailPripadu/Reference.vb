' Holds the request and response header classes that XmlSerializer maps to and from XML for the
' DpnVratDetailPripadu exchange. A request message descends from IkrPozadavekAbstractType. It
' carries a PozadavekHlavicka (IkreDpnPozadavekHlavickaType), which combines the inherited
' KodSluzby with a PozadavekInfoType and a KlientInfoType. KlientInfoType in turn can hold an
' OrganizaceInfo block. The response side uses OdpovedInfoType, whose Status (StatusType) holds a
' code plus any number of VysledekDetail entries. Every class raises PropertyChanged from each
' setter through the shared RaisePropertyChanged pattern. The XmlInclude lists on the abstract
' bases let the serializer pick the concrete subclass.
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.ComponentModel


Namespace DpnVratDetailPripadu
    
    ''' <summary>
    ''' Request metadata block. Its five elements are written in the sequence fixed by the Order
    ''' values 0 to 4, not by the order the properties are declared in.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PozadavekInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type and has no matching Specified flag, so the Cas element is always
        ''' emitted, carrying the default value when the caller never set it.
        ''' </summary>
        Private casField As Date
        
        Private duvodUcelField As String
        
        Private popisField As String
        
        Private vstupniKanalIdField As KanalIdType
        
        Private pozadovanyVystupniKanalIdField As KanalIdType
        
        ''' <summary>
        ''' XmlSerializer requires Order on every element-mapped member once any member uses it. A
        ''' new property added to this class must get its own Order value, or serialization fails
        ''' when the serializer is built.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set
                Me.casField = value
                ' The event is raised even when the new value equals the old one. Binding
                ' listeners may therefore see notifications with no actual change.
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property
        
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
        ''' Both channel properties share the KanalIdType type and are distinguished only by element
        ''' name and position, Order 3 for this one and 4 for the next.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        ''' This event is declared once per independent class. Subclasses raise it only through the
        ''' inherited Protected RaisePropertyChanged, because VB does not allow RaiseEvent on a
        ''' base-class event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The propertyName string must match the property name exactly, including case, because
        ''' binding frameworks compare it to the bound member. RaiseEvent does nothing when no
        ''' handler is attached, so setters never need a null check.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Client identification block of the request header. Reference-typed members left as Nothing
    ''' are omitted from the XML, so optional parts such as OrganizaceInfo simply disappear when
    ''' unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private typKlientaField As TypKlientaType
        
        Private klientIdField As String
        
        Private jmenoUzivateleField As String
        
        ''' <summary>
        ''' The nested organisation block is its own object. Changing one of its properties raises
        ''' PropertyChanged on that object only, not on this KlientInfoType.
        ''' </summary>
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
        ''' DataType "token" tells XmlSerializer to treat the text as the XML Schema token type. The
        ''' .NET value is still an ordinary String.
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
        ''' Same token mapping as KlientId. It sits last in the sequence, after OrganizaceInfo.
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
    ''' AnonymousType:=True maps this class to the inline type of the OrganizaceInfo element instead
    ''' of a named schema type. Its only use here is through KlientInfoType.OrganizaceInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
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
        ''' The schema type is nonNegativeInteger but the property is a String. Nothing in this
        ''' class parses or range-checks the value, and the digits travel as text with leading zeros
        ''' kept as given.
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
    ''' Response metadata. PozadavekId and OdpovedId are plain strings. Cas, like the request's Cas,
    ''' is always written because Date cannot be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class OdpovedInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private casField As Date
        
        ''' <summary>
        ''' Status points to a separate StatusType instance. Its own VysledekKod and VysledekDetail
        ''' changes notify listeners on that instance, not here.
        ''' </summary>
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
    ''' Result status of a response: a single VysledekKod element followed by zero or more
    ''' VysledekDetail elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private vysledekKodField As StatusKodType
        
        ''' <summary>
        ''' An array rather than a list, so entries cannot be added in place. Callers build a new
        ''' array and assign it through the property.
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
        ''' Naming the element on an array property makes the items repeat directly as sibling
        ''' VysledekDetail elements, with no wrapping container element. For example, two details
        ''' produce two VysledekDetail elements right after VysledekKod. A Nothing or zero-length
        ''' array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As StatusTypeVysledekDetail()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                ' Notification fires only when the whole array reference is replaced. Writing to
                ' an element slot, such as VysledekDetail(0) = x, raises nothing.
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
    ''' Anonymous inline type for one VysledekDetail entry, pairing a ChybaSubKod with an optional
    ''' Popis text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StatusTypeVysledekDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Abstract header base. Because XmlSerializer cannot create a MustInherit type, reading a
    ''' header declared as this type depends on an xsi:type naming one of the classes in the
    ''' XmlInclude list. That list also lets those subclasses be written where this base is
    ''' expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreHlavickaAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private kodSluzbyField As String
        
        ''' <summary>
        ''' KodSluzby has Order 0 in the base. XmlSerializer writes base-class elements before those
        ''' of a derived class, so in a request header KodSluzby comes ahead of PozadavekInfo and
        ''' KlientInfo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)>  _
        Public Property KodSluzby() As String
            Get
                Return Me.kodSluzbyField
            End Get
            Set
                Me.kodSluzbyField = value
                Me.RaisePropertyChanged("KodSluzby")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Concrete request header. It adds the request and client blocks to the inherited KodSluzby
    ''' and reuses the base class's event and RaisePropertyChanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnPozadavekHlavickaType
        Inherits IkreHlavickaAbstractType
        
        Private pozadavekInfoField As PozadavekInfoType
        
        Private klientInfoField As KlientInfoType
        
        ''' <summary>
        ''' Order numbering restarts at 0 in this derived class. The values only sequence the
        ''' members declared here, and they follow the inherited KodSluzby element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set
                Me.pozadavekInfoField = value
                ' RaisePropertyChanged is the Protected method of IkreHlavickaAbstractType, so
                ' listeners subscribed to the base event receive this notification too.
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
    End Class
    
    ''' <summary>
    ''' Response wrapper of the DpnVratDetailPripadu service. It extends IkreDpnOdpovedAbstractType
    ''' with a single OdpovedData element placed after whatever elements that base declares.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratDetailPripadu:v1")>  _
    Public Class IkreDpnVratDetailPripaduOdpovedType
        Inherits IkreDpnOdpovedAbstractType
        
        Private odpovedDataField As IkrDpnVratDetailPripaduVystupDataType
        
        ''' <summary>
        ''' Order 0 here only ranks OdpovedData among this class's own elements. It does not move it
        ''' ahead of inherited elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedData() As IkrDpnVratDetailPripaduVystupDataType
            Get
                Return Me.odpovedDataField
            End Get
            Set
                Me.odpovedDataField = value
                Me.RaisePropertyChanged("OdpovedData")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root request base. Its XmlInclude list names both the intermediate abstract class and the
    ''' concrete descendant IkreDpnVratDetailPripaduType, so a request typed as this base can be
    ''' written or read as that descendant.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPripaduType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private verzeSluzbyField As String
        
        ''' <summary>
        ''' Mapped as an XML attribute on the request element, not a child element. It therefore
        ''' needs no Order value and appears on the element whatever the element sequence is.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                ' The notification name keeps the lowercase spelling of the property, verzeSluzby,
                ' so handlers must compare against that exact string.
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Intermediate abstract request type that adds the header element. Its own XmlInclude repeats
    ''' IkreDpnVratDetailPripaduType so the serializer also knows that subtype when a value is
    ''' declared as this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")>  _
    <System.SerializableAttribute()>  _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPripaduType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType
        
        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType
        
        ''' <summary>
        ''' Typed as the concrete header class, so no xsi:type is needed here. A header left as
        ''' Nothing is simply not written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
            Get
                Return Me.pozadavekHlavickaField
            End Get
            Set
                Me.pozadavekHlavickaField = value
                Me.RaisePropertyChanged("PozadavekHlavicka")
            End Set
        End Property
    End Class
    
End Namespace
