' Classes in this file carry data that XmlSerializer maps to and from XML elements in two schema
' namespaces: LekarType and PredaniDoPeceType belong to IkrMessageTypes, and the other six belong
' to IkreNpMessages. Each property setter stores its value and then raises PropertyChanged with
' the property's name, so any bound view sees every assignment. The Order values fix the sequence
' of child elements. DataType date writes a date with no time part. Each XxxSpecified flag decides
' whether its optional date is written at all. Some classes hold others by reference:
' PredchoziRozhodnutiType, UkonceniHospitalizaceType and InkurabilniStavType each hold a PzsType,
' and UkonceniHospitalizaceType also holds a HospitalizaceType.
Imports System.CodeDom.Compiler
Imports System.Xml.Serialization

Namespace NpPripravPodani

''' <summary>
''' The XmlType namespace places this type's elements in IkrMessageTypes rather than IkreNpMessages,
''' so a reader expecting the other namespace will not match them. DebuggerStepThrough makes the
''' debugger step over these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class LekarType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Each string field starts as Nothing, and XmlSerializer leaves a Nothing string out of the
    ''' output instead of writing an empty element.
    ''' </summary>
    Private nazevPzsField As String

    Private icoPzsField As String

    Private iczPzsField As String

    Private icpeField As String

    Private jmenoLekareField As String

    ''' <summary>
    ''' Order runs 0 to 4 over the five properties, so the elements are written as NazevPzs, IcoPzs,
    ''' IczPzs, Icpe and JmenoLekare. Once one member of a class uses Order, XmlSerializer expects
    ''' every serialized member of that class to use it, so a new property needs the next number.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property NazevPzs() As String
        Get
            Return Me.nazevPzsField
        End Get
        Set(value As String)
            Me.nazevPzsField = value
            Me.RaisePropertyChanged("NazevPzs")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property IcoPzs() As String
        Get
            Return Me.icoPzsField
        End Get
        Set(value As String)
            Me.icoPzsField = value
            Me.RaisePropertyChanged("IcoPzs")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property IczPzs() As String
        Get
            Return Me.iczPzsField
        End Get
        Set(value As String)
            Me.iczPzsField = value
            Me.RaisePropertyChanged("IczPzs")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set(value As String)
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
    Public Property JmenoLekare() As String
        Get
            Return Me.jmenoLekareField
        End Get
        Set(value As String)
            Me.jmenoLekareField = value
            Me.RaisePropertyChanged("JmenoLekare")
        End Set
    End Property

    ''' <summary>
    ''' With no subscribers, RaiseEvent does nothing, so setters may run before anything binds to
    ''' the object.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter calls this, even when the new value equals the old one. The name passed must
    ''' match the property's own name for a binding to refresh the right property.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Lives in the IkrMessageTypes namespace, like LekarType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
Public Class PredaniDoPeceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private predaniDoPeceField As PriznakType

    ''' <summary>
    ''' Date is a value type, so this field holds Date.MinValue until it is set. Whether it is
    ''' written depends on datumZmenyFieldSpecified.
    ''' </summary>
    Private datumZmenyField As Date

    Private datumZmenyFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property PredaniDoPece() As PriznakType
        Get
            Return Me.predaniDoPeceField
        End Get
        Set(value As PriznakType)
            Me.predaniDoPeceField = value
            Me.RaisePropertyChanged("PredaniDoPece")
        End Set
    End Property

    ''' <summary>
    ''' DataType date writes only the calendar part, for example yyyy-MM-dd, and drops any time of
    ''' day held in the value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
    Public Property DatumZmeny() As Date
        Get
            Return Me.datumZmenyField
        End Get
        Set(value As Date)
            Me.datumZmenyField = value
            Me.RaisePropertyChanged("DatumZmeny")
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer reads this flag to decide whether DatumZmeny is written, and it sets the flag
    ''' to True when the element is read. A caller that sets DatumZmeny but leaves this False
    ''' produces XML with no DatumZmeny element. XmlIgnore keeps the flag itself out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DatumZmenySpecified() As Boolean
        Get
            Return Me.datumZmenyFieldSpecified
        End Get
        Set(value As Boolean)
            Me.datumZmenyFieldSpecified = value
            Me.RaisePropertyChanged("DatumZmenySpecified")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Models a choice: exactly one of three element names carries a single PriznakType value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>
Public Class UdajeOsetrovaniPeceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private itemField As PriznakType

    ''' <summary>
    ''' Holds which of the three element names Item is written under. XmlSerializer fills it in from
    ''' the element name it meets when reading.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType1

    ''' <summary>
    ''' The three XmlElement attributes share Order 0 and type PriznakType, so the type alone cannot
    ''' tell them apart. XmlChoiceIdentifier points the serializer at ItemElementName, whose
    ''' ItemChoiceType1 value picks the name. For example, a value meaning Onemocnela makes Item be
    ''' written as an Onemocnela element. The enum's members must match these three names.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NarizenaKarantena", GetType(PriznakType), Order:=0),
     System.Xml.Serialization.XmlElementAttribute("NemuzePecovatODite", GetType(PriznakType), Order:=0),
     System.Xml.Serialization.XmlElementAttribute("Onemocnela", GetType(PriznakType), Order:=0),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
    Public Property Item() As PriznakType
        Get
            Return Me.itemField
        End Get
        Set(value As PriznakType)
            Me.itemField = value
            Me.RaisePropertyChanged("Item")
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this member out of the XML as an element of its own; it serves only as the
    ''' choice selector for Item. Set it together with Item, or Item is written under whatever name
    ''' the current enum value selects.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1),
     System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ItemElementName() As ItemChoiceType1
        Get
            Return Me.itemElementNameField
        End Get
        Set(value As ItemChoiceType1)
            Me.itemElementNameField = value
            Me.RaisePropertyChanged("ItemElementName")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Elements are written as CisloRozhodnuti, DatumOd, an optional KontrolaDatum, then KontrolaLekar.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>
Public Class PredchoziRozhodnutiType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private cisloRozhodnutiField As String

    ''' <summary>
    ''' DatumOd has no Specified flag, so it is always written. An unset value goes out as the
    ''' Date.MinValue date, 0001-01-01.
    ''' </summary>
    Private datumOdField As Date

    Private kontrolaDatumField As Date

    ''' <summary>
    ''' Controls whether KontrolaDatum appears in the output. It starts False, so the date is
    ''' omitted until the caller, or the deserializer, sets it.
    ''' </summary>
    Private kontrolaDatumFieldSpecified As Boolean

    Private kontrolaLekarField As PzsType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set(value As String)
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
    Public Property DatumOd() As Date
        Get
            Return Me.datumOdField
        End Get
        Set(value As Date)
            Me.datumOdField = value
            Me.RaisePropertyChanged("DatumOd")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>
    Public Property KontrolaDatum() As Date
        Get
            Return Me.kontrolaDatumField
        End Get
        Set(value As Date)
            Me.kontrolaDatumField = value
            Me.RaisePropertyChanged("KontrolaDatum")
        End Set
    End Property

    ''' <summary>
    ''' If this is False, the serializer skips KontrolaDatum whatever date it holds. When reading,
    ''' it becomes True only if a KontrolaDatum element is present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property KontrolaDatumSpecified() As Boolean
        Get
            Return Me.kontrolaDatumFieldSpecified
        End Get
        Set(value As Boolean)
            Me.kontrolaDatumFieldSpecified = value
            Me.RaisePropertyChanged("KontrolaDatumSpecified")
        End Set
    End Property

    ''' <summary>
    ''' Refers to a PzsType object, which is written as a nested element with its own child order.
    ''' If this is Nothing, the element is left out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property KontrolaLekar() As PzsType
        Get
            Return Me.kontrolaLekarField
        End Get
        Set(value As PzsType)
            Me.kontrolaLekarField = value
            Me.RaisePropertyChanged("KontrolaLekar")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Serves as the nested element type for the KontrolaLekar properties in the IkreNpMessages classes
''' shown here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>
Public Class PzsType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private nazevPzsField As String

    Private sidloPzsField As String

    Private iczPzsField As String

    ''' <summary>
    ''' Order 0 to 2 gives the child sequence NazevPzs, SidloPzs, IczPzs. All three are strings, and
    ''' any that are Nothing are omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property NazevPzs() As String
        Get
            Return Me.nazevPzsField
        End Get
        Set(value As String)
            Me.nazevPzsField = value
            Me.RaisePropertyChanged("NazevPzs")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property SidloPzs() As String
        Get
            Return Me.sidloPzsField
        End Get
        Set(value As String)
            Me.sidloPzsField = value
            Me.RaisePropertyChanged("SidloPzs")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property IczPzs() As String
        Get
            Return Me.iczPzsField
        End Get
        Set(value As String)
            Me.iczPzsField = value
            Me.RaisePropertyChanged("IczPzs")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' A pair of dates with no Specified flags, so both are always written and an unset date appears as
''' 0001-01-01. Nothing here checks that DatumOd comes before DatumDo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>
Public Class HospitalizaceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private datumOdField As Date

    Private datumDoField As Date

    ''' <summary>
    ''' Both dates use DataType date, so only their day parts reach the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
    Public Property DatumOd() As Date
        Get
            Return Me.datumOdField
        End Get
        Set(value As Date)
            Me.datumOdField = value
            Me.RaisePropertyChanged("DatumOd")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
    Public Property DatumDo() As Date
        Get
            Return Me.datumDoField
        End Get
        Set(value As Date)
            Me.datumDoField = value
            Me.RaisePropertyChanged("DatumDo")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Unlike PredchoziRozhodnutiType and InkurabilniStavType, this class has no KontrolaDatumSpecified
''' flag, so its KontrolaDatum element is always present.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>
Public Class UkonceniHospitalizaceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private trvaniHospitalizaceField As HospitalizaceType

    Private kodDiagnozyField As String

    ''' <summary>
    ''' If the caller never sets this date, it is still written as 0001-01-01, because no flag can
    ''' suppress it.
    ''' </summary>
    Private kontrolaDatumField As Date

    Private kontrolaLekarField As PzsType

    ''' <summary>
    ''' Refers to a HospitalizaceType object, which is written as an element nesting DatumOd and
    ''' DatumDo. If this is Nothing, the whole element is omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property TrvaniHospitalizace() As HospitalizaceType
        Get
            Return Me.trvaniHospitalizaceField
        End Get
        Set(value As HospitalizaceType)
            Me.trvaniHospitalizaceField = value
            Me.RaisePropertyChanged("TrvaniHospitalizace")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
    Public Property KodDiagnozy() As String
        Get
            Return Me.kodDiagnozyField
        End Get
        Set(value As String)
            Me.kodDiagnozyField = value
            Me.RaisePropertyChanged("KodDiagnozy")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>
    Public Property KontrolaDatum() As Date
        Get
            Return Me.kontrolaDatumField
        End Get
        Set(value As Date)
            Me.kontrolaDatumField = value
            Me.RaisePropertyChanged("KontrolaDatum")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property KontrolaLekar() As PzsType
        Get
            Return Me.kontrolaLekarField
        End Get
        Set(value As PzsType)
            Me.kontrolaLekarField = value
            Me.RaisePropertyChanged("KontrolaLekar")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Has the same shape as PredchoziRozhodnutiType, but KodDiagnozy comes first in place of
''' CisloRozhodnuti, and KontrolaDatum is optional through its Specified flag.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>
Public Class InkurabilniStavType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private kodDiagnozyField As String

    Private datumOdField As Date

    ''' <summary>
    ''' Used only when kontrolaDatumFieldSpecified is True. Otherwise its value, even one that was
    ''' set, never reaches the XML.
    ''' </summary>
    Private kontrolaDatumField As Date

    Private kontrolaDatumFieldSpecified As Boolean

    Private kontrolaLekarField As PzsType

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property KodDiagnozy() As String
        Get
            Return Me.kodDiagnozyField
        End Get
        Set(value As String)
            Me.kodDiagnozyField = value
            Me.RaisePropertyChanged("KodDiagnozy")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
    Public Property DatumOd() As Date
        Get
            Return Me.datumOdField
        End Get
        Set(value As Date)
            Me.datumOdField = value
            Me.RaisePropertyChanged("DatumOd")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>
    Public Property KontrolaDatum() As Date
        Get
            Return Me.kontrolaDatumField
        End Get
        Set(value As Date)
            Me.kontrolaDatumField = value
            Me.RaisePropertyChanged("KontrolaDatum")
        End Set
    End Property

    ''' <summary>
    ''' Setting KontrolaDatum does not raise this flag. Callers must set both properties for the
    ''' date to be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property KontrolaDatumSpecified() As Boolean
        Get
            Return Me.kontrolaDatumFieldSpecified
        End Get
        Set(value As Boolean)
            Me.kontrolaDatumFieldSpecified = value
            Me.RaisePropertyChanged("KontrolaDatumSpecified")
        End Set
    End Property

    ''' <summary>
    ''' Order 3 places KontrolaLekar last, after the optional KontrolaDatum, whether or not that
    ''' date is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property KontrolaLekar() As PzsType
        Get
            Return Me.kontrolaLekarField
        End Get
        Set(value As PzsType)
            Me.kontrolaLekarField = value
            Me.RaisePropertyChanged("KontrolaLekar")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Used by all five setters. The property names passed as strings must be kept in step with the
    ''' properties if any are renamed.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

End Namespace
