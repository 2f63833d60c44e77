' Declares XML-serializable data classes for XmlSerializer: the record type
' nacteni_ockovani_doklad_base and its subclass nacteni_ockovani_doklad_odpoved_type, the Davka
' entry type, and the nacteni_pacient_type and nacteni_ockujici_type parties, plus identity
' classes in a second XML namespace. Each property maps to one child element, and its Order value
' fixes the element sequence. Base-class elements come before those a subclass adds. Optional
' value-type elements are paired with an ignored ...Specified flag: the serializer checks it when
' writing and sets it when reading. Every setter stores its value and then raises PropertyChanged
' with the property's own name, and subclasses raise through the base class's protected helper.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CUZOService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(nacteni_ockovani_doklad_odpoved_type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(lz_nacteni_ockovani_doklad_odpoved_type))>  _
    Partial Public Class nacteni_ockovani_doklad_base
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' XmlInclude on this class lets XmlSerializer accept or emit the two listed subclasses
        ''' where this base type is declared, marking them with xsi:type. Each property below works
        ''' the same way: Get returns a private backing field, and Set replaces the field and then
        ''' raises PropertyChanged. No setter validates its input or compares the new value with the
        ''' old one, so the event fires on every assignment.
        ''' </summary>
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Decimal cannot be Nothing, so a zero here cannot mean "not given" on its own;
        ''' mnozstviFieldSpecified carries that distinction.
        ''' </summary>
        Private mnozstviField As Decimal
        
        ''' <summary>
        ''' Presence flag for Mnozstvi. It starts False, so assigning Mnozstvi alone still produces
        ''' no element; a caller must also set MnozstviSpecified to True. On read, the serializer
        ''' sets it True only when the element was present.
        ''' </summary>
        Private mnozstviFieldSpecified As Boolean
        
        Private mJField As String
        
        ''' <summary>
        ''' Nothing or an empty array both produce no Davka elements. After reading, the field stays
        ''' Nothing when the XML had none.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        Private uhradaField As uhrada_type
        
        Private uhradaFieldSpecified As Boolean
        
        ''' <summary>
        ''' This field has no Specified flag, so the element is always written. If it is never
        ''' assigned, it goes out as Date.MinValue.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private exspiraceField As Date
        
        Private exspiraceFieldSpecified As Boolean
        
        Private sarzeField As String
        
        Private cestaPodaniField As String
        
        Private mistoPodaniField As nacteni_ockovani_doklad_baseMistoPodani
        
        Private mistoPodaniFieldSpecified As Boolean
        
        Private stranaPodaniField As nacteni_ockovani_doklad_baseStranaPodani
        
        Private stranaPodaniFieldSpecified As Boolean
        
        Private kvadrantPodaniField As nacteni_ockovani_doklad_baseKvadrantPodani
        
        Private kvadrantPodaniFieldSpecified As Boolean
        
        Private cleneniOckovaniField As cleneni_ockovani_type
        
        Private cleneniOckovaniFieldSpecified As Boolean
        
        ''' <summary>
        ''' This enum field has no Specified flag, so Puvod is always written. If it is never set,
        ''' the element carries the enum's zero-valued member.
        ''' </summary>
        Private puvodField As nacteni_ockovani_doklad_basePuvod
        
        Private ockovaciSchemaField As String
        
        Private poznField As String
        
        ''' <summary>
        ''' Zalozeni and Zmena have no DataType, so they serialize as full xs:dateTime values
        ''' including the time. The DataType "date" properties in this class keep only the date.
        ''' </summary>
        Private zalozeniField As Date
        
        Private zmenaField As Date
        
        ''' <summary>
        ''' Once any member of a class uses Order, XmlSerializer requires every serialized member of
        ''' that class to have one. A new property therefore needs its own unused Order value, or
        ''' building the serializer fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                ' The field is assigned before the event is raised, so handlers that read Kod back
                ' inside PropertyChanged already see the new value.
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML itself. XmlSerializer links it to Mnozstvi only
        ''' through the exact name pattern MemberName plus "Specified", so renaming either member
        ''' breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MnozstviSpecified() As Boolean
            Get
                Return Me.mnozstviFieldSpecified
            End Get
            Set
                ' Setting this to False suppresses the Mnozstvi element on the next write, even
                ' though mnozstviField keeps its old value.
                Me.mnozstviFieldSpecified = value
                Me.RaisePropertyChanged("MnozstviSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property MJ() As String
            Get
                Return Me.mJField
            End Get
            Set
                Me.mJField = value
                Me.RaisePropertyChanged("MJ")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element on an array property makes each item a sibling Davka element with no
        ''' wrapper element. Replacing the whole array raises PropertyChanged, but changing an item
        ''' in place does not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=4)>  _
        Public Property Davka() As ockovani_davka_doklad_type()
            Get
                Return Me.davkaField
            End Get
            Set
                Me.davkaField = value
                Me.RaisePropertyChanged("Davka")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Uhrada() As uhrada_type
            Get
                Return Me.uhradaField
            End Get
            Set
                Me.uhradaField = value
                Me.RaisePropertyChanged("Uhrada")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UhradaSpecified() As Boolean
            Get
                Return Me.uhradaFieldSpecified
            End Get
            Set
                Me.uhradaFieldSpecified = value
                Me.RaisePropertyChanged("UhradaSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "date" writes only the date part. Any time component is dropped on a round
        ''' trip, and values read back carry midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumAplikace() As Date
            Get
                Return Me.datumAplikaceField
            End Get
            Set
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)>  _
        Public Property Exspirace() As Date
            Get
                Return Me.exspiraceField
            End Get
            Set
                Me.exspiraceField = value
                Me.RaisePropertyChanged("Exspirace")
            End Set
        End Property
        
        ''' <summary>
        ''' Exspirace is written only while this flag is True, independent of whatever date
        ''' exspiraceField holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExspiraceSpecified() As Boolean
            Get
                Return Me.exspiraceFieldSpecified
            End Get
            Set
                Me.exspiraceFieldSpecified = value
                Me.RaisePropertyChanged("ExspiraceSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        ''' <summary>
        ''' The enum value is written by its serialized member name. Assigning an integer that is
        ''' not a defined member makes serialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property MistoPodani() As nacteni_ockovani_doklad_baseMistoPodani
            Get
                Return Me.mistoPodaniField
            End Get
            Set
                Me.mistoPodaniField = value
                Me.RaisePropertyChanged("MistoPodani")
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other flags, this flag must be set True by the caller alongside MistoPodani, or
        ''' the element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MistoPodaniSpecified() As Boolean
            Get
                Return Me.mistoPodaniFieldSpecified
            End Get
            Set
                Me.mistoPodaniFieldSpecified = value
                Me.RaisePropertyChanged("MistoPodaniSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property StranaPodani() As nacteni_ockovani_doklad_baseStranaPodani
            Get
                Return Me.stranaPodaniField
            End Get
            Set
                Me.stranaPodaniField = value
                Me.RaisePropertyChanged("StranaPodani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StranaPodaniSpecified() As Boolean
            Get
                Return Me.stranaPodaniFieldSpecified
            End Get
            Set
                Me.stranaPodaniFieldSpecified = value
                Me.RaisePropertyChanged("StranaPodaniSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' KvadrantPodani and StranaPodani are independent optional elements. Nothing here requires
        ''' one when the other is specified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property KvadrantPodani() As nacteni_ockovani_doklad_baseKvadrantPodani
            Get
                Return Me.kvadrantPodaniField
            End Get
            Set
                Me.kvadrantPodaniField = value
                Me.RaisePropertyChanged("KvadrantPodani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KvadrantPodaniSpecified() As Boolean
            Get
                Return Me.kvadrantPodaniFieldSpecified
            End Get
            Set
                Me.kvadrantPodaniFieldSpecified = value
                Me.RaisePropertyChanged("KvadrantPodaniSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property CleneniOckovani() As cleneni_ockovani_type
            Get
                Return Me.cleneniOckovaniField
            End Get
            Set
                Me.cleneniOckovaniField = value
                Me.RaisePropertyChanged("CleneniOckovani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CleneniOckovaniSpecified() As Boolean
            Get
                Return Me.cleneniOckovaniFieldSpecified
            End Get
            Set
                Me.cleneniOckovaniFieldSpecified = value
                Me.RaisePropertyChanged("CleneniOckovaniSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Puvod has no paired flag, so an unset instance still emits its zero-valued enum member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property Puvod() As nacteni_ockovani_doklad_basePuvod
            Get
                Return Me.puvodField
            End Get
            Set
                Me.puvodField = value
                Me.RaisePropertyChanged("Puvod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property OckovaciSchema() As String
            Get
                Return Me.ockovaciSchemaField
            End Get
            Set
                Me.ockovaciSchemaField = value
                Me.RaisePropertyChanged("OckovaciSchema")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property Pozn() As String
            Get
                Return Me.poznField
            End Get
            Set
                Me.poznField = value
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        ''' <summary>
        ''' The value is written as xs:dateTime with its time and kind as held in the Date. Two
        ''' values differing only in time stay distinct here, unlike in DatumAplikace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property Zalozeni() As Date
            Get
                Return Me.zalozeniField
            End Get
            Set
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property Zmena() As Date
            Get
                Return Me.zmenaField
            End Get
            Set
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work unchanged on
        ''' instances that nobody observes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected so subclasses, which declare no event of their own, notify
        ''' through this instance's event. The name passed in must match the property name exactly
        ''' for data binding to pick up the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Partial Public Class ockovani_davka_doklad_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class is one Davka entry of the record. It holds two text values and two optional
        ''' date-only values, each date with its own presence flag.
        ''' </summary>
        Private onemocneniField As String
        
        ''' <summary>
        ''' PoradiDavky is kept as text, so the value from the XML is stored as-is with no numeric
        ''' parsing or range check.
        ''' </summary>
        Private poradiDavkyField As String
        
        ''' <summary>
        ''' The Od and Do dates have separate flags and no cross-check, so Od is not required to
        ''' fall before Do and either may appear alone.
        ''' </summary>
        Private datumPristiDavkyOdField As Date
        
        Private datumPristiDavkyOdFieldSpecified As Boolean
        
        Private datumPristiDavkyDoField As Date
        
        Private datumPristiDavkyDoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Onemocneni() As String
            Get
                Return Me.onemocneniField
            End Get
            Set
                Me.onemocneniField = value
                Me.RaisePropertyChanged("Onemocneni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PoradiDavky() As String
            Get
                Return Me.poradiDavkyField
            End Get
            Set
                Me.poradiDavkyField = value
                Me.RaisePropertyChanged("PoradiDavky")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumPristiDavkyOd() As Date
            Get
                Return Me.datumPristiDavkyOdField
            End Get
            Set
                ' The time part of this value is discarded when written, because of DataType
                ' "date" on this property.
                Me.datumPristiDavkyOdField = value
                Me.RaisePropertyChanged("DatumPristiDavkyOd")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPristiDavkyOdSpecified() As Boolean
            Get
                Return Me.datumPristiDavkyOdFieldSpecified
            End Get
            Set
                ' Only this flag decides whether DatumPristiDavkyOd is emitted. Leaving it False
                ' while setting the date sends no element.
                Me.datumPristiDavkyOdFieldSpecified = value
                Me.RaisePropertyChanged("DatumPristiDavkyOdSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumPristiDavkyDo() As Date
            Get
                Return Me.datumPristiDavkyDoField
            End Get
            Set
                Me.datumPristiDavkyDoField = value
                Me.RaisePropertyChanged("DatumPristiDavkyDo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPristiDavkyDoSpecified() As Boolean
            Get
                Return Me.datumPristiDavkyDoFieldSpecified
            End Get
            Set
                Me.datumPristiDavkyDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumPristiDavkyDoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' This class has its own PropertyChanged event and helper because it derives directly from
        ''' Object, not from the record base.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Partial Public Class nacteni_ockovani_doklad_odpoved_type
        Inherits nacteni_ockovani_doklad_base
        
        ''' <summary>
        ''' Subclass of the record base. XmlSerializer writes all inherited elements (Order 0–18)
        ''' first and then these three. Order numbering restarts at 0 because it is scoped per
        ''' declaring class. Setters here call the inherited protected RaisePropertyChanged, so
        ''' listeners attach to the single base event.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' The Pacient and Ockujici elements are nested objects. A Nothing value omits the element,
        ''' and the nested object raises its own PropertyChanged, separate from this one.
        ''' </summary>
        Private pacientField As nacteni_pacient_type
        
        Private ockujiciField As nacteni_ockujici_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                ' This event goes through the base class's event, so a handler attached via
                ' INotifyPropertyChanged on this instance receives both inherited and subclass
                ' property names.
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pacient() As nacteni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Ockujici() As nacteni_ockujici_type
            Get
                Return Me.ockujiciField
            End Get
            Set
                Me.ockujiciField = value
                Me.RaisePropertyChanged("Ockujici")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Partial Public Class nacteni_pacient_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The field is typed as totoznost_type, the subclass, so the element carries both the
        ''' simple identity members and the document members. Its element is qualified with a
        ''' different XML namespace than the other properties of this class.
        ''' </summary>
        Private totoznostField As totoznost_type
        
        Private ockovaciPrukazField As String
        
        Private cPField As String
        
        Private zPField As String
        
        Private telefonField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' pohlavi is an enum value type, so it is paired with pohlaviFieldSpecified to allow the
        ''' element to be absent.
        ''' </summary>
        Private pohlaviField As pohlavi
        
        Private pohlaviFieldSpecified As Boolean
        
        ''' <summary>
        ''' The Namespace argument overrides the class's namespace for this one element. If it does
        ''' not match the incoming XML, the element is treated as unknown and skipped, and Totoznost
        ''' stays Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Totoznost() As totoznost_type
            Get
                Return Me.totoznostField
            End Get
            Set
                Me.totoznostField = value
                Me.RaisePropertyChanged("Totoznost")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property OckovaciPrukaz() As String
            Get
                Return Me.ockovaciPrukazField
            End Get
            Set
                Me.ockovaciPrukazField = value
                Me.RaisePropertyChanged("OckovaciPrukaz")
            End Set
        End Property
        
        ''' <summary>
        ''' CP, ZP, Telefon and Email are plain strings with no format checks. A Nothing value omits
        ''' the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CP() As String
            Get
                Return Me.cPField
            End Get
            Set
                Me.cPField = value
                Me.RaisePropertyChanged("CP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ZP() As String
            Get
                Return Me.zPField
            End Get
            Set
                Me.zPField = value
                Me.RaisePropertyChanged("ZP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Pohlavi() As pohlavi
            Get
                Return Me.pohlaviField
            End Get
            Set
                Me.pohlaviField = value
                Me.RaisePropertyChanged("Pohlavi")
            End Set
        End Property
        
        ''' <summary>
        ''' PohlaviSpecified must be True for Pohlavi to be written. After a read, it tells whether
        ''' the XML actually contained the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PohlaviSpecified() As Boolean
            Get
                Return Me.pohlaviFieldSpecified
            End Get
            Set
                Me.pohlaviFieldSpecified = value
                Me.RaisePropertyChanged("PohlaviSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' This class derives from Object, so it declares its own event and helper like the other
        ''' root classes in this namespace.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(totoznost_type))>  _
    Partial Public Class totoznost_simple_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This identity class belongs to the second XML namespace. XmlInclude lets a
        ''' totoznost_type instance stand where this type is declared, and totoznost_type adds
        ''' document fields on top of Jmeno, DatumNarozeni and Adresa.
        ''' </summary>
        Private jmenoField As jmeno_osoby_type
        
        Private datumNarozeniField As Date
        
        ''' <summary>
        ''' Birth date is optional. It is written as a date-only value, and only while this flag is
        ''' True.
        ''' </summary>
        Private datumNarozeniFieldSpecified As Boolean
        
        Private adresaField As adresa_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jmeno() As jmeno_osoby_type
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumNarozeni() As Date
            Get
                Return Me.datumNarozeniField
            End Get
            Set
                Me.datumNarozeniField = value
                Me.RaisePropertyChanged("DatumNarozeni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumNarozeniSpecified() As Boolean
            Get
                Return Me.datumNarozeniFieldSpecified
            End Get
            Set
                Me.datumNarozeniFieldSpecified = value
                Me.RaisePropertyChanged("DatumNarozeniSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Adresa is a nested object. When it is Nothing, no Adresa element is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        ''' <summary>
        ''' totoznost_type inherits this event and helper, so its three extra properties notify
        ''' through the same PropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Partial Public Class totoznost_type
        Inherits totoznost_simple_type
        
        ''' <summary>
        ''' XmlSerializer writes the inherited Jmeno, DatumNarozeni and Adresa before these members.
        ''' Order 0–2 here restarts the numbering within this subclass.
        ''' </summary>
        Private druhDokladuField As String
        
        Private cisloDokladuField As String
        
        ''' <summary>
        ''' ROB is an enum value type, so it gets a presence flag. Without ROBSpecified set to True,
        ''' the element is never emitted.
        ''' </summary>
        Private rOBField As rob_ztotozneni
        
        Private rOBFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DruhDokladu() As String
            Get
                Return Me.druhDokladuField
            End Get
            Set
                Me.druhDokladuField = value
                Me.RaisePropertyChanged("DruhDokladu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloDokladu() As String
            Get
                Return Me.cisloDokladuField
            End Get
            Set
                Me.cisloDokladuField = value
                Me.RaisePropertyChanged("CisloDokladu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ROB() As rob_ztotozneni
            Get
                Return Me.rOBField
            End Get
            Set
                Me.rOBField = value
                Me.RaisePropertyChanged("ROB")
            End Set
        End Property
        
        ''' <summary>
        ''' After deserializing, ROBSpecified is True only if a ROB element was present. The
        ''' property otherwise holds the enum's zero member, which callers should not take as a real
        ''' value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ROBSpecified() As Boolean
            Get
                Return Me.rOBFieldSpecified
            End Get
            Set
                Me.rOBFieldSpecified = value
                Me.RaisePropertyChanged("ROBSpecified")
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Partial Public Class nacteni_ockujici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The Uzivatel and PZS nested elements are qualified with the second XML namespace. The
        ''' remaining elements of this class stay in the class's own namespace, so each element's
        ''' namespace must match the incoming XML for it to be read.
        ''' </summary>
        Private uzivatelField As identifikovana_osoba_type
        
        Private oddeleniField As String
        
        Private iCZField As String
        
        ''' <summary>
        ''' ICZ and ICP are kept as raw strings, with no format or length rule applied here.
        ''' </summary>
        Private iCPField As String
        
        Private pZSField As identifikovany_poskytovatel_type
        
        Private telefonField As String
        
        Private emailField As String
        
        Private odbornostField As String
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Uzivatel() As identifikovana_osoba_type
            Get
                Return Me.uzivatelField
            End Get
            Set
                Me.uzivatelField = value
                Me.RaisePropertyChanged("Uzivatel")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Oddeleni() As String
            Get
                Return Me.oddeleniField
            End Get
            Set
                Me.oddeleniField = value
                Me.RaisePropertyChanged("Oddeleni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ICZ() As String
            Get
                Return Me.iCZField
            End Get
            Set
                Me.iCZField = value
                Me.RaisePropertyChanged("ICZ")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ICP() As String
            Get
                Return Me.iCPField
            End Get
            Set
                Me.iCPField = value
                Me.RaisePropertyChanged("ICP")
            End Set
        End Property
        
        ''' <summary>
        ''' This Namespace override has the same effect as on Uzivatel. An element arriving in the
        ''' class's own namespace instead would be skipped and PZS left as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=4)>  _
        Public Property PZS() As identifikovany_poskytovatel_type
            Get
                Return Me.pZSField
            End Get
            Set
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Odbornost() As String
            Get
                Return Me.odbornostField
            End Get
            Set
                Me.odbornostField = value
                Me.RaisePropertyChanged("Odbornost")
            End Set
        End Property
        
        ''' <summary>
        ''' This class, like the other root classes, defines its own event. Its setters notify only
        ''' this instance's listeners, not those of the record that holds it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
