' These classes map an XML response message to objects through XmlSerializer. There are two
' separate hierarchies. In the first, IkrOdpovedAbstractType carries the verzeSluzby attribute and
' IkreDpnOdpovedAbstractType adds a response header and an application status. In the second,
' IkrOdpovedDataAbstractType is the base of IkrDpnVratDetailPripaduVystupDataType, which holds the
' case detail, pending submissions and an optional flag. Each property setter stores its value and
' then raises PropertyChanged with the property's own name, so bound views refresh. The Order
' values fix element sequence, and the XmlInclude attributes let the serializer write and read the
' derived types where a base type is declared.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnVratDetailPripadu

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these simple accessors, and
    ''' DesignerCategory "code" keeps Visual Studio from opening the class in a designer. XmlType
    ''' places the type in its schema namespace, which differs from the namespace of its base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratDetailPripadu:v1")>
    Public Class IkrDpnVratDetailPripaduVystupDataType
        Inherits IkrOdpovedDataAbstractType

        Private detailPripaduDpnField As DetailPripaduDpnType

        Private nezpracovanaPodaniField As NezpracovanaPodaniType

        Private aktivniIcpeField As PriznakType

        ''' <summary>
        ''' This flag follows the XmlSerializer "Specified" convention for AktivniIcpe. When it is
        ''' False, the AktivniIcpe element is left out on write even if a value was assigned. When
        ''' reading, the serializer sets it True only if the element was present, so check it before
        ''' trusting AktivniIcpe.
        ''' </summary>
        Private aktivniIcpeFieldSpecified As Boolean

        ''' <summary>
        ''' Once any member uses Order, XmlSerializer requires it on every serialized element of the
        ''' class. The XML must list the elements in the sequence 0, 1, 2 or reading fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property DetailPripaduDpn() As DetailPripaduDpnType
            Get
                Return Me.detailPripaduDpnField
            End Get
            Set
                Me.detailPripaduDpnField = value
                ' The event fires on every assignment, including an assignment of the value
                ' already held. It also fires while the serializer fills the object during
                ' reading.
                Me.RaisePropertyChanged("DetailPripaduDpn")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property NezpracovanaPodani() As NezpracovanaPodaniType
            Get
                Return Me.nezpracovanaPodaniField
            End Get
            Set
                Me.nezpracovanaPodaniField = value
                Me.RaisePropertyChanged("NezpracovanaPodani")
            End Set
        End Property

        ''' <summary>
        ''' Assigning AktivniIcpe does not set AktivniIcpeSpecified. Setting only the value produces
        ''' no element on write.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property AktivniIcpe() As PriznakType
            Get
                Return Me.aktivniIcpeField
            End Get
            Set
                Me.aktivniIcpeField = value
                Me.RaisePropertyChanged("AktivniIcpe")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer uses it only to decide
        ''' whether AktivniIcpe exists.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AktivniIcpeSpecified() As Boolean
            Get
                Return Me.aktivniIcpeFieldSpecified
            End Get
            Set
                Me.aktivniIcpeFieldSpecified = value
                Me.RaisePropertyChanged("AktivniIcpeSpecified")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Being MustInherit, this class is never created directly. XmlInclude tells the serializer
    ''' about the derived payload type, so an xsi:type naming it can be read where this base is
    ''' declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratDetailPripaduVystupDataType))>
    Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Derived classes share this one event, raised through the protected helper below, since
        ''' Visual Basic lets only the declaring class raise an event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent with no subscribers does nothing, so no null check is needed. Handlers
            ' run synchronously on the thread that called the setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Every member is a reference type with no IsNullable setting. A member left as Nothing is
    ''' simply omitted on write, and any part of the detail may be Nothing after reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class DetailPripaduDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private cisloRozhodnutiField As String

        ''' <summary>
        ''' Ossz holds a nested element of type OsszType, which has a Kod and a Nazev.
        ''' </summary>
        Private osszField As OsszType

        Private pojistenecField As InfoOPojistenciDpnType

        Private adresaPobytuField As AdresaUplnaType

        Private kontaktField As KontaktType

        Private zamestnaniField As IdentifikaceZamestnaniDetailPripaduType

        Private pracovniNeschopnostField As PracovniNeschopnostAktualniStavType

        ''' <summary>
        ''' The case state is kept as plain text, and nothing here checks it against a fixed list of
        ''' values.
        ''' </summary>
        Private stavPripaduField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property Ossz() As OsszType
            Get
                Return Me.osszField
            End Get
            Set
                Me.osszField = value
                Me.RaisePropertyChanged("Ossz")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Pojistenec() As InfoOPojistenciDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property AdresaPobytu() As AdresaUplnaType
            Get
                Return Me.adresaPobytuField
            End Get
            Set
                Me.adresaPobytuField = value
                Me.RaisePropertyChanged("AdresaPobytu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property Kontakt() As KontaktType
            Get
                Return Me.kontaktField
            End Get
            Set
                Me.kontaktField = value
                Me.RaisePropertyChanged("Kontakt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>
        Public Property Zamestnani() As IdentifikaceZamestnaniDetailPripaduType
            Get
                Return Me.zamestnaniField
            End Get
            Set
                Me.zamestnaniField = value
                Me.RaisePropertyChanged("Zamestnani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>
        Public Property PracovniNeschopnost() As PracovniNeschopnostAktualniStavType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>
        Public Property StavPripadu() As String
            Get
                Return Me.stavPripaduField
            End Get
            Set
                Me.stavPripaduField = value
                Me.RaisePropertyChanged("StavPripadu")
            End Set
        End Property

        ''' <summary>
        ''' This class declares its own PropertyChanged instead of inheriting one, so subscribers
        ''' must attach to each nested object separately to see changes deep in the detail.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class InfoOPojistenciDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Item holds the text of whichever identifier element was present. Its element name is not
        ''' stored in this field but in itemElementNameField.
        ''' </summary>
        Private itemField As String

        Private itemElementNameField As ItemChoiceType1

        Private jmenoField As String

        Private prijmeniField As String

        Private titulPredField As String

        Private titulZaField As String

        ''' <summary>
        ''' Date is a value type with no Specified companion, so this element is always written. An
        ''' unset birth date goes out as 0001-01-01.
        ''' </summary>
        Private datumNarozeniField As Date

        ''' <summary>
        ''' Both alternatives share Order 0 because exactly one of them occupies that position. On
        ''' write, XmlChoiceIdentifier makes the serializer choose the element name from
        ''' ItemElementName. For example, Item = "X" with ItemElementName set to the RodneCislo
        ''' member produces &lt;RodneCislo&gt;X&lt;/RodneCislo&gt;. The enum member names must match
        ''' these element names.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EvidencniCisloPojistence", GetType(String), Order:=0),
         System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=0),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the discriminator from appearing as its own element. The serializer
        ''' fills it when reading, and the caller must set it before writing so Item gets the
        ''' intended element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType1
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property TitulPred() As String
            Get
                Return Me.titulPredField
            End Get
            Set
                Me.titulPredField = value
                Me.RaisePropertyChanged("TitulPred")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>
        Public Property TitulZa() As String
            Get
                Return Me.titulZaField
            End Get
            Set
                Me.titulZaField = value
                Me.RaisePropertyChanged("TitulZa")
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" writes only the calendar part in yyyy-MM-dd form and drops any time
        ''' component of the Date value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>
        Public Property DatumNarozeni() As Date
            Get
                Return Me.datumNarozeniField
            End Get
            Set
                Me.datumNarozeniField = value
                Me.RaisePropertyChanged("DatumNarozeni")
            End Set
        End Property

        ''' <summary>
        ''' Like the other standalone types, this class carries its own event and raising helper
        ''' rather than sharing a base.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' OsszType pairs a Kod with a Nazev. Either one missing from the XML leaves that property
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class OsszType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private kodField As String

        Private nazevField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' The header lists, in fixed order, request info, client info, response info and a single
    ''' string identifier. Its notification helper comes from IkreHlavickaAbstractType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>
    Public Class IkreDpnOdpovedHlavickaType
        Inherits IkreHlavickaAbstractType

        Private pozadavekInfoField As PozadavekInfoType

        Private klientInfoField As KlientInfoType

        Private odpovedInfoField As OdpovedInfoType

        ''' <summary>
        ''' This is plain text with no format check here; when it is Nothing the element is left
        ''' out.
        ''' </summary>
        Private jednotneEvidencniCisloField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property PozadavekInfo() As PozadavekInfoType
            Get
                Return Me.pozadavekInfoField
            End Get
            Set
                Me.pozadavekInfoField = value
                Me.RaisePropertyChanged("PozadavekInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property KlientInfo() As KlientInfoType
            Get
                Return Me.klientInfoField
            End Get
            Set
                Me.klientInfoField = value
                Me.RaisePropertyChanged("KlientInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property OdpovedInfo() As OdpovedInfoType
            Get
                Return Me.odpovedInfoField
            End Get
            Set
                Me.odpovedInfoField = value
                Me.RaisePropertyChanged("OdpovedInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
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
    ''' The status combines one overall result code with any number of detail entries describing
    ''' individual results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private vysledekKodField As AplikacniStatusKodType

        ''' <summary>
        ''' The array is stored as given and not copied. Changing its elements in place raises no
        ''' PropertyChanged; only assigning a new array through the property does.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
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
        ''' Naming the element on an array property writes each entry as a repeated VysledekDetail
        ''' element directly inside the status, with no wrapping list element. A Nothing array
        ''' writes no entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>
        Public Property VysledekDetail() As VysledekDetailType()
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
    ''' Each detail entry carries one sub-code, whose element name shows which kind it is, plus an
    ''' optional text description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private itemField As String

        Private itemElementNameField As ItemChoiceType

        Private popisField As String

        ''' <summary>
        ''' The three alternatives share Order 0, and ItemElementName records which one was read or
        ''' chooses which one is written. All three are typed as xs:token, so the sub-code is
        ''' carried as a string without the serializer interpreting it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        ''' <summary>
        ''' The Order on this ignored property has no effect, because XmlIgnore takes precedence and
        ''' the member never reaches the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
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
    ''' This abstract response layer adds the header and application status after the inherited
    ''' verzeSluzby attribute. Its XmlInclude names the concrete return-detail response, so the
    ''' serializer can handle that type through this base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPripaduOdpovedType))>
    Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits IkrOdpovedAbstractType

        ''' <summary>
        ''' The header type is declared in this class's own message namespace, as set by its
        ''' XmlType.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType

        Private aplikacniStatusField As AplikacniStatusType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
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
        ''' The Namespace setting writes and reads AplikacniStatus in the shared message-types
        ''' namespace rather than in this class's namespace. A document that uses the wrong
        ''' namespace for this element leaves the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>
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
    ''' This root of the response hierarchy names both derived response types in XmlInclude, so a
    ''' serializer created for this base accepts either through xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratDetailPripaduOdpovedType))>
    Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private verzeSluzbyField As String

        ''' <summary>
        ''' XmlAttribute writes this value as an attribute on the response element, not as a child
        ''' element. When the value is Nothing, the attribute is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                ' The notification uses the lowercase name exactly as the property is declared,
                ' which is also the attribute name in the XML.
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected access lets the derived response classes notify through this class's event.
        ''' They declare none of their own and cannot raise this one directly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
