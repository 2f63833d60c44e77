' Defines the classes that XmlSerializer maps to and from XML response messages, whose types are
' split across the IkrMessageTypes and IkreDpnMessages schema namespaces. A response derives from
' IkrOdpovedAbstractType through IkreDpnOdpovedAbstractType and carries a header
' (IkreDpnOdpovedHlavickaType). The header's children describe the request, the client and the
' reply, and the reply holds a status with a list of detail entries. Each class keeps one private
' backing field per property, and each setter stores the value and then raises PropertyChanged
' with that property's name, so bound views see every assignment. Instances share no state, and
' nothing needs a call order beyond building the object graph before it is serialized.
Imports System.Xml.Serialization

Namespace DpnVratZamestnavatelePojistence

''' <summary>
''' Root of the response hierarchy. Because it is MustInherit, it reaches XML only as a concrete
''' subtype. The XmlInclude entries let XmlSerializer recognise those subtypes when a member is
''' typed as this base, and it then marks them with xsi:type.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratZamestnavatelePojistenceOdpovedType)), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public MustInherit Class IkrOdpovedAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private verzeSluzbyField As String

    ''' <summary>
    ''' Written as an XML attribute on the response element rather than as a child element. It
    ''' therefore needs no Order and sits outside the element sequence that derived classes define.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property verzeSluzby() As String
        Get
            Return Me.verzeSluzbyField
        End Get
        Set(value As String)
            Me.verzeSluzbyField = value
            ' Raised after the store, so a handler that reads the property sees the new value. It
            ' fires on every assignment, even one that repeats the current value.
            Me.RaisePropertyChanged("verzeSluzby")
        End Set
    End Property

    ''' <summary>
    ''' Each non-derived class in this file declares its own event and raiser. The two derived
    ''' classes instead reuse their base's event through the inherited Protected
    ''' RaisePropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The string passed in must match the property name exactly, because binding clients compare
    ''' against it, so renaming a property also means editing the literal in its setter. With no
    ''' handlers attached, RaiseEvent does nothing, so callers need no null check.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Adds the header and application status that responses below this type carry. Its XML type lives
''' in the IkreDpnMessages namespace, unlike its base in IkrMessageTypes.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnVratZamestnavatelePojistenceOdpovedType)), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")> _
Public MustInherit Class IkreDpnOdpovedAbstractType
    Inherits IkrOdpovedAbstractType

    Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType

    Private aplikacniStatusField As AplikacniStatusType

    ''' <summary>
    ''' Order fixes the element sequence, so OdpovedHlavicka is written before AplikacniStatus and
    ''' expected in that order when reading. Once any element in a class has an Order, XmlSerializer
    ''' requires one on all of that class's elements, so a new property here needs one too.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
        Get
            Return Me.odpovedHlavickaField
        End Get
        Set(value As IkreDpnOdpovedHlavickaType)
            Me.odpovedHlavickaField = value
            Me.RaisePropertyChanged("OdpovedHlavicka")
        End Set
    End Property

    ''' <summary>
    ''' The explicit Namespace puts this element in IkrMessageTypes although its containing type is
    ''' in IkreDpnMessages. Without it, the element would take the containing type's namespace and
    ''' be written and expected there instead.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)> _
    Public Property AplikacniStatus() As AplikacniStatusType
        Get
            Return Me.aplikacniStatusField
        End Get
        Set(value As AplikacniStatusType)
            Me.aplikacniStatusField = value
            Me.RaisePropertyChanged("AplikacniStatus")
        End Set
    End Property

End Class

''' <summary>
''' Concrete response header. XmlSerializer writes the inherited KodSluzby element first and then
''' the four elements below in their own 0 to 3 sequence, because Order is counted per class and not
''' across the hierarchy.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")> _
Public Class IkreDpnOdpovedHlavickaType
    Inherits IkreHlavickaAbstractType

    Private pozadavekInfoField As PozadavekInfoType

    Private klientInfoField As KlientInfoType

    Private odpovedInfoField As OdpovedInfoType

    Private jednotneEvidencniCisloField As String

    ''' <summary>
    ''' The three Info properties are reference types. Any left as Nothing is omitted from the
    ''' written XML rather than emitted empty.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property PozadavekInfo() As PozadavekInfoType
        Get
            Return Me.pozadavekInfoField
        End Get
        Set(value As PozadavekInfoType)
            Me.pozadavekInfoField = value
            Me.RaisePropertyChanged("PozadavekInfo")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property KlientInfo() As KlientInfoType
        Get
            Return Me.klientInfoField
        End Get
        Set(value As KlientInfoType)
            Me.klientInfoField = value
            Me.RaisePropertyChanged("KlientInfo")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property OdpovedInfo() As OdpovedInfoType
        Get
            Return Me.odpovedInfoField
        End Get
        Set(value As OdpovedInfoType)
            Me.odpovedInfoField = value
            Me.RaisePropertyChanged("OdpovedInfo")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property JednotneEvidencniCislo() As String
        Get
            Return Me.jednotneEvidencniCisloField
        End Get
        Set(value As String)
            Me.jednotneEvidencniCisloField = value
            Me.RaisePropertyChanged("JednotneEvidencniCislo")
        End Set
    End Property
End Class

''' <summary>
''' Describes the request the response answers. The two channel properties share the KanalIdType
''' type and are told apart in XML only by their element names.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public Class PozadavekInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Date is a value type, and there is no companion Specified flag, so Cas is always written. If
    ''' it was never set, it serializes as Date.MinValue instead of being left out.
    ''' </summary>
    Private casField As Date

    Private duvodUcelField As String

    Private popisField As String

    Private vstupniKanalIdField As KanalIdType

    Private pozadovanyVystupniKanalIdField As KanalIdType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set(value As Date)
            Me.casField = value
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property DuvodUcel() As String
        Get
            Return Me.duvodUcelField
        End Get
        Set(value As String)
            Me.duvodUcelField = value
            Me.RaisePropertyChanged("DuvodUcel")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property Popis() As String
        Get
            Return Me.popisField
        End Get
        Set(value As String)
            Me.popisField = value
            Me.RaisePropertyChanged("Popis")
        End Set
    End Property

    ''' <summary>
    ''' VstupniKanalId and PozadovanyVystupniKanalId have the same type, so only their Order values
    ''' fix which comes first. Swapping those values changes the sequence the serializer writes and
    ''' expects.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property VstupniKanalId() As KanalIdType
        Get
            Return Me.vstupniKanalIdField
        End Get
        Set(value As KanalIdType)
            Me.vstupniKanalIdField = value
            Me.RaisePropertyChanged("VstupniKanalId")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property PozadovanyVystupniKanalId() As KanalIdType
        Get
            Return Me.pozadovanyVystupniKanalIdField
        End Get
        Set(value As KanalIdType)
            Me.pozadovanyVystupniKanalIdField = value
            Me.RaisePropertyChanged("PozadovanyVystupniKanalId")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Identifies the calling client. OrganizaceInfo nests an inline organisation block and may stay
''' Nothing, in which case XmlSerializer omits that element.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public Class KlientInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private typKlientaField As TypKlientaType

    Private klientIdField As String

    Private jmenoUzivateleField As String

    Private organizaceInfoField As KlientInfoTypeOrganizaceInfo

    Private identifikatorDatoveSchrankyField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property TypKlienta() As TypKlientaType
        Get
            Return Me.typKlientaField
        End Get
        Set(value As TypKlientaType)
            Me.typKlientaField = value
            Me.RaisePropertyChanged("TypKlienta")
        End Set
    End Property

    ''' <summary>
    ''' DataType token maps this element to the schema type xs:token, while in code it remains an
    ''' ordinary String.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=1)> _
    Public Property KlientId() As String
        Get
            Return Me.klientIdField
        End Get
        Set(value As String)
            Me.klientIdField = value
            Me.RaisePropertyChanged("KlientId")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property JmenoUzivatele() As String
        Get
            Return Me.jmenoUzivateleField
        End Get
        Set(value As String)
            Me.jmenoUzivateleField = value
            Me.RaisePropertyChanged("JmenoUzivatele")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property OrganizaceInfo() As KlientInfoTypeOrganizaceInfo
        Get
            Return Me.organizaceInfoField
        End Get
        Set(value As KlientInfoTypeOrganizaceInfo)
            Me.organizaceInfoField = value
            Me.RaisePropertyChanged("OrganizaceInfo")
        End Set
    End Property

    ''' <summary>
    ''' Mapped to xs:token like KlientId, and placed last in the client block by its Order of 4.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=4)> _
    Public Property IdentifikatorDatoveSchranky() As String
        Get
            Return Me.identifikatorDatoveSchrankyField
        End Get
        Set(value As String)
            Me.identifikatorDatoveSchrankyField = value
            Me.RaisePropertyChanged("IdentifikatorDatoveSchranky")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' AnonymousType marks this as a schema type defined inline inside the OrganizaceInfo element. It
''' has no global type name and is reached only through KlientInfoType.OrganizaceInfo.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public Class KlientInfoTypeOrganizaceInfo
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private nazevOrganizaceField As String

    Private iCOField As String

    Private variabilniSymbolField As String

    Private cisloCertifikatuField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property NazevOrganizace() As String
        Get
            Return Me.nazevOrganizaceField
        End Get
        Set(value As String)
            Me.nazevOrganizaceField = value
            Me.RaisePropertyChanged("NazevOrganizace")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ICO() As String
        Get
            Return Me.iCOField
        End Get
        Set(value As String)
            Me.iCOField = value
            Me.RaisePropertyChanged("ICO")
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String although the schema type is nonNegativeInteger, which XmlSerializer allows
    ''' for that DataType. The digits travel as text, so no .NET integer range limits their length.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=2)> _
    Public Property VariabilniSymbol() As String
        Get
            Return Me.variabilniSymbolField
        End Get
        Set(value As String)
            Me.variabilniSymbolField = value
            Me.RaisePropertyChanged("VariabilniSymbol")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property CisloCertifikatu() As String
        Get
            Return Me.cisloCertifikatuField
        End Get
        Set(value As String)
            Me.cisloCertifikatuField = value
            Me.RaisePropertyChanged("CisloCertifikatu")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Describes the reply itself. Its Cas, like the one in PozadavekInfoType, is always written
''' because a Date cannot be Nothing, and Status is the member that carries nested data.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public Class OdpovedInfoType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private casField As Date

    Private statusField As StatusType

    Private pozadavekIdField As String

    Private odpovedIdField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Cas() As Date
        Get
            Return Me.casField
        End Get
        Set(value As Date)
            Me.casField = value
            Me.RaisePropertyChanged("Cas")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Status() As StatusType
        Get
            Return Me.statusField
        End Get
        Set(value As StatusType)
            Me.statusField = value
            Me.RaisePropertyChanged("Status")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property PozadavekId() As String
        Get
            Return Me.pozadavekIdField
        End Get
        Set(value As String)
            Me.pozadavekIdField = value
            Me.RaisePropertyChanged("PozadavekId")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property OdpovedId() As String
        Get
            Return Me.odpovedIdField
        End Get
        Set(value As String)
            Me.odpovedIdField = value
            Me.RaisePropertyChanged("OdpovedId")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' A result code plus any number of detail entries, which are held in an array instead of a list.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public Class StatusType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private vysledekKodField As StatusKodType

    ''' <summary>
    ''' Starts as Nothing. Nothing and an empty array both produce no VysledekDetail element, so
    ''' readers should handle both.
    ''' </summary>
    Private vysledekDetailField() As StatusTypeVysledekDetail

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property VysledekKod() As StatusKodType
        Get
            Return Me.vysledekKodField
        End Get
        Set(value As StatusKodType)
            Me.vysledekKodField = value
            Me.RaisePropertyChanged("VysledekKod")
        End Set
    End Property

    ''' <summary>
    ''' An explicit element name on an array property makes each item a repeated VysledekDetail
    ''' sibling directly under Status, with no wrapping element. Changing an item inside the array
    ''' raises no PropertyChanged; only assigning a whole new array does.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)> _
    Public Property VysledekDetail() As StatusTypeVysledekDetail()
        Get
            Return Me.vysledekDetailField
        End Get
        Set(value As StatusTypeVysledekDetail())
            Me.vysledekDetailField = value
            Me.RaisePropertyChanged("VysledekDetail")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Anonymous inline type for one VysledekDetail entry. Like KlientInfoTypeOrganizaceInfo, it has no
''' global schema type name and appears only inside StatusType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
Public Class StatusTypeVysledekDetail
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private chybaSubKodField As ChybaSubKodType

    Private popisField As String

    ''' <summary>
    ''' ChybaSubKod comes before Popis in each detail entry, as fixed by the Order values.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ChybaSubKod() As ChybaSubKodType
        Get
            Return Me.chybaSubKodField
        End Get
        Set(value As ChybaSubKodType)
            Me.chybaSubKodField = value
            Me.RaisePropertyChanged("ChybaSubKod")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Popis() As String
        Get
            Return Me.popisField
        End Get
        Set(value As String)
            Me.popisField = value
            Me.RaisePropertyChanged("Popis")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Common base for request and response headers. XmlInclude names both concrete headers so that
''' XmlSerializer resolves them when a member is typed as this base, and KodSluzby is the element
''' they share.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedHlavickaType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekHlavickaType)), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")> _
Public MustInherit Class IkreHlavickaAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private kodSluzbyField As String

    ''' <summary>
    ''' As a base-class member, KodSluzby is written before every derived header element, even
    ''' though the derived classes also start their numbering at Order 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token", Order:=0)> _
    Public Property KodSluzby() As String
        Get
            Return Me.kodSluzbyField
        End Get
        Set(value As String)
            Me.kodSluzbyField = value
            Me.RaisePropertyChanged("KodSluzby")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected so that the derived header setters, such as those in IkreDpnOdpovedHlavickaType,
    ''' raise this same event instead of declaring their own.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
