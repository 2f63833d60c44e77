' Holds the data of several message parts as XML-serializable classes, one class per XML type in
' the namespace set on each class attribute. Each value sits in a private field behind a property
' whose setter stores it and then raises PropertyChanged through that class's RaisePropertyChanged
' helper. XmlSerializer writes the elements in the Order given on each property. For optional
' dates and flags, a companion ...Specified Boolean decides whether the element is written, and
' the serializer sets that flag when it reads the element. ZmenaMistaPobytuType extends
' AdresaDpnZahrType and VychazkyRozsireneType extends VychazkyType, and both reuse their base's
' event and helper. Option Strict Off here permits implicit narrowing conversions and late binding
' anywhere in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace DpnPripravPodani
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PredaniDoPeceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for PredaniDoPece. Unlike the date below, it has no Specified companion,
        ''' so nothing in this class marks it as optional.
        ''' </summary>
        Private predaniDoPeceField As PriznakType
        
        ''' <summary>
        ''' Until it is assigned, this holds Date.MinValue. It is written only while
        ''' DatumZmenySpecified is True, so an unassigned default never reaches the XML unless the
        ''' flag is set by hand.
        ''' </summary>
        Private datumZmenyField As Date
        
        ''' <summary>
        ''' False on a new instance, so DatumZmeny is left out of the XML until a caller sets this
        ''' flag. On reading, the serializer sets it to True when the DatumZmeny element is present.
        ''' </summary>
        Private datumZmenyFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PredaniDoPece() As PriznakType
            Get
                Return Me.predaniDoPeceField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads
                ' PredaniDoPece back sees the new value. There is no equality check, so assigning
                ' the same value again still fires the event.
                Me.predaniDoPeceField = value
                Me.RaisePropertyChanged("PredaniDoPece")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumZmeny() As Date
            Get
                ' Because the property is marked with the date DataType, only the calendar day is
                ' written. Any time of day held in the value is dropped on output and comes back
                ' as midnight on input.
                Return Me.datumZmenyField
            End Get
            Set
                ' Assigning a date does not set DatumZmenySpecified. A caller must set both, or
                ' the date is kept in memory but never written.
                Me.datumZmenyField = value
                Me.RaisePropertyChanged("DatumZmeny")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumZmenySpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. The serializer finds it by name, as
                ' the property name followed by Specified, and uses it to decide whether to write
                ' DatumZmeny.
                Return Me.datumZmenyFieldSpecified
            End Get
            Set
                ' Setting this to False hides DatumZmeny from the output even when a date was
                ' assigned. The date field itself is left untouched, so setting the flag back to
                ' True writes the earlier value again.
                Me.datumZmenyFieldSpecified = value
                Me.RaisePropertyChanged("DatumZmenySpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent. RaisePropertyChanged
        ''' reads that field directly instead of using RaiseEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This helper is Protected so that a derived class can notify through this class's event.
        ''' The name passed must match the property name exactly, because binding code matches on
        ''' that string; renaming a property means changing its literal too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means that if a handler is removed on
            ' another thread between the check and the call, the invoke below still has a non-null
            ' delegate.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers nothing happens, and the setter has still already stored its
            ' value.
            If (Not (handler) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread. If a handler throws, the
                ' exception propagates out of the setter after the field has already been changed.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PoruseniLecebnehoRezimuType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This is the first element written for this type. Like the flag in PredaniDoPeceType, it
        ''' has no Specified partner.
        ''' </summary>
        Private poruseniLecebnehoRezimuField As PriznakType
        
        ''' <summary>
        ''' As a String, a value of Nothing makes the serializer omit the element entirely, while an
        ''' empty string produces an empty element. Callers choose between the two by what they
        ''' assign.
        ''' </summary>
        Private poznamkaPoruseniRezimuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PoruseniLecebnehoRezimu() As PriznakType
            Get
                Return Me.poruseniLecebnehoRezimuField
            End Get
            Set
                ' The note text in PoznamkaPoruseniRezimu is independent of this value; neither
                ' setter reads or changes the other property.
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
                ' The text is stored exactly as given, with no trimming, length limit or content
                ' check in this class.
                Me.poznamkaPoruseniRezimuField = value
                Me.RaisePropertyChanged("PoznamkaPoruseniRezimu")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class that inherits straight from Object declares its own event and therefore
        ''' carries its own copy of this helper. The two derived classes further down have neither
        ''' and call their base's helper instead.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class ZmenaDiagnozyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This date has no Specified flag, unlike DatumZmeny in PredaniDoPeceType, so it is always
        ''' written. An instance whose date was never set therefore sends the day of Date.MinValue.
        ''' </summary>
        Private datumZmenyField As Date
        
        ''' <summary>
        ''' Written after DatumZmeny because of its Order of 1. It is left out of the XML while it
        ''' is Nothing.
        ''' </summary>
        Private kodDiagnozyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumZmeny() As Date
            Get
                Return Me.datumZmenyField
            End Get
            Set
                ' The order of the elements in the XML is fixed by the Order values, not by the
                ' order in which callers assign the properties.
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
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ZmenaMistaPobytuType))>  _
    Partial Public Class AdresaDpnZahrType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All seven address parts are plain strings with Order 0 through 6. Each one that is
        ''' Nothing is dropped from the output, so a partly filled address serializes only the parts
        ''' that were set.
        ''' </summary>
        Private uliceField As String
        
        ''' <summary>
        ''' CisloPopisne and CisloOrientacni are held as strings rather than numbers, so whatever
        ''' text is assigned, including leading zeros or letters, is written back verbatim.
        ''' </summary>
        Private cisloPopisneField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        Private dodatekField As String
        
        ''' <summary>
        ''' The postal code is a string with no format check here. It is written exactly as
        ''' assigned.
        ''' </summary>
        Private postovniSmerovaciCisloField As String
        
        ''' <summary>
        ''' KodStatu is the last element of the address (Order 6). In ZmenaMistaPobytuType it is
        ''' followed by that class's validity dates.
        ''' </summary>
        Private kodStatuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                ' Every setter in this class follows the same store-then-notify order.
                ' Notifications from ZmenaMistaPobytuType's own properties also travel through
                ' this class's event.
                Me.uliceField = value
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Dodatek() As String
            Get
                Return Me.dodatekField
            End Get
            Set
                Me.dodatekField = value
                Me.RaisePropertyChanged("Dodatek")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property
        
        ''' <summary>
        ''' ZmenaMistaPobytuType declares no event of its own. A subscriber attached to one of its
        ''' instances therefore hears both address changes and validity-date changes through this
        ''' declaration.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called from the setters of this class and from ZmenaMistaPobytuType. That is the reason
        ''' it is Protected rather than Private.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class ZmenaMistaPobytuType
        Inherits AdresaDpnZahrType
        
        ''' <summary>
        ''' Order restarts at 0 in this subclass because XmlSerializer writes all base-class members
        ''' first. The resulting element order is Ulice through KodStatu, then PlatnostOd, then
        ''' PlatnostDo.
        ''' </summary>
        Private platnostOdField As Date
        
        ''' <summary>
        ''' False by default, so PlatnostOd is omitted until it is set. Deserializing an element
        ''' that contains PlatnostOd turns this flag on.
        ''' </summary>
        Private platnostOdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like PlatnostOd, this date is written only as a calendar day and only while its
        ''' Specified flag is True.
        ''' </summary>
        Private platnostDoField As Date
        
        ''' <summary>
        ''' Independent of platnostOdFieldSpecified, so either validity bound can be sent alone.
        ''' </summary>
        Private platnostDoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property PlatnostOd() As Date
            Get
                Return Me.platnostOdField
            End Get
            Set
                Me.platnostOdField = value
                ' Uses the Protected helper inherited from AdresaDpnZahrType. The sender passed to
                ' handlers is this derived instance.
                Me.RaisePropertyChanged("PlatnostOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlatnostOdSpecified() As Boolean
            Get
                Return Me.platnostOdFieldSpecified
            End Get
            Set
                ' Clearing this flag does not reset PlatnostOd. The stored date simply stops being
                ' written.
                Me.platnostOdFieldSpecified = value
                Me.RaisePropertyChanged("PlatnostOdSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property PlatnostDo() As Date
            Get
                Return Me.platnostDoField
            End Get
            Set
                ' Nothing in this class compares PlatnostDo with PlatnostOd, so any pair of dates
                ' is accepted and serialized as given.
                Me.platnostDoField = value
                Me.RaisePropertyChanged("PlatnostDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlatnostDoSpecified() As Boolean
            Get
                Return Me.platnostDoFieldSpecified
            End Get
            Set
                Me.platnostDoFieldSpecified = value
                Me.RaisePropertyChanged("PlatnostDoSpecified")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class PracovniNeschopnostTrvaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written unconditionally as the first element. It has no Specified flag, so an unset
        ''' value goes out as the day of Date.MinValue.
        ''' </summary>
        Private datumVystaveniField As Date
        
        ''' <summary>
        ''' Also required, and second in order. It is stored separately from DatumVystaveni, and
        ''' this class does not relate the two dates to each other.
        ''' </summary>
        Private datumVystaveniKeDniField As Date
        
        ''' <summary>
        ''' The only optional date in this type. Its element appears between DatumVystaveniKeDni and
        ''' LekarPotvrdil only while KontrolaDatumSpecified is True.
        ''' </summary>
        Private kontrolaDatumField As Date
        
        Private kontrolaDatumFieldSpecified As Boolean
        
        ''' <summary>
        ''' LekarPotvrdil is written last (Order 3). This class raises its event only when the whole
        ''' value is replaced through the setter.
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LekarPotvrdil() As LekarType
            Get
                Return Me.lekarPotvrdilField
            End Get
            Set
                ' Later changes made inside the assigned object do not raise this class's
                ' PropertyChanged, because only this setter calls the helper.
                Me.lekarPotvrdilField = value
                Me.RaisePropertyChanged("LekarPotvrdil")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Raised for each of the five properties, including KontrolaDatumSpecified. A
                ' bound listener can therefore react when the optional date is switched on or off.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VychazkyRozsireneType))>  _
    Partial Public Class VychazkyType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The start date is required and always written. Only the end date below has a Specified
        ''' switch.
        ''' </summary>
        Private datumVychazkyOdField As Date
        
        Private datumVychazkyDoField As Date
        
        ''' <summary>
        ''' While this is False, the output has a start date and intervals but no DatumVychazkyDo
        ''' element.
        ''' </summary>
        Private datumVychazkyDoFieldSpecified As Boolean
        
        ''' <summary>
        ''' An array of intervals. With an element name on the array property, each item is written
        ''' as a sibling IntervalVychazek element with no wrapper element. Both Nothing and a
        ''' zero-length array produce no IntervalVychazek elements at all.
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
                ' Only replacing the whole array raises the event. Writing to an item in place,
                ' such as IntervalVychazek(0) = x, does not notify subscribers.
                Me.intervalVychazekField = value
                Me.RaisePropertyChanged("IntervalVychazek")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' VychazkyRozsireneType reaches this helper through inheritance, so a subscriber on a
        ''' derived instance also hears IndividualniVychazky changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class VychazkyRozsireneType
        Inherits VychazkyType
        
        ''' <summary>
        ''' Has Order 0 in the subclass, yet it is serialized after all IntervalVychazek elements
        ''' because the base-class members are written first. It has no Specified flag.
        ''' </summary>
        Private individualniVychazkyField As PriznakType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IndividualniVychazky() As PriznakType
            Get
                Return Me.individualniVychazkyField
            End Get
            Set
                Me.individualniVychazkyField = value
                ' Notifies through VychazkyType's event, since this subclass declares none of its
                ' own.
                Me.RaisePropertyChanged("IndividualniVychazky")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class UpresneniNeschopnostiType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The first element and the only one here without a Specified flag, so it is always
        ''' written.
        ''' </summary>
        Private kodDruhuNemociField As KodDruhuNemociType
        
        Private pracovniUrazField As PriznakType
        
        ''' <summary>
        ''' Gates PracovniUraz. The default of False leaves the element out even after a value has
        ''' been assigned.
        ''' </summary>
        Private pracovniUrazFieldSpecified As Boolean
        
        Private urazJinaOsobaField As PriznakType
        
        ''' <summary>
        ''' UrazJinaOsoba's switch, independent of the other two flags, so any combination of the
        ''' three optional elements can be sent.
        ''' </summary>
        Private urazJinaOsobaFieldSpecified As Boolean
        
        Private alkoholOmamneLatkyField As PriznakType
        
        ''' <summary>
        ''' When this is False the output ends after UrazJinaOsoba (or earlier, if that is also
        ''' off), since AlkoholOmamneLatky is the last element.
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
                ' Assigning a value does not turn on PracovniUrazSpecified. Callers that want the
                ' element written must set the flag as well.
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
                ' Raises its own notification under the Specified name, separately from the one
                ' raised for PracovniUraz.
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
                ' Same pairing rule as PracovniUraz: a value is kept but not written until
                ' UrazJinaOsobaSpecified is True.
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
                ' The last element in the sequence (Order 3). It is written only while
                ' AlkoholOmamneLatkySpecified is True.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' All seven setters in this class end here, including the three Specified flags. A
                ' listener can track both the values and whether each optional one will be
                ' written.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
