' Defines classes that XmlSerializer maps to and from XML response messages. Each property becomes
' a schema element or attribute in the namespace named by its type's XmlType attribute. Responses
' sit in a MustInherit hierarchy. IkrOdpovedAbstractType holds the service-version attribute, and
' IkreDpnOdpovedAbstractType adds a header and an application status. The header nests request,
' client and response info objects, and the status holds a code plus an array of detail records.
' Each property setter stores its value in a backing field and then calls RaisePropertyChanged
' with the property's own name, so assignments XmlSerializer makes while deserializing also pass
' through it.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace NpVratPodani
    
    ''' <summary>
    ''' Holds one result detail: a sub-code that can appear under any of three element names, plus
    ''' an optional text. All three choices share Order 0, so the single Item value is written at
    ''' that position under one of those names, followed by Popis.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Only the sub-code text is stored here; the element name it is read from or written under
        ''' is kept in itemElementNameField.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' A new instance holds the enum's default value, so code building a detail must set this
        ''' to the intended element before serializing.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType
        
        Private popisField As String
        
        ''' <summary>
        ''' XmlChoiceIdentifier ties Item to ItemElementName. When writing, the enum value picks
        ''' which of the three element names is emitted; when reading, the serializer sets
        ''' ItemElementName from the element it found. The enum's members must be named after these
        ''' three elements for the mapping to work. All three are xs:token, so the text stays a
        ''' String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                ' Setting Item leaves ItemElementName unchanged, so switching to another kind of
                ' sub-code takes both assignments.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this property from being written as an element of its own. Its value
        ''' shows up only through the element name chosen for Item, so the Order here places nothing
        ''' in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        ''' <summary>
        ''' Free text written after the sub-code element; if it is left Nothing, the element is
        ''' omitted.
        ''' </summary>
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
        ''' Raised after every property assignment, even when the new value equals the old one,
        ''' because the setters do no comparison.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so objects filled by the
            ' serializer before anyone subscribes notify no one.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Application-level outcome of a request: a result code, then any number of detail records, in
    ''' that element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private vysledekKodField As AplikacniStatusKodType
        
        ''' <summary>
        ''' Backing array for the detail records; Nothing means no VysledekDetail elements are
        ''' written.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property VysledekKod() As AplikacniStatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element on an array property writes each array item as its own repeated
        ''' VysledekDetail element, with no wrapping container. For example, an array of two details
        ''' serializes as two sibling VysledekDetail elements directly after VysledekKod.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
        Public Property VysledekDetail() As VysledekDetailType()
            Get
                Return Me.vysledekDetailField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged; writing into an array
                ' slot or changing a detail's own properties does not notify this object's
                ' listeners.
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
    ''' MustInherit root of the response types. The XmlInclude list tells XmlSerializer about the
    ''' derived response classes. A member or root typed as this base can then be written and read
    ''' as any of them, with xsi:type marking the concrete class where it differs from the declared
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPripaduOdpovedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPodaniOdpovedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniOdpovedType))>  _
    Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Service version text, carried as an attribute on the response element rather than as a
        ''' child element.
        ''' </summary>
        Private verzeSluzbyField As String
        
        ''' <summary>
        ''' Being an attribute, it takes no Order and goes on the start tag, apart from the element
        ''' sequence the derived classes define.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Declared Protected so derived classes can notify from their own setters, since Visual
        ''' Basic allows an event to be raised only inside the class that declares it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Second level of the response hierarchy, adding a header and an application status to the
    ''' inherited version attribute. Its own elements are in the IkreDpnMessages namespace. It
    ''' repeats the XmlInclude entries for the concrete responses so the serializer can resolve them
    ''' from this level as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPripaduOdpovedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPodaniOdpovedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniOdpovedType))>  _
    Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits IkrOdpovedAbstractType
        
        ''' <summary>
        ''' Header element, written first among this class's child elements, before AplikacniStatus.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
        
        Private aplikacniStatusField As AplikacniStatusType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
            Get
                Return Me.odpovedHlavickaField
            End Get
            Set
                Me.odpovedHlavickaField = value
                ' Uses the base class's RaisePropertyChanged, so listeners subscribe to the
                ' PropertyChanged event declared on IkrOdpovedAbstractType.
                Me.RaisePropertyChanged("OdpovedHlavicka")
            End Set
        End Property
        
        ''' <summary>
        ''' This Namespace setting overrides the class namespace for this one element.
        ''' OdpovedHlavicka is qualified by IkreDpnMessages, while AplikacniStatus is qualified by
        ''' IkrMessageTypes, the namespace its own type declares.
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
    ''' Response header that extends IkreHlavickaAbstractType with four elements in fixed order:
    ''' request info, client info, response info, then JednotneEvidencniCislo. It declares no event
    ''' or RaisePropertyChanged of its own, so its setters depend on the one reachable through the
    ''' base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public Class IkreDpnOdpovedHlavickaType
        Inherits IkreHlavickaAbstractType
        
        ''' <summary>
        ''' Each nested info object is Nothing until assigned, and a Nothing reference leaves its
        ''' element out of the serialized header.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType
        
        Private klientInfoField As KlientInfoType
        
        Private odpovedInfoField As OdpovedInfoType
        
        ''' <summary>
        ''' A plain String with no DataType, so it is mapped as xs:string and the text passes
        ''' through as assigned.
        ''' </summary>
        Private jednotneEvidencniCisloField As String
        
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
    ''' Request description whose elements are written in this order: Cas, DuvodUcel, Popis, then
    ''' the two KanalIdType values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PozadavekInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type and has no matching Specified member, so this element is written on
        ''' every serialization. An instance whose Cas was never set writes Date.MinValue,
        ''' 0001-01-01T00:00:00.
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
        
        ''' <summary>
        ''' Stored apart from VstupniKanalId, so the two values are set and serialized
        ''' independently.
        ''' </summary>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Client description whose elements are written in this order: TypKlienta, the token-typed
    ''' KlientId, JmenoUzivatele, the optional OrganizaceInfo block, and
    ''' IdentifikatorDatoveSchranky.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private typKlientaField As TypKlientaType
        
        Private klientIdField As String
        
        Private jmenoUzivateleField As String
        
        ''' <summary>
        ''' The organisation details live in a separate nested class because the schema declares
        ''' them as an anonymous type inside this element.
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
        ''' xs:token expects text without leading, trailing or repeated internal whitespace. The
        ''' property is a plain String, and its setter does not trim or collapse anything.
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
        ''' Token-typed like KlientId, and likewise stored exactly as assigned.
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
    ''' AnonymousType:=true marks this as the unnamed complex type of the OrganizaceInfo element. It
    ''' has no schema type name of its own and appears only as that element's content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private nazevOrganizaceField As String
        
        ''' <summary>
        ''' No DataType is given, so ICO is handled as ordinary xs:string text.
        ''' </summary>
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
        ''' xs:nonNegativeInteger is held as a String, so no numeric overflow can occur on this
        ''' property. For example, a 25-digit value would exceed the range of Long but is kept here
        ''' as text.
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
    ''' Response description whose elements are written in this order: Cas, Status, PozadavekId,
    ''' then OdpovedId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class OdpovedInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like PozadavekInfoType.Cas, this non-nullable Date is written every time, so an unset
        ''' value goes out as Date.MinValue.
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
        ''' Both identifiers are plain Strings with no DataType, so unlike KlientId they carry no
        ''' token typing.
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
    
End Namespace
