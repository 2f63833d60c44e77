' Data classes that XmlSerializer maps to and from XML elements in the IkreNpMessages,
' IkrMessageTypes and IkreNpVratPodani namespaces, holding filing and case records and the
' response wrappers that carry them. Every property setter stores the value in its backing field
' and then raises PropertyChanged with the property name, so observers see each assignment,
' including those XmlSerializer makes while reading. The response classes derive from
' IkrOdpovedDataAbstractType, which owns the event and its raise helper; the filing classes derive
' from PodaniAbstractNpType and call its inherited RaisePropertyChanged. The Item properties each
' hold one of several alternative element types, and for most of them the runtime type of the
' value picks the element name. Optional value-type elements are paired with a Specified flag, and
' that flag must be True for the element to be written. The Order attributes fix the element
' sequence for both writing and reading.
Option Strict On
Option Explicit On
Imports System.Xml
Imports MelvoVan.NpVratPodani
Namespace NpVratPodani
    ''' <summary>
    ''' XmlSerializer maps this to the PodaniHolNp element that
    ''' IkreNpVratDetailPodaniVystupDataType.Item can hold. It writes the base class's elements
    ''' first and then the four elements declared here in Order 0 to 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniHolNpType
        Inherits PodaniAbstractNpType

        ''' <summary>
        ''' This is a reference type, so leaving it Nothing makes XmlSerializer omit the
        ''' OsetrovanaOsoba element instead of writing an empty one.
        ''' </summary>
        Private osetrovanaOsobaField As PojistenecNpType

        ''' <summary>
        ''' Holds a PredaniDoPeceType or a PrevzetiDoPeceType instance. Because it is typed Object
        ''' and Option Strict is On, readers must cast it, for example with TryCast(x.Item,
        ''' PrevzetiDoPeceType), and then test the result for Nothing.
        ''' </summary>
        Private itemField As Object

        Private zmenaHospitalizaceField As ZmenaHospitalizaceType

        Private zmenaDiagnozyField As ZmenaDiagnozyType

        ''' <summary>
        ''' XmlSerializer rejects a type where only some members carry Order. Any new serialized
        ''' member therefore needs its own Order value, and its position changes the element
        ''' sequence that is expected on input.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.osetrovanaOsobaField = value
                ' Listeners such as data bindings match on this string, so it must equal the
                ' property name exactly, and renaming the property requires renaming the literal
                ' too. The event fires on every assignment, even when the new value equals the old
                ' one.
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property

        ''' <summary>
        ''' On write, the element name comes from the runtime type of the value, so a
        ''' PrevzetiDoPeceType object is written as a PrevzetiDoPece element. An object of any other
        ''' type makes serialization throw InvalidOperationException. On read, the element name
        ''' picks the type that is created.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PredaniDoPece", GetType(PredaniDoPeceType), Order:=1), _
         System.Xml.Serialization.XmlElementAttribute("PrevzetiDoPece", GetType(PrevzetiDoPeceType), Order:=1)> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        ''' <summary>
        ''' Both this element and ZmenaDiagnozy are optional in practice: when either reference is
        ''' Nothing, its element is left out, and the remaining elements keep their relative order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ZmenaHospitalizace() As ZmenaHospitalizaceType
            Get
                Return Me.zmenaHospitalizaceField
            End Get
            Set(ByVal value As ZmenaHospitalizaceType)
                Me.zmenaHospitalizaceField = value
                Me.RaisePropertyChanged("ZmenaHospitalizace")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property ZmenaDiagnozy() As ZmenaDiagnozyType
            Get
                Return Me.zmenaDiagnozyField
            End Get
            Set(ByVal value As ZmenaDiagnozyType)
                Me.zmenaDiagnozyField = value
                Me.RaisePropertyChanged("ZmenaDiagnozy")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer maps this to the PodaniPhdzd element: one PojistenecNpType element followed by
    ''' any number of HospitalizaceDitete elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniPhdzdType
        Inherits PodaniAbstractNpType

        Private diteField As PojistenecNpType

        ''' <summary>
        ''' The array starts as Nothing, so readers should check for Nothing before iterating it
        ''' with For Each.
        ''' </summary>
        Private hospitalizaceDiteteField() As HospitalizaceType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Dite() As PojistenecNpType
            Get
                Return Me.diteField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.diteField = value
                Me.RaisePropertyChanged("Dite")
            End Set
        End Property

        ''' <summary>
        ''' When XmlElementAttribute is placed on an array, the array is flattened: each entry
        ''' becomes its own HospitalizaceDitete sibling element with no wrapping container. For
        ''' example, an array of three entries is written as three consecutive elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("HospitalizaceDitete", Order:=1)> _
        Public Property HospitalizaceDitete() As HospitalizaceType()
            Get
                Return Me.hospitalizaceDiteteField
            End Get
            Set(ByVal value As HospitalizaceType())
                ' Assignment keeps the caller's array reference rather than a copy. Replacing an
                ' entry in that array later changes this object's content without raising
                ' PropertyChanged.
                Me.hospitalizaceDiteteField = value
                Me.RaisePropertyChanged("HospitalizaceDitete")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer maps this to the PodaniPtNp element. DatumKeDni is always written, while
    ''' KontrolaDatum is written only when its Specified flag is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniPtNpType
        Inherits PodaniAbstractNpType

        Private osetrovanaOsobaField As PojistenecNpType

        ''' <summary>
        ''' Date is a value type, so an unassigned field holds Date.MinValue. This field has no
        ''' Specified companion, so an unassigned value is still written out as the minimum date.
        ''' </summary>
        Private datumKeDniField As Date

        Private kontrolaDatumField As Date

        ''' <summary>
        ''' This field backs the Specified flag for KontrolaDatum under XmlSerializer's naming
        ''' convention. When it is False, KontrolaDatum is omitted whatever its value; after a read,
        ''' it is True only if the element was present.
        ''' </summary>
        Private kontrolaDatumFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property

        ''' <summary>
        ''' With DataType "date", only the year-month-day part is written. Any time of day stored in
        ''' the value is dropped and is not restored on a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)> _
        Public Property DatumKeDni() As Date
            Get
                Return Me.datumKeDniField
            End Get
            Set(ByVal value As Date)
                Me.datumKeDniField = value
                Me.RaisePropertyChanged("DatumKeDni")
            End Set
        End Property

        ''' <summary>
        ''' Assigning KontrolaDatum alone does not make it appear in the output. The caller must
        ''' also set KontrolaDatumSpecified to True, because this setter does not do that.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)> _
        Public Property KontrolaDatum() As Date
            Get
                Return Me.kontrolaDatumField
            End Get
            Set(ByVal value As Date)
                Me.kontrolaDatumField = value
                Me.RaisePropertyChanged("KontrolaDatum")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while XmlSerializer still reads and
        ''' writes it because of its name, which must stay the property name plus "Specified".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property KontrolaDatumSpecified() As Boolean
            Get
                Return Me.kontrolaDatumFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.kontrolaDatumFieldSpecified = value
                Me.RaisePropertyChanged("KontrolaDatumSpecified")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlInclude lets a PodaniRpop2Type instance be used wherever this type is declared;
    ''' XmlSerializer marks such an instance with xsi:type. The class holds a person, the care
    ''' details and the DatumOd date, in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1"), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpop2Type))> _
    Public Class PodaniRpop1Type
        Inherits PodaniAbstractNpType

        Private osetrovanaOsobaField As PojistenecNpType

        Private udajeOsetrovaniPeceField As UdajeOsetrovaniPeceType

        Private datumOdField As Date

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property UdajeOsetrovaniPece() As UdajeOsetrovaniPeceType
            Get
                Return Me.udajeOsetrovaniPeceField
            End Get
            Set(ByVal value As UdajeOsetrovaniPeceType)
                Me.udajeOsetrovaniPeceField = value
                Me.RaisePropertyChanged("UdajeOsetrovaniPece")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)> _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set(ByVal value As Date)
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds DatumDo to the PodaniRpop1Type elements. Order 0 counts only within this class; because
    ''' XmlSerializer writes the base class's elements first, DatumDo follows DatumOd in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniRpop2Type
        Inherits PodaniRpop1Type

        ''' <summary>
        ''' There is no Specified companion here, so DatumDo is always written, and a value that was
        ''' never assigned is written as Date.MinValue.
        ''' </summary>
        Private datumDoField As Date

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)> _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set(ByVal value As Date)
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer maps this to the PodaniPdp element. Its second element is one of two date
    ''' elements that share the type Date, so the value's type cannot choose the name, and
    ''' ItemElementName does instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniPdpType
        Inherits PodaniAbstractNpType

        Private pojistenkaField As PojistenecNpType

        ''' <summary>
        ''' Only one date is stored, never both. Which element name it is written under depends
        ''' entirely on itemElementNameField.
        ''' </summary>
        Private itemField As Date

        Private itemElementNameField As ItemChoiceType1

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Pojistenka() As PojistenecNpType
            Get
                Return Me.pojistenkaField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.pojistenkaField = value
                Me.RaisePropertyChanged("Pojistenka")
            End Set
        End Property

        ''' <summary>
        ''' Because both alternatives are Date, XmlChoiceIdentifier makes XmlSerializer read
        ''' ItemElementName to decide between DatumOcekavanehoPorodu and DatumPorodu. The members of
        ''' the ItemChoiceType1 enum must be named after those elements. On read, the serializer
        ''' sets ItemElementName to the element it found.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DatumOcekavanehoPorodu", GetType(Date), DataType:="date", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute("DatumPorodu", GetType(Date), DataType:="date", Order:=1), _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")> _
        Public Property Item() As Date
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Date)
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this out of the XML, so its Order value has no effect on output. Set it
        ''' together with Item before serializing; if it is left at its zero value, the date is
        ''' written under whichever element that enum member names.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2), _
         System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ItemElementName() As ItemChoiceType1
            Get
                Return Me.itemElementNameField
            End Get
            Set(ByVal value As ItemChoiceType1)
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer maps this to the PodaniRpdp2 element: a person, an always-written DatumDo
    ''' date, and a diagnosis code string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniRpdp2Type
        Inherits PodaniAbstractNpType

        Private osetrovanaOsobaField As PojistenecNpType

        Private datumDoField As Date

        ''' <summary>
        ''' A Nothing string omits the element, while an empty string writes an empty element. This
        ''' class does not check the content of the code.
        ''' </summary>
        Private kodKonecneDiagnozyField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)> _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set(ByVal value As Date)
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property KodKonecneDiagnozy() As String
            Get
                Return Me.kodKonecneDiagnozyField
            End Get
            Set(ByVal value As String)
                Me.kodKonecneDiagnozyField = value
                Me.RaisePropertyChanged("KodKonecneDiagnozy")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer maps this to the PodaniRpdp1 element: a person, an address, and then exactly
    ''' one of three alternative elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniRpdp1Type
        Inherits PodaniAbstractNpType

        Private osetrovanaOsobaField As PojistenecNpType

        Private adresaOsetrovaneOsobyField As AdresaNpType

        ''' <summary>
        ''' Holds one of UkonceniHospitalizaceType, InkurabilniStavType or PredchoziRozhodnutiType.
        ''' Readers must cast it, because the element names do not match the type names.
        ''' </summary>
        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set(ByVal value As PojistenecNpType)
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property AdresaOsetrovaneOsoby() As AdresaNpType
            Get
                Return Me.adresaOsetrovaneOsobyField
            End Get
            Set(ByVal value As AdresaNpType)
                Me.adresaOsetrovaneOsobyField = value
                Me.RaisePropertyChanged("AdresaOsetrovaneOsoby")
            End Set
        End Property

        ''' <summary>
        ''' The runtime type picks the element name. For example, a PredchoziRozhodnutiType object
        ''' is written as NavazujiciRozhodnuti and an UkonceniHospitalizaceType object as
        ''' Hospitalizace. An unlisted type throws InvalidOperationException during serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Hospitalizace", GetType(UkonceniHospitalizaceType), Order:=2), _
         System.Xml.Serialization.XmlElementAttribute("InkurabilniStav", GetType(InkurabilniStavType), Order:=2), _
         System.Xml.Serialization.XmlElementAttribute("NavazujiciRozhodnuti", GetType(PredchoziRozhodnutiType), Order:=2)> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Common base of the response data classes. Each XmlInclude lets a member typed as this
    ''' MustInherit class be written and read as that subclass, tagged with xsi:type. A new subclass
    ''' that is not listed here cannot be serialized through the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPripaduVystupDataType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratDetailPodaniVystupDataType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PripadNpType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniNpType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratPodaniVystupDataType))> _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Handlers receive the changed object as sender and the property name in the event
        ''' arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This is Protected, so only subclasses raise the event. RaiseEvent does nothing when no
        ''' handler is attached, so no Nothing check is needed. Handlers run synchronously before
        ''' the setter returns; if a handler throws, the exception leaves the setter after the field
        ''' has already been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' The detail response for one case: the case element itself, a flag, an optional paper-filing
    ''' date and a state string. The class lives in the IkreNpVratPodani namespace, whereas the case
    ''' types it holds belong to IkreNpMessages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")> _
    Public Class IkreNpVratDetailPripaduVystupDataType
        Inherits IkrOdpovedDataAbstractType

        ''' <summary>
        ''' This is typed as the abstract case base, but only the two subclasses listed on Item can
        ''' be serialized here.
        ''' </summary>
        Private itemField As PripadAbstractNpType

        Private aktivniIcpeField As PriznakType

        Private datumPapirovehoPodaniField As Date

        Private datumPapirovehoPodaniFieldSpecified As Boolean

        Private stavPripaduField As String

        ''' <summary>
        ''' A PripadRpdpType value is written as a PripadRpdp element and a PripadRpopType value as
        ''' PripadRpop. Any other PripadAbstractNpType subclass makes serialization throw, even
        ''' though the property type accepts it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PripadRpdp", GetType(PripadRpdpType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PripadRpop", GetType(PripadRpopType), Order:=0)> _
        Public Property Item() As PripadAbstractNpType
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As PripadAbstractNpType)
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property AktivniIcpe() As PriznakType
            Get
                Return Me.aktivniIcpeField
            End Get
            Set(ByVal value As PriznakType)
                Me.aktivniIcpeField = value
                Me.RaisePropertyChanged("AktivniIcpe")
            End Set
        End Property

        ''' <summary>
        ''' The element is written only when DatumPapirovehoPodaniSpecified is True. A response read
        ''' without the element leaves this property at Date.MinValue and the flag at False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)> _
        Public Property DatumPapirovehoPodani() As Date
            Get
                Return Me.datumPapirovehoPodaniField
            End Get
            Set(ByVal value As Date)
                Me.datumPapirovehoPodaniField = value
                Me.RaisePropertyChanged("DatumPapirovehoPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DatumPapirovehoPodaniSpecified() As Boolean
            Get
                Return Me.datumPapirovehoPodaniFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.datumPapirovehoPodaniFieldSpecified = value
                Me.RaisePropertyChanged("DatumPapirovehoPodaniSpecified")
            End Set
        End Property

        ''' <summary>
        ''' A plain string with no list of allowed values in this class: Nothing omits the element,
        ''' and any text is written as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property StavPripadu() As String
            Get
                Return Me.stavPripaduField
            End Get
            Set(ByVal value As String)
                Me.stavPripaduField = value
                Me.RaisePropertyChanged("StavPripadu")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The detail response for one filing: one filing element chosen among eight types, a flag, a
    ''' receipt timestamp and a processing state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")> _
    Public Class IkreNpVratDetailPodaniVystupDataType
        Inherits IkrOdpovedDataAbstractType

        Private itemField As PodaniAbstractNpType

        Private aktivniIcpeField As PriznakType

        Private datumPrijetiField As Date

        Private stavZpracovaniField As StavZpracovaniNpType

        ''' <summary>
        ''' The exact runtime type picks the element name. For example, a PodaniRpop2Type instance
        ''' is written as PodaniRpop2 even though it inherits from PodaniRpop1Type, and reading a
        ''' PodaniRpop1 element yields a PodaniRpop1Type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PodaniHolNp", GetType(PodaniHolNpType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniPdp", GetType(PodaniPdpType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniPhdzd", GetType(PodaniPhdzdType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniPtNp", GetType(PodaniPtNpType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniRpdp1", GetType(PodaniRpdp1Type), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniRpdp2", GetType(PodaniRpdp2Type), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniRpop1", GetType(PodaniRpop1Type), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniRpop2", GetType(PodaniRpop2Type), Order:=0)> _
        Public Property Item() As PodaniAbstractNpType
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As PodaniAbstractNpType)
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property AktivniIcpe() As PriznakType
            Get
                Return Me.aktivniIcpeField
            End Get
            Set(ByVal value As PriznakType)
                Me.aktivniIcpeField = value
                Me.RaisePropertyChanged("AktivniIcpe")
            End Set
        End Property

        ''' <summary>
        ''' This has no DataType, so it maps to xs:dateTime and keeps the time of day, unlike the
        ''' date-only fields elsewhere in this code.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property DatumPrijeti() As Date
            Get
                Return Me.datumPrijetiField
            End Get
            Set(ByVal value As Date)
                Me.datumPrijetiField = value
                Me.RaisePropertyChanged("DatumPrijeti")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property StavZpracovani() As StavZpracovaniNpType
            Get
                Return Me.stavZpracovaniField
            End Get
            Set(ByVal value As StavZpracovaniNpType)
                Me.stavZpracovaniField = value
                Me.RaisePropertyChanged("StavZpracovani")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A flat summary row for one case. IkreNpVratPodaniVystupDataType carries these as repeated
    ''' PripadNp elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PripadNpType
        Inherits IkrOdpovedDataAbstractType

        Private druhDavkyNpField As DruhDavkyNpType

        Private cisloRozhodnutiField As String

        ''' <summary>
        ''' Written as given, with no format check in this class; as with the other strings, Nothing
        ''' omits the element.
        ''' </summary>
        Private rodneCisloField As String

        Private jmenoField As String

        Private prijmeniField As String

        ''' <summary>
        ''' This date and DatumStorna below are optional. Each is written only when its own
        ''' Specified flag is True, and each holds Date.MinValue when it is absent.
        ''' </summary>
        Private datumPapirovehoPodaniField As Date

        Private datumPapirovehoPodaniFieldSpecified As Boolean

        Private datumStornaField As Date

        Private datumStornaFieldSpecified As Boolean

        Private stavPripaduField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property DruhDavkyNp() As DruhDavkyNpType
            Get
                Return Me.druhDavkyNpField
            End Get
            Set(ByVal value As DruhDavkyNpType)
                Me.druhDavkyNpField = value
                Me.RaisePropertyChanged("DruhDavkyNp")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set(ByVal value As String)
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set(ByVal value As String)
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set(ByVal value As String)
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set(ByVal value As String)
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=5)> _
        Public Property DatumPapirovehoPodani() As Date
            Get
                Return Me.datumPapirovehoPodaniField
            End Get
            Set(ByVal value As Date)
                Me.datumPapirovehoPodaniField = value
                Me.RaisePropertyChanged("DatumPapirovehoPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DatumPapirovehoPodaniSpecified() As Boolean
            Get
                Return Me.datumPapirovehoPodaniFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.datumPapirovehoPodaniFieldSpecified = value
                Me.RaisePropertyChanged("DatumPapirovehoPodaniSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)> _
        Public Property DatumStorna() As Date
            Get
                Return Me.datumStornaField
            End Get
            Set(ByVal value As Date)
                Me.datumStornaField = value
                Me.RaisePropertyChanged("DatumStorna")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DatumStornaSpecified() As Boolean
            Get
                Return Me.datumStornaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.datumStornaFieldSpecified = value
                Me.RaisePropertyChanged("DatumStornaSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
        Public Property StavPripadu() As String
            Get
                Return Me.stavPripaduField
            End Get
            Set(ByVal value As String)
                Me.stavPripaduField = value
                Me.RaisePropertyChanged("StavPripadu")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A flat summary row for one filing. IkreNpVratPodaniVystupDataType carries these as repeated
    ''' PodaniNp elements ahead of any PripadNp elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")> _
    Public Class PodaniNpType
        Inherits IkrOdpovedDataAbstractType

        Private idPodaniField As String

        Private typPodaniField As TypPodaniNpType

        Private druhDavkyNpField As DruhDavkyNpType

        Private cisloRozhodnutiField As String

        Private rodneCisloField As String

        Private jmenoField As String

        Private prijmeniField As String

        Private stavPodaniField As String

        ''' <summary>
        ''' DatumVystaveni is serialized as date-only, while DatumPrijeti below is a full
        ''' xs:dateTime, so only the second one keeps its time of day.
        ''' </summary>
        Private datumVystaveniField As Date

        Private datumPrijetiField As Date

        Private opravnePodaniField As PriznakType

        ''' <summary>
        ''' OpravnePodani is written only when this flag is True. After a read, the flag shows
        ''' whether the element was present.
        ''' </summary>
        Private opravnePodaniFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set(ByVal value As String)
                Me.idPodaniField = value
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property TypPodani() As TypPodaniNpType
            Get
                Return Me.typPodaniField
            End Get
            Set(ByVal value As TypPodaniNpType)
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property DruhDavkyNp() As DruhDavkyNpType
            Get
                Return Me.druhDavkyNpField
            End Get
            Set(ByVal value As DruhDavkyNpType)
                Me.druhDavkyNpField = value
                Me.RaisePropertyChanged("DruhDavkyNp")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set(ByVal value As String)
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set(ByVal value As String)
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set(ByVal value As String)
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set(ByVal value As String)
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
        Public Property StavPodani() As String
            Get
                Return Me.stavPodaniField
            End Get
            Set(ByVal value As String)
                Me.stavPodaniField = value
                Me.RaisePropertyChanged("StavPodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)> _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set(ByVal value As Date)
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
        Public Property DatumPrijeti() As Date
            Get
                Return Me.datumPrijetiField
            End Get
            Set(ByVal value As Date)
                Me.datumPrijetiField = value
                Me.RaisePropertyChanged("DatumPrijeti")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=10)> _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set(ByVal value As PriznakType)
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OpravnePodaniSpecified() As Boolean
            Get
                Return Me.opravnePodaniFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.opravnePodaniFieldSpecified = value
                Me.RaisePropertyChanged("OpravnePodaniSpecified")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The list response: a total-count element followed by flattened PodaniNp and PripadNp
    ''' entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratPodani:v1")> _
    Public Class IkreNpVratPodaniVystupDataType
        Inherits IkrOdpovedDataAbstractType

        ''' <summary>
        ''' The count is kept as a String because XmlSerializer maps nonNegativeInteger to String.
        ''' Callers must parse it themselves, and this class does not tie it to the lengths of the
        ''' two arrays.
        ''' </summary>
        Private celkovyPocetZaznamuField As String

        Private podaniNpField() As PodaniNpType

        Private pripadNpField() As PripadNpType

        ''' <summary>
        ''' DataType only sets the XSD type that is declared. Nothing in this class parses or checks
        ''' the stored text, so a value such as "12" stays a string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)> _
        Public Property CelkovyPocetZaznamu() As String
            Get
                Return Me.celkovyPocetZaznamuField
            End Get
            Set(ByVal value As String)
                Me.celkovyPocetZaznamuField = value
                Me.RaisePropertyChanged("CelkovyPocetZaznamu")
            End Set
        End Property

        ''' <summary>
        ''' Each array entry becomes its own PodaniNp element with no wrapper. Because of Order, all
        ''' PodaniNp elements come before any PripadNp elements, and input is expected in that
        ''' sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PodaniNp", Order:=1)> _
        Public Property PodaniNp() As PodaniNpType()
            Get
                Return Me.podaniNpField
            End Get
            Set(ByVal value As PodaniNpType())
                Me.podaniNpField = value
                Me.RaisePropertyChanged("PodaniNp")
            End Set
        End Property

        ''' <summary>
        ''' This array is Nothing when it has not been assigned. Readers should check it, and also
        ''' PodaniNp, before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PripadNp", Order:=2)> _
        Public Property PripadNp() As PripadNpType()
            Get
                Return Me.pripadNpField
            End Get
            Set(ByVal value As PripadNpType())
                Me.pripadNpField = value
                Me.RaisePropertyChanged("PripadNp")
            End Set
        End Property
    End Class

End Namespace
