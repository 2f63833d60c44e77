' Holds XML-serializable data classes for a response message. They cover an abstract response base
' with a service-version attribute, a derived abstract response carrying a header and an
' application status, the header's request and client details, a status with result details, and a
' data payload listing notifications. XmlSerializer reads and writes them: the Order values fix
' the element sequence, the XmlInclude lists let a base-typed reference carry a derived instance,
' and each XmlType namespace decides the qualified names. Every setter stores its value and then
' raises PropertyChanged with the property's name, so listeners hear each assignment, including
' those made while deserializing.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnNotifikace

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     XmlInclude(GetType(IkrDpnVratNotifikaceVystupDataType))>  _
    Partial Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits System.Object
        Implements System.ComponentModel.INotifyPropertyChanged

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Subclasses call this from each setter with their own property name. The string is passed
        ''' through as given, so the name must match the property exactly for bound listeners to
        ''' react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field VB creates for the PropertyChanged
            ' event. Copying it to a local first means a handler removed between the test and the
            ' call cannot leave a Nothing delegate to invoke.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the call is skipped, so raising
            ' costs nothing when nobody listens.
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' The sender is this instance and the arguments carry only the name; handlers read
                ' the new value back through the property.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnNotifikace:v1")>  _
    Partial Public Class IkrDpnVratNotifikaceVystupDataType
        Inherits IkrOdpovedDataAbstractType

        ''' <summary>
        ''' Kept as text rather than a number. The schema type nonNegativeInteger is attached only
        ''' as a DataType, and this class does no digit or range check of its own.
        ''' </summary>
        Private celkovyPocetZaznamuField As String

        ''' <summary>
        ''' Each array item becomes one Notifikace sibling element with no wrapper element around
        ''' them; Nothing writes no Notifikace elements at all.
        ''' </summary>
        Private notifikaceField() As NotifikaceDpnType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>
        Public Property CelkovyPocetZaznamu() As String
            Get
                Return Me.celkovyPocetZaznamuField
            End Get
            Set(ByVal value As String)
                ' The value is stored before notifying, so a handler that reads
                ' CelkovyPocetZaznamu already sees the new value. The event fires on every
                ' assignment, even when the value is unchanged.
                Me.celkovyPocetZaznamuField = value
                Me.RaisePropertyChanged("CelkovyPocetZaznamu")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Notifikace", Order:=1)>
        Public Property Notifikace() As NotifikaceDpnType()
            Get
                ' Returns the stored array itself, so changing its items in place raises no
                ' PropertyChanged; only assigning a new array is reported.
                Return Me.notifikaceField
            End Get
            Set(ByVal value As NotifikaceDpnType())
                Me.notifikaceField = value
                Me.RaisePropertyChanged("Notifikace")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds the text of whichever one of ChybaSubKod, VarovaniSubKod or VysledekSubKod is
        ''' present. All three share Order 0 because only one of them appears at that position.
        ''' </summary>
        Private itemField As String

        ''' <summary>
        ''' Selects the element name used for Item, through the XmlChoiceIdentifier pointing at
        ''' ItemElementName. Item and this field work as a pair: Item is written under whatever name
        ''' this field still holds.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType

        ''' <summary>
        ''' Written as the Popis element after the choice element (Order 2). When Nothing, the
        ''' element is left out.
        ''' </summary>
        Private popisField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As String)
                ' Setting Item alone leaves ItemElementName as it was. For example, text meant for
                ' VarovaniSubKod is still written as ChybaSubKod if ItemElementName selects
                ' ChybaSubKod.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType
            Get
                ' XmlIgnore keeps this out of the XML as an element of its own. The serializer
                ' consults it to name the Item element when writing, and fills it from the element
                ' name it met when reading.
                Return Me.itemElementNameField
            End Get
            Set(ByVal value As ItemChoiceType)
                ' Changing only the name relabels the existing Item text; nothing here checks that
                ' the pair still fits together.
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set(ByVal value As String)
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each class in this file that implements INotifyPropertyChanged itself declares its own
        ''' event and raiser. Subclasses such as IkreDpnOdpovedAbstractType reuse the protected
        ''' raiser of their base class instead.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Written first (Order 0), ahead of any VysledekDetail elements.
        ''' </summary>
        Private vysledekKodField As AplikacniStatusKodType

        ''' <summary>
        ''' Zero or more VysledekDetail elements, each a VysledekDetailType with its own sub-code
        ''' choice; Nothing writes none.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property VysledekKod() As AplikacniStatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set(ByVal value As AplikacniStatusKodType)
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>
        Public Property VysledekDetail() As VysledekDetailType()
            Get
                Return Me.vysledekDetailField
            End Get
            Set(ByVal value As VysledekDetailType())
                ' Replacing the whole array is the only change to the detail list that this class
                ' reports.
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises only this object's event. A status and its details notify separately, so a
        ''' listener on the status hears nothing when a detail's Popis changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNotifikaceOdpovedType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPotvrdNotifikaceOdpovedType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType))>
    Partial Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Serialized as the verzeSluzby attribute on the response element rather than as a child
        ''' element. When Nothing, the attribute is omitted.
        ''' </summary>
        Private verzeSluzbyField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set(ByVal value As String)
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Derived response classes notify through this same method. One subscription on a response
        ''' object therefore hears changes to both inherited and derived properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPotvrdNotifikaceOdpovedType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratNotifikaceOdpovedType))>
    Partial Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits IkrOdpovedAbstractType

        ''' <summary>
        ''' Written as OdpovedHlavicka, the first child element (Order 0), in the namespace this
        ''' type declares.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType

        ''' <summary>
        ''' Written second (Order 1), but the property's XmlElement qualifies its name with the
        ''' IkrMessageTypes namespace, not this type's namespace. Without that Namespace, an
        ''' incoming AplikacniStatus in that namespace would not match and the property would stay
        ''' Nothing after reading.
        ''' </summary>
        Private aplikacniStatusField As AplikacniStatusType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
            Get
                Return Me.odpovedHlavickaField
            End Get
            Set(ByVal value As IkreDpnOdpovedHlavickaType)
                Me.odpovedHlavickaField = value
                ' Calls the protected RaisePropertyChanged inherited from IkrOdpovedAbstractType,
                ' so the event comes from that base class's PropertyChanged.
                Me.RaisePropertyChanged("OdpovedHlavicka")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>
        Public Property AplikacniStatus() As AplikacniStatusType
            Get
                Return Me.aplikacniStatusField
            End Get
            Set(ByVal value As AplikacniStatusType)
                Me.aplikacniStatusField = value
                Me.RaisePropertyChanged("AplikacniStatus")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
    Partial Public Class IkreDpnOdpovedHlavickaType
        Inherits IkreHlavickaAbstractType

        ''' <summary>
        ''' First of four header elements. Order 0 to 3 writes them in the order PozadavekInfo,
        ''' KlientInfo, OdpovedInfo, JednotneEvidencniCislo.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType

        Private klientInfoField As KlientInfoType

        Private odpovedInfoField As OdpovedInfoType

        ''' <summary>
        ''' Plain String with no DataType, so the stored text is written as it is; Nothing omits the
        ''' element.
        ''' </summary>
        Private jednotneEvidencniCisloField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set(ByVal value As PozadavekInfoType)
                Me.pozadavekInfoField = value
                ' RaisePropertyChanged is not declared in this class. It comes from
                ' IkreHlavickaAbstractType, so header notifications go out through that base
                ' type's event.
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property KlientInfo() As KlientInfoType
            Get
                Return Me.klientInfoField
            End Get
            Set(ByVal value As KlientInfoType)
                Me.klientInfoField = value
                Me.RaisePropertyChanged("KlientInfo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property OdpovedInfo() As OdpovedInfoType
            Get
                Return Me.odpovedInfoField
            End Get
            Set(ByVal value As OdpovedInfoType)
                Me.odpovedInfoField = value
                Me.RaisePropertyChanged("OdpovedInfo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property JednotneEvidencniCislo() As String
            Get
                Return Me.jednotneEvidencniCisloField
            End Get
            Set(ByVal value As String)
                Me.jednotneEvidencniCisloField = value
                Me.RaisePropertyChanged("JednotneEvidencniCislo")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PozadavekInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Date is a value type and cannot be Nothing, so an unset Cas holds Date's default value
        ''' rather than being absent.
        ''' </summary>
        Private casField As Date

        Private duvodUcelField As String

        Private popisField As String

        ''' <summary>
        ''' Written at Order 3, before PozadovanyVystupniKanalId at Order 4; both fields share
        ''' KanalIdType.
        ''' </summary>
        Private vstupniKanalIdField As KanalIdType

        Private pozadovanyVystupniKanalIdField As KanalIdType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Cas() As Date
            Get
                Return Me.casField
            End Get
            Set(ByVal value As Date)
                Me.casField = value
                ' Fires on every assignment, even if the new Date equals the old one.
                Me.RaisePropertyChanged("Cas")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property DuvodUcel() As String
            Get
                Return Me.duvodUcelField
            End Get
            Set(ByVal value As String)
                Me.duvodUcelField = value
                Me.RaisePropertyChanged("DuvodUcel")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set(ByVal value As String)
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property VstupniKanalId() As KanalIdType
            Get
                Return Me.vstupniKanalIdField
            End Get
            Set(ByVal value As KanalIdType)
                Me.vstupniKanalIdField = value
                Me.RaisePropertyChanged("VstupniKanalId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property PozadovanyVystupniKanalId() As KanalIdType
            Get
                Return Me.pozadovanyVystupniKanalIdField
            End Get
            Set(ByVal value As KanalIdType)
                Me.pozadovanyVystupniKanalIdField = value
                Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
            End Set
        End Property

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Only this request-info object raises here. A header holding it does not relay these
        ''' events, so listeners must subscribe to this object directly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class KlientInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private typKlientaField As TypKlientaType

        ''' <summary>
        ''' DataType token maps the schema's token type onto a plain String held here as stored.
        ''' </summary>
        Private klientIdField As String

        Private jmenoUzivateleField As String

        ''' <summary>
        ''' Nested OrganizaceInfo element at Order 3. When Nothing, it is omitted and
        ''' IdentifikatorDatoveSchranky follows JmenoUzivatele directly.
        ''' </summary>
        Private organizaceInfoField As KlientInfoTypeOrganizaceInfo

        ''' <summary>
        ''' Another token-typed String, written last (Order 4).
        ''' </summary>
        Private identifikatorDatoveSchrankyField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property TypKlienta() As TypKlientaType
            Get
                Return Me.typKlientaField
            End Get
            Set(ByVal value As TypKlientaType)
                Me.typKlientaField = value
                Me.RaisePropertyChanged("TypKlienta")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=1)>
        Public Property KlientId() As String
            Get
                Return Me.klientIdField
            End Get
            Set(ByVal value As String)
                Me.klientIdField = value
                Me.RaisePropertyChanged("KlientId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property JmenoUzivatele() As String
            Get
                Return Me.jmenoUzivateleField
            End Get
            Set(ByVal value As String)
                Me.jmenoUzivateleField = value
                Me.RaisePropertyChanged("JmenoUzivatele")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
            Get
                ' Returns the nested object itself, so edits made through it raise that object's
                ' PropertyChanged, not this one's.
                Return Me.organizaceInfoField
            End Get
            Set(ByVal value As KlientInfoTypeOrganizaceInfo)
                Me.organizaceInfoField = value
                Me.RaisePropertyChanged("OrganizaceInfo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=4)>
        Public Property IdentifikatorDatoveSchranky() As String
            Get
                Return Me.identifikatorDatoveSchrankyField
            End Get
            Set(ByVal value As String)
                Me.identifikatorDatoveSchrankyField = value
                Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
            End Set
        End Property

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises this client-info object's own event; changes inside OrganizaceInfo are reported
        ''' only by that nested object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class KlientInfoTypeOrganizaceInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' This class is marked AnonymousType, so the serializer treats it as the inline type of
        ''' the OrganizaceInfo element rather than a named schema type. NazevOrganizace is its first
        ''' child (Order 0).
        ''' </summary>
        Private nazevOrganizaceField As String

        ''' <summary>
        ''' Plain String without a DataType, written as stored.
        ''' </summary>
        Private iCOField As String

        ''' <summary>
        ''' Like CelkovyPocetZaznamu, a nonNegativeInteger kept as String. No numeric parsing
        ''' happens in this class, so callers receive the text.
        ''' </summary>
        Private variabilniSymbolField As String

        ''' <summary>
        ''' Last child of OrganizaceInfo (Order 3); Nothing leaves the element out.
        ''' </summary>
        Private cisloCertifikatuField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property NazevOrganizace() As String
            Get
                Return Me.nazevOrganizaceField
            End Get
            Set(ByVal value As String)
                Me.nazevOrganizaceField = value
                Me.RaisePropertyChanged("NazevOrganizace")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property ICO() As String
            Get
                Return Me.iCOField
            End Get
            Set(ByVal value As String)
                Me.iCOField = value
                Me.RaisePropertyChanged("ICO")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)>
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set(ByVal value As String)
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property CisloCertifikatu() As String
            Get
                Return Me.cisloCertifikatuField
            End Get
            Set(ByVal value As String)
                Me.cisloCertifikatuField = value
                Me.RaisePropertyChanged("CisloCertifikatu")
            End Set
        End Property

        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same null-safe raise as the other classes; the sender is the nested organization object,
        ''' not the enclosing KlientInfoType.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
