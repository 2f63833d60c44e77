' Defines the message data types in the XML namespace urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1
' so that System.Xml.Serialization.XmlSerializer can read and write them. Each class keeps one
' private field per element, and each property setter stores the value and then raises
' PropertyChanged with the property name. Optional value-type elements come in pairs: the value
' property plus an ignored XxxSpecified Boolean, which decides whether the element is written and
' is set on reading. The Order numbers fix the element sequence. PracovniNeschopnostAbstractType
' is the shared base whose two XmlInclude'd subclasses the serializer may emit in its place.
Namespace DpnVratPodani

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class LekarType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' All five elements are strings, so there are no Specified flags here; a property left as
    ''' Nothing is simply not written as an element. Because every serialized member in these
    ''' classes carries an Order, any member added later must get one too, or XmlSerializer throws
    ''' when it builds the type.
    ''' </summary>
    Private nazevPzsField As String
    
    Private icoPzsField As String
    
    Private iczPzsField As String
    
    Private icpeField As String
    
    Private jmenoLekareField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property NazevPzs() As String
        Get
            Return Me.nazevPzsField
        End Get
        Set
            Me.nazevPzsField = value
            ' The event is raised on every assignment, even when the new value equals the old one,
            ' so listeners must tolerate repeated notifications.
            Me.RaisePropertyChanged("NazevPzs")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property IcoPzs() As String
        Get
            Return Me.icoPzsField
        End Get
        Set
            Me.icoPzsField = value
            Me.RaisePropertyChanged("IcoPzs")
        End Set
    End Property
    
    '''<remarks/>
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Icpe() As String
        Get
            Return Me.icpeField
        End Get
        Set
            Me.icpeField = value
            Me.RaisePropertyChanged("Icpe")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property JmenoLekare() As String
        Get
            Return Me.jmenoLekareField
        End Get
        Set
            Me.jmenoLekareField = value
            Me.RaisePropertyChanged("JmenoLekare")
        End Set
    End Property
    
    ''' <summary>
    ''' Visual Basic backs this event with the hidden field PropertyChangedEvent, which
    ''' RaisePropertyChanged reads directly.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Shared by every setter in the class; the string passed must match the property name exactly,
    ''' because bindings compare it textually.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' Copying the delegate to a local first means a handler detached on another thread between
        ' the test and the call cannot leave a Nothing to invoke.
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        ' With no subscribers the delegate is Nothing and the notification is skipped silently.
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class PredaniDoPeceType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private predaniDoPeceField As PriznakType
    
    ''' <summary>
    ''' DatumZmeny is a Date, which can never be Nothing, so datumZmenyFieldSpecified alone records
    ''' whether the element exists in the XML.
    ''' </summary>
    Private datumZmenyField As Date
    
    ''' <summary>
    ''' Defaults to False, so a freshly built object omits DatumZmeny on output even if a date has
    ''' been assigned.
    ''' </summary>
    Private datumZmenyFieldSpecified As Boolean
    
    '''<remarks/>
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumZmeny() As Date
        Get
            Return Me.datumZmenyField
        End Get
        Set
            ' Serialized as xs:date, so only the date part survives; a time of day set here is
            ' lost on a round trip.
            Me.datumZmenyField = value
            Me.RaisePropertyChanged("DatumZmeny")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumZmenySpecified() As Boolean
        Get
            Return Me.datumZmenyFieldSpecified
        End Get
        Set
            ' Setting DatumZmeny does not touch this flag; a caller must set it to True as well,
            ' or the date is dropped. On reading, XmlSerializer sets it to True when the element
            ' was present.
            Me.datumZmenyFieldSpecified = value
            Me.RaisePropertyChanged("DatumZmenySpecified")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class PoruseniLecebnehoRezimuType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private poruseniLecebnehoRezimuField As PriznakType
    
    ''' <summary>
    ''' PoruseniLecebnehoRezimu has no Specified companion, unlike the PriznakType members of
    ''' UpresneniNeschopnostiType, so it cannot be switched off through a flag; only
    ''' PoznamkaPoruseniRezimu can be left out, by staying Nothing.
    ''' </summary>
    Private poznamkaPoruseniRezimuField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PoruseniLecebnehoRezimu() As PriznakType
        Get
            Return Me.poruseniLecebnehoRezimuField
        End Get
        Set
            Me.poruseniLecebnehoRezimuField = value
            Me.RaisePropertyChanged("PoruseniLecebnehoRezimu")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property PoznamkaPoruseniRezimu() As String
        Get
            Return Me.poznamkaPoruseniRezimuField
        End Get
        Set
            Me.poznamkaPoruseniRezimuField = value
            Me.RaisePropertyChanged("PoznamkaPoruseniRezimu")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class ZmenaDiagnozyType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Required date with no Specified flag, so it is always written. An unset value is Date's
    ''' default and serializes as 0001-01-01 rather than being omitted.
    ''' </summary>
    Private datumZmenyField As Date
    
    Private kodDiagnozyField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumZmeny() As Date
        Get
            Return Me.datumZmenyField
        End Get
        Set
            Me.datumZmenyField = value
            Me.RaisePropertyChanged("DatumZmeny")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property KodDiagnozy() As String
        Get
            Return Me.kodDiagnozyField
        End Get
        Set
            ' KodDiagnozy is written after DatumZmeny because of Order 1, regardless of the order
            ' in which the properties are assigned.
            Me.kodDiagnozyField = value
            Me.RaisePropertyChanged("KodDiagnozy")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class PracovniNeschopnostTrvaniType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Both dates are written unconditionally in Order 0 then 1; if either is never assigned, the
    ''' output carries 0001-01-01 for it.
    ''' </summary>
    Private datumVystaveniField As Date
    
    Private datumVystaveniKeDniField As Date
    
    ''' <summary>
    ''' Nested object; when it is Nothing, the LekarPotvrdil element is omitted altogether.
    ''' </summary>
    Private lekarPotvrdilField As LekarType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVystaveni() As Date
        Get
            Return Me.datumVystaveniField
        End Get
        Set
            Me.datumVystaveniField = value
            Me.RaisePropertyChanged("DatumVystaveni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumVystaveniKeDni() As Date
        Get
            Return Me.datumVystaveniKeDniField
        End Get
        Set
            Me.datumVystaveniKeDniField = value
            Me.RaisePropertyChanged("DatumVystaveniKeDni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property LekarPotvrdil() As LekarType
        Get
            Return Me.lekarPotvrdilField
        End Get
        Set
            ' Only the reference is stored. Later edits to the LekarType object raise
            ' PropertyChanged on that object, not on this one, so a listener here sees only a swap
            ' of the whole instance.
            Me.lekarPotvrdilField = value
            Me.RaisePropertyChanged("LekarPotvrdil")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class VychazkyType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The start date is always written, while the end date below is optional through
    ''' datumVychazkyDoFieldSpecified.
    ''' </summary>
    Private datumVychazkyOdField As Date
    
    Private datumVychazkyDoField As Date
    
    ''' <summary>
    ''' Must be set to True alongside DatumVychazkyDo for an end date to appear; on reading it is
    ''' True only when the element was present.
    ''' </summary>
    Private datumVychazkyDoFieldSpecified As Boolean
    
    ''' <summary>
    ''' XmlElementAttribute with the name "IntervalVychazek" on an array makes each item a repeated
    ''' sibling element with no wrapper element. Both Nothing and an empty array produce no
    ''' IntervalVychazek elements.
    ''' </summary>
    Private intervalVychazekField() As IntervalVychazekType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVychazkyOd() As Date
        Get
            Return Me.datumVychazkyOdField
        End Get
        Set
            Me.datumVychazkyOdField = value
            Me.RaisePropertyChanged("DatumVychazkyOd")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumVychazkyDo() As Date
        Get
            Return Me.datumVychazkyDoField
        End Get
        Set
            Me.datumVychazkyDoField = value
            Me.RaisePropertyChanged("DatumVychazkyDo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumVychazkyDoSpecified() As Boolean
        Get
            Return Me.datumVychazkyDoFieldSpecified
        End Get
        Set
            Me.datumVychazkyDoFieldSpecified = value
            Me.RaisePropertyChanged("DatumVychazkyDoSpecified")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IntervalVychazek", Order:=2)>  _
    Public Property IntervalVychazek() As IntervalVychazekType()
        Get
            Return Me.intervalVychazekField
        End Get
        Set
            ' Notifies only when the whole array is replaced; assigning into an existing slot of
            ' the array raises nothing.
            Me.intervalVychazekField = value
            Me.RaisePropertyChanged("IntervalVychazek")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public Class UpresneniNeschopnostiType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' KodDruhuNemoci is the one element here without a Specified flag, so it is always emitted in
    ''' Order 0; each of the three PriznakType members after it is optional.
    ''' </summary>
    Private kodDruhuNemociField As KodDruhuNemociType
    
    Private pracovniUrazField As PriznakType
    
    ''' <summary>
    ''' Default False leaves PracovniUraz out of the output until the caller sets it to True.
    ''' </summary>
    Private pracovniUrazFieldSpecified As Boolean
    
    Private urazJinaOsobaField As PriznakType
    
    ''' <summary>
    ''' Same pattern for UrazJinaOsoba: the value property alone does not cause the element to be
    ''' written.
    ''' </summary>
    Private urazJinaOsobaFieldSpecified As Boolean
    
    Private alkoholOmamneLatkyField As PriznakType
    
    ''' <summary>
    ''' Same pattern for AlkoholOmamneLatky. The three flags are independent, so any subset of the
    ''' three elements can appear, always in Order 1, 2, 3 relative to each other.
    ''' </summary>
    Private alkoholOmamneLatkyFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property KodDruhuNemoci() As KodDruhuNemociType
        Get
            Return Me.kodDruhuNemociField
        End Get
        Set
            Me.kodDruhuNemociField = value
            Me.RaisePropertyChanged("KodDruhuNemoci")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property PracovniUraz() As PriznakType
        Get
            Return Me.pracovniUrazField
        End Get
        Set
            Me.pracovniUrazField = value
            Me.RaisePropertyChanged("PracovniUraz")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PracovniUrazSpecified() As Boolean
        Get
            Return Me.pracovniUrazFieldSpecified
        End Get
        Set
            ' Raising the event for the Specified flag lets a bound view enable or disable the
            ' matching value when the flag changes.
            Me.pracovniUrazFieldSpecified = value
            Me.RaisePropertyChanged("PracovniUrazSpecified")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property UrazJinaOsoba() As PriznakType
        Get
            Return Me.urazJinaOsobaField
        End Get
        Set
            Me.urazJinaOsobaField = value
            Me.RaisePropertyChanged("UrazJinaOsoba")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property UrazJinaOsobaSpecified() As Boolean
        Get
            Return Me.urazJinaOsobaFieldSpecified
        End Get
        Set
            Me.urazJinaOsobaFieldSpecified = value
            Me.RaisePropertyChanged("UrazJinaOsobaSpecified")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property AlkoholOmamneLatky() As PriznakType
        Get
            Return Me.alkoholOmamneLatkyField
        End Get
        Set
            Me.alkoholOmamneLatkyField = value
            Me.RaisePropertyChanged("AlkoholOmamneLatky")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AlkoholOmamneLatkySpecified() As Boolean
        Get
            Return Me.alkoholOmamneLatkyFieldSpecified
        End Get
        Set
            Me.alkoholOmamneLatkyFieldSpecified = value
            Me.RaisePropertyChanged("AlkoholOmamneLatkySpecified")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PracovniNeschopnostUkonceniType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PracovniNeschopnostZacatekType)),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Partial Public MustInherit Class PracovniNeschopnostAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Elements shared by both XmlInclude'd subclasses. XmlSerializer writes these base members
    ''' before any the subclass adds.
    ''' </summary>
    Private datumVystaveniField As Date
    
    ''' <summary>
    ''' Written as xs:date with Order 1, directly after DatumVystaveni; like the other required
    ''' dates, it appears as 0001-01-01 if left unset.
    ''' </summary>
    Private datumNeschopenOdField As Date
    
    Private kodDiagnozyField As String
    
    ''' <summary>
    ''' Reference type: when Nothing, the LekarVystavil element is skipped, even though the dates
    ''' around it are always written.
    ''' </summary>
    Private lekarVystavilField As LekarType
    
    ''' <summary>
    ''' Holds its own optional flags; when this whole object is Nothing, none of its elements
    ''' appear.
    ''' </summary>
    Private upresneniNeschopnostiField As UpresneniNeschopnostiType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVystaveni() As Date
        Get
            Return Me.datumVystaveniField
        End Get
        Set
            Me.datumVystaveniField = value
            Me.RaisePropertyChanged("DatumVystaveni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumNeschopenOd() As Date
        Get
            Return Me.datumNeschopenOdField
        End Get
        Set
            Me.datumNeschopenOdField = value
            Me.RaisePropertyChanged("DatumNeschopenOd")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property KodDiagnozy() As String
        Get
            Return Me.kodDiagnozyField
        End Get
        Set
            Me.kodDiagnozyField = value
            Me.RaisePropertyChanged("KodDiagnozy")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property LekarVystavil() As LekarType
        Get
            Return Me.lekarVystavilField
        End Get
        Set
            Me.lekarVystavilField = value
            Me.RaisePropertyChanged("LekarVystavil")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property UpresneniNeschopnosti() As UpresneniNeschopnostiType
        Get
            Return Me.upresneniNeschopnostiField
        End Get
        Set
            Me.upresneniNeschopnostiField = value
            Me.RaisePropertyChanged("UpresneniNeschopnosti")
        End Set
    End Property
    
    ''' <summary>
    ''' Declared here only; subclasses inherit it rather than declaring their own event.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected, so the XmlInclude'd subclasses can call it from their own setters with their own
    ''' property names.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            ' The sender passed is Me, so for a subclass instance listeners receive the derived
            ' object, not a base-typed view of it.
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

End Namespace
