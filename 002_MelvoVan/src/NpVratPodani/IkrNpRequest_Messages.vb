' Holds XmlSerializer-mapped data classes for message parts: a change of hospitalization,
' take-over and hand-over of care, a previous decision, a care provider, the end of a
' hospitalization, an incurable condition, and an abstract base for submissions. Each class keeps
' its values in private fields and exposes them through properties whose setters store the value
' and then raise PropertyChanged with the property name, so bound views see every assignment.
' XmlElement Order numbers fix the sequence of child elements, and DataType date writes only the
' day part of a Date. Optional Date and flag elements are paired with an XmlIgnore'd Specified
' Boolean that the caller must set alongside the value, because the serializer writes the element
' only while that flag is True.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Diagnostics

Namespace NpVratPodani
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class ZmenaHospitalizaceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Start of the period; it has no Specified partner, so it is always written, and if it was
    ''' never assigned the default Date.MinValue goes into the XML.
    ''' </summary>
    Private hospitalizaceOdField As Date
    
    Private hospitalizaceDoField As Date
    
    ''' <summary>
    ''' Presence flag for HospitalizaceDo: XmlSerializer pairs a Boolean named after a member plus
    ''' Specified with that member, omitting the element while the flag is False and setting it True
    ''' when the element is read.
    ''' </summary>
    Private hospitalizaceDoFieldSpecified As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property HospitalizaceOd() As Date
        Get
            Return Me.hospitalizaceOdField
        End Get
        Set
            ' The value is stored before the event is raised, so a handler that reads the property
            ' already sees the new value; the event fires even when the value is unchanged.
            Me.hospitalizaceOdField = value
            Me.RaisePropertyChanged("HospitalizaceOd")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property HospitalizaceDo() As Date
        Get
            Return Me.hospitalizaceDoField
        End Get
        Set
            ' Assigning an end date leaves HospitalizaceDoSpecified untouched; setting only this
            ' and serializing yields XML with just HospitalizaceOd, and reading that back gives
            ' Date.MinValue here with the flag False.
            Me.hospitalizaceDoField = value
            Me.RaisePropertyChanged("HospitalizaceDo")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; it only decides whether HospitalizaceDo is
    ''' emitted.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HospitalizaceDoSpecified() As Boolean
        Get
            Return Me.hospitalizaceDoFieldSpecified
        End Get
        Set
            Me.hospitalizaceDoFieldSpecified = value
            Me.RaisePropertyChanged("HospitalizaceDoSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' Raised synchronously from every property setter, on the thread that performs the assignment.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' RaiseEvent with no subscribers does nothing in Visual Basic, so no null check is needed; the
    ''' name passed must match the property name exactly for data binding to refresh the right
    ''' value.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class PrevzetiDoPeceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Care take-over indicator at Order 0; it has no Specified partner, so its presence is not
    ''' governed by a flag in this class.
    ''' </summary>
    Private prevzetiDoPeceField As PriznakType
    
    Private datumZmenyField As Date
    
    ''' <summary>
    ''' Governs only DatumZmeny; the other two members of this class have no such flag.
    ''' </summary>
    Private datumZmenyFieldSpecified As Boolean
    
    ''' <summary>
    ''' Handing-over physician, written last because of Order 2; changing the Order numbers changes
    ''' the element sequence in the produced XML.
    ''' </summary>
    Private lekarPredalField As LekarType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PrevzetiDoPece() As PriznakType
        Get
            Return Me.prevzetiDoPeceField
        End Get
        Set
            Me.prevzetiDoPeceField = value
            Me.RaisePropertyChanged("PrevzetiDoPece")
        End Set
    End Property
    
    ''' <summary>
    ''' DataType date writes only the calendar day, so a value carrying a time such as 14:30 loses
    ''' the time when written, and reading it back gives midnight of that day.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumZmeny() As Date
        Get
            Return Me.datumZmenyField
        End Get
        Set
            Me.datumZmenyField = value
            Me.RaisePropertyChanged("DatumZmeny")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumZmenySpecified() As Boolean
        Get
            Return Me.datumZmenyFieldSpecified
        End Get
        Set
            ' The caller must set this True after assigning DatumZmeny, or the date is left out of
            ' the XML without any error.
            Me.datumZmenyFieldSpecified = value
            Me.RaisePropertyChanged("DatumZmenySpecified")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property LekarPredal() As LekarType
        Get
            Return Me.lekarPredalField
        End Get
        Set
            Me.lekarPredalField = value
            Me.RaisePropertyChanged("LekarPredal")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class PredaniDoPeceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same shape as PrevzetiDoPeceType without the physician, so it serializes to at most two
    ''' child elements, Order 0 and 1.
    ''' </summary>
    Private predaniDoPeceField As PriznakType
    
    Private datumZmenyField As Date
    
    ''' <summary>
    ''' DatumZmeny is emitted only while this is True, and deserialization sets it True when the
    ''' element is present.
    ''' </summary>
    Private datumZmenyFieldSpecified As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PredaniDoPece() As PriznakType
        Get
            Return Me.predaniDoPeceField
        End Get
        Set
            Me.predaniDoPeceField = value
            Me.RaisePropertyChanged("PredaniDoPece")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumZmeny() As Date
        Get
            Return Me.datumZmenyField
        End Get
        Set
            Me.datumZmenyField = value
            Me.RaisePropertyChanged("DatumZmeny")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumZmenySpecified() As Boolean
        Get
            Return Me.datumZmenyFieldSpecified
        End Get
        Set
            Me.datumZmenyFieldSpecified = value
            Me.RaisePropertyChanged("DatumZmenySpecified")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
Partial Public Class PredchoziRozhodnutiType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Declared in the IkreNpMessages namespace, unlike the three classes above in IkrMessageTypes,
    ''' so its child elements are qualified with a different XML namespace; moving a class between
    ''' the two changes the XML it reads and writes.
    ''' </summary>
    Private cisloRozhodnutiField As String
    
    ''' <summary>
    ''' DatumOd has no Specified partner and is always written, while KontrolaDatum at Order 2 is
    ''' optional through KontrolaDatumSpecified.
    ''' </summary>
    Private datumOdField As Date
    
    Private kontrolaDatumField As Date
    
    Private kontrolaDatumFieldSpecified As Boolean
    
    ''' <summary>
    ''' Holds a PzsType object; when it is Nothing the KontrolaLekar element is left out, since
    ''' XmlSerializer skips null reference members not marked nullable.
    ''' </summary>
    Private kontrolaLekarField As PzsType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumOd() As Date
        Get
            Return Me.datumOdField
        End Get
        Set
            Me.datumOdField = value
            Me.RaisePropertyChanged("DatumOd")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
    Public Property KontrolaDatum() As Date
        Get
            Return Me.kontrolaDatumField
        End Get
        Set
            Me.kontrolaDatumField = value
            Me.RaisePropertyChanged("KontrolaDatum")
        End Set
    End Property
    
    ''' <summary>
    ''' Leaving this False drops KontrolaDatum even if a date was assigned, and the following
    ''' KontrolaLekar element is then written directly after DatumOd.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property KontrolaDatumSpecified() As Boolean
        Get
            Return Me.kontrolaDatumFieldSpecified
        End Get
        Set
            Me.kontrolaDatumFieldSpecified = value
            Me.RaisePropertyChanged("KontrolaDatumSpecified")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property KontrolaLekar() As PzsType
        Get
            Return Me.kontrolaLekarField
        End Get
        Set
            Me.kontrolaLekarField = value
            Me.RaisePropertyChanged("KontrolaLekar")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
Partial Public Class PzsType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Three string elements in Order 0 to 2; each one that is Nothing is omitted from the output
    ''' rather than written empty.
    ''' </summary>
    Private nazevPzsField As String
    
    Private sidloPzsField As String
    
    ''' <summary>
    ''' Kept as a String, so any leading zeros or formatting pass through unchanged instead of being
    ''' parsed as a number.
    ''' </summary>
    Private iczPzsField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property NazevPzs() As String
        Get
            Return Me.nazevPzsField
        End Get
        Set
            Me.nazevPzsField = value
            Me.RaisePropertyChanged("NazevPzs")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property SidloPzs() As String
        Get
            Return Me.sidloPzsField
        End Get
        Set
            Me.sidloPzsField = value
            Me.RaisePropertyChanged("SidloPzs")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property IczPzs() As String
        Get
            Return Me.iczPzsField
        End Get
        Set
            Me.iczPzsField = value
            Me.RaisePropertyChanged("IczPzs")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
Partial Public Class UkonceniHospitalizaceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Nested HospitalizaceType object written as element 0; it is omitted when Nothing.
    ''' </summary>
    Private trvaniHospitalizaceField As HospitalizaceType
    
    Private kodDiagnozyField As String
    
    ''' <summary>
    ''' Unlike KontrolaDatum in PredchoziRozhodnutiType and InkurabilniStavType, this one has no
    ''' Specified partner, so it is always written and an unassigned value serializes as
    ''' Date.MinValue.
    ''' </summary>
    Private kontrolaDatumField As Date
    
    ''' <summary>
    ''' PzsType reference at Order 3; when Nothing the element is omitted.
    ''' </summary>
    Private kontrolaLekarField As PzsType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property TrvaniHospitalizace() As HospitalizaceType
        Get
            Return Me.trvaniHospitalizaceField
        End Get
        Set
            Me.trvaniHospitalizaceField = value
            Me.RaisePropertyChanged("TrvaniHospitalizace")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property KodDiagnozy() As String
        Get
            Return Me.kodDiagnozyField
        End Get
        Set
            Me.kodDiagnozyField = value
            Me.RaisePropertyChanged("KodDiagnozy")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
    Public Property KontrolaDatum() As Date
        Get
            Return Me.kontrolaDatumField
        End Get
        Set
            Me.kontrolaDatumField = value
            Me.RaisePropertyChanged("KontrolaDatum")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property KontrolaLekar() As PzsType
        Get
            Return Me.kontrolaLekarField
        End Get
        Set
            Me.kontrolaLekarField = value
            Me.RaisePropertyChanged("KontrolaLekar")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
Partial Public Class InkurabilniStavType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same control date and provider pair as PredchoziRozhodnutiType, but led by a diagnosis code
    ''' and a start date instead of a decision number.
    ''' </summary>
    Private kodDiagnozyField As String
    
    Private datumOdField As Date
    
    Private kontrolaDatumField As Date
    
    ''' <summary>
    ''' Controls only KontrolaDatum; DatumOd at Order 1 has no flag and is always written.
    ''' </summary>
    Private kontrolaDatumFieldSpecified As Boolean
    
    Private kontrolaLekarField As PzsType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property KodDiagnozy() As String
        Get
            Return Me.kodDiagnozyField
        End Get
        Set
            Me.kodDiagnozyField = value
            Me.RaisePropertyChanged("KodDiagnozy")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumOd() As Date
        Get
            Return Me.datumOdField
        End Get
        Set
            Me.datumOdField = value
            Me.RaisePropertyChanged("DatumOd")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
    Public Property KontrolaDatum() As Date
        Get
            Return Me.kontrolaDatumField
        End Get
        Set
            Me.kontrolaDatumField = value
            Me.RaisePropertyChanged("KontrolaDatum")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property KontrolaDatumSpecified() As Boolean
        Get
            Return Me.kontrolaDatumFieldSpecified
        End Get
        Set
            Me.kontrolaDatumFieldSpecified = value
            Me.RaisePropertyChanged("KontrolaDatumSpecified")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property KontrolaLekar() As PzsType
        Get
            Return Me.kontrolaLekarField
        End Get
        Set
            Me.kontrolaLekarField = value
            Me.RaisePropertyChanged("KontrolaLekar")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniHolNpType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPhdzdType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPtNpType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpop1Type)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpop2Type)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPdpType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpdp2Type)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpdp1Type))>
Partial Public MustInherit Class PodaniAbstractNpType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' MustInherit base: the serializer can only create one of the XmlInclude-listed subclasses,
    ''' chosen from the xsi:type attribute on the element, and serializing an instance of an
    ''' unlisted subclass through this base type throws InvalidOperationException.
    ''' </summary>
    Private cisloRozhodnutiField As String

    ''' <summary>
    ''' Issue date, written with only its day part; it has no Specified partner, so it is always
    ''' present in the output.
    ''' </summary>
    Private datumVystaveniField As Date

    Private kodOsszField As String

    Private lekarVystavilField As LekarType

    Private opravnePodaniField As PriznakType

    ''' <summary>
    ''' Presence flag for OpravnePodani; while False that element is skipped no matter what value
    ''' the field holds.
    ''' </summary>
    Private opravnePodaniFieldSpecified As Boolean

    ''' <summary>
    ''' Base members take Order 0 to 4 and are written before any elements a subclass declares,
    ''' since XmlSerializer emits base-class members first.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set(ByVal value As String)
            Me.cisloRozhodnutiField = value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
    Public Property DatumVystaveni() As Date
        Get
            Return Me.datumVystaveniField
        End Get
        Set(ByVal value As Date)
            Me.datumVystaveniField = value
            Me.RaisePropertyChanged("DatumVystaveni")
        End Set
    End Property

    ''' <summary>
    ''' Office code kept as a String at Order 2; it is omitted when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
    Public Property KodOssz() As String
        Get
            Return Me.kodOsszField
        End Get
        Set(ByVal value As String)
            Me.kodOsszField = value
            Me.RaisePropertyChanged("KodOssz")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
    Public Property LekarVystavil() As LekarType
        Get
            Return Me.lekarVystavilField
        End Get
        Set(ByVal value As LekarType)
            Me.lekarVystavilField = value
            Me.RaisePropertyChanged("LekarVystavil")
        End Set
    End Property

    ''' <summary>
    ''' Emitted only when OpravnePodaniSpecified is True, so callers that mark a submission this way
    ''' must set both properties.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
    Public Property OpravnePodani() As PriznakType
        Get
            Return Me.opravnePodaniField
        End Get
        Set(ByVal value As PriznakType)
            Me.opravnePodaniField = value
            Me.RaisePropertyChanged("OpravnePodani")
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property OpravnePodaniSpecified() As Boolean
        Get
            Return Me.opravnePodaniFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.opravnePodaniFieldSpecified = value
            Me.RaisePropertyChanged("OpravnePodaniSpecified")
        End Set
    End Property

    ''' <summary>
    ''' Subclasses share this single event, so a listener attached through the interface hears
    ''' changes to base and subclass properties alike.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected so subclasses can raise change notifications for their own properties through the
    ''' same event.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
