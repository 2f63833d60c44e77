' Object model that XmlSerializer maps to and from the XML of a response whose data part holds a
' list of NpType records, plus two other data shapes, a status block and a header, all under two
' abstract bases. Each property maps to one element or attribute. The Order values fix the element
' sequence. The XmlInclude lists on the abstract bases let derived instances be written with an
' xsi:type and read back as the right subclass. Boolean ...Specified flags decide whether optional
' Date and flag elements appear. Every setter stores its value and then raises PropertyChanged
' through a RaisePropertyChanged helper, which the classes deriving straight from Object declare
' themselves and the rest inherit.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System
Imports System.ComponentModel
Imports Serialization = System.Xml.Serialization

Namespace NpVratNeukonceneNp
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
     Partial Public Class PojistenecNpType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Person record written as four elements in Order 0 to 3. Once any member of a class uses
        ''' Order, XmlSerializer requires Order on every serialized member, so a property added in
        ''' another part of this partial class needs its own Order or building the serializer fails.
        ''' </summary>
        Private jmenoField As String
        
        Private prijmeniField As String
        
        ''' <summary>
        ''' Holds either a Date or a String. The two XmlElement attributes on Item share Order 2 and
        ''' form a choice, so the serializer picks the element name from the runtime type: a Date is
        ''' written as DatumNarozeni in xs:date form with its time of day dropped, and a String is
        ''' written as RodneCislo. A value of any other type cannot be written, and Nothing writes
        ''' neither element.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Nothing here means the Kontakt element is left out of the output rather than written
        ''' empty.
        ''' </summary>
        Private kontaktField As KontaktType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                ' Raised on every assignment, even when the new value equals the old one, so
                ' assigning the same Jmeno twice notifies listeners twice.
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DatumNarozeni", GetType(Date), DataType:="date", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=2)>  _
        Public Property Item() As Object
            Get
                ' Callers tell which element was read by testing the runtime type, for example
                ' TypeOf Item Is Date for DatumNarozeni.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Kontakt() As KontaktType
            Get
                Return Me.kontaktField
            End Get
            Set
                Me.kontaktField = value
                Me.RaisePropertyChanged("Kontakt")
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden PropertyChangedEvent field, which RaisePropertyChanged
        ''' reads directly; the field stays Nothing until a handler is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local before the test means a handler removed on another
            ' thread between the check and the call cannot leave a Nothing delegate to invoke.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' The sender is Me, so when a subclass calls this the event carries the subclass
                ' instance. The name passed is the literal property name, which must match the
                ' property for data binding to refresh the right value.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
    Partial Public Class NpType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Record written in Order 0 to 2. OsetrovanaOsoba nests a whole PojistenecNpType, so that
        ''' class's choice rule for Item and its omission of Nothing members apply inside each
        ''' record.
        ''' </summary>
        Private cisloRozhodnutiField As String
        
        Private aktivniIcpeField As PriznakType
        
        Private osetrovanaOsobaField As PojistenecNpType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AktivniIcpe() As PriznakType
            Get
                Return Me.aktivniIcpeField
            End Get
            Set
                Me.aktivniIcpeField = value
                Me.RaisePropertyChanged("AktivniIcpe")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                ' Returns the nested object itself, so later changes made through it raise that
                ' object's PropertyChanged and not NpType's.
                Return Me.osetrovanaOsobaField
            End Get
            Set
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class deriving straight from Object declares its own copy of this helper and event,
        ''' since it has no base to inherit them from.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PripadNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpOdpovedDataType))>  _
    Partial Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' MustInherit base whose XmlInclude list names PripadNpType, PodaniNpType and
        ''' IkreNpVratNeukonceneNpOdpovedDataType. A member typed as this base can therefore hold
        ''' any of them, and the serializer writes xsi:type to tell them apart. A subclass left off
        ''' the list cannot be serialized through such a member. The base declares no elements of
        ''' its own.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so the setters of the three subclasses can call it; they declare no event of
        ''' their own and raise the one declared here.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Partial Public Class PripadNpType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Eight elements written in Order 0 to 7; the base adds none before them. Reference-typed
        ''' members left as Nothing are omitted, while the two Date members rely on their Specified
        ''' flags.
        ''' </summary>
        Private druhDavkyNpField As DruhDavkyNpType
        
        Private cisloRozhodnutiField As String
        
        Private rodneCisloField As String
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        Private datumPapirovehoPodaniField As Date
        
        ''' <summary>
        ''' XmlSerializer writes DatumPapirovehoPodani only while this flag is True, and sets it to
        ''' True when reading finds the element. Setting the date alone does not set the flag, so a
        ''' caller who assigns only DatumPapirovehoPodani gets no element in the output.
        ''' </summary>
        Private datumPapirovehoPodaniFieldSpecified As Boolean
        
        Private datumStornaField As Date
        
        ''' <summary>
        ''' Same pairing for DatumStorna. With a date assigned but this flag False, no DatumStorna
        ''' element is written. After reading a message without that element, the flag stays False
        ''' and DatumStorna keeps Date's default value.
        ''' </summary>
        Private datumStornaFieldSpecified As Boolean
        
        Private stavPripaduField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DruhDavkyNp() As DruhDavkyNpType
            Get
                Return Me.druhDavkyNpField
            End Get
            Set
                Me.druhDavkyNpField = value
                Me.RaisePropertyChanged("DruhDavkyNp")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=5)>  _
        Public Property DatumPapirovehoPodani() As Date
            Get
                ' Meaningful only when DatumPapirovehoPodaniSpecified is True; otherwise this is
                ' Date's default value, not a received date.
                Return Me.datumPapirovehoPodaniField
            End Get
            Set
                ' Serialized with DataType date, so only the calendar date reaches the XML and any
                ' time of day is lost on writing.
                Me.datumPapirovehoPodaniField = value
                Me.RaisePropertyChanged("DatumPapirovehoPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPapirovehoPodaniSpecified() As Boolean
            Get
                Return Me.datumPapirovehoPodaniFieldSpecified
            End Get
            Set
                ' Changing only the flag raises its own notification, separate from the one for
                ' the date, so setting both fires two events.
                Me.datumPapirovehoPodaniFieldSpecified = value
                Me.RaisePropertyChanged("DatumPapirovehoPodaniSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=6)>  _
        Public Property DatumStorna() As Date
            Get
                Return Me.datumStornaField
            End Get
            Set
                Me.datumStornaField = value
                Me.RaisePropertyChanged("DatumStorna")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumStornaSpecified() As Boolean
            Get
                Return Me.datumStornaFieldSpecified
            End Get
            Set
                Me.datumStornaFieldSpecified = value
                Me.RaisePropertyChanged("DatumStornaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property StavPripadu() As String
            Get
                Return Me.stavPripaduField
            End Get
            Set
                Me.stavPripaduField = value
                Me.RaisePropertyChanged("StavPripadu")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Partial Public Class PodaniNpType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Eleven elements in Order 0 to 10. Only OpravnePodani has a Specified flag, so
        ''' DatumVystaveni and DatumPrijeti are always written, holding Date's default value if
        ''' never set.
        ''' </summary>
        Private idPodaniField As String
        
        Private typPodaniField As TypPodaniNpType
        
        Private druhDavkyNpField As DruhDavkyNpType
        
        Private cisloRozhodnutiField As String
        
        Private rodneCisloField As String
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        Private stavPodaniField As String
        
        ''' <summary>
        ''' DatumVystaveni is mapped as xs:date, so its time part is dropped. DatumPrijeti below has
        ''' no DataType and is written as a full xs:dateTime including the time of day, so swapping
        ''' the two would change the XML format.
        ''' </summary>
        Private datumVystaveniField As Date
        
        Private datumPrijetiField As Date
        
        Private opravnePodaniField As PriznakType
        
        ''' <summary>
        ''' Decides whether OpravnePodani is written. Left False, the element is omitted whatever
        ''' OpravnePodani holds; reading the element sets the flag to True.
        ''' </summary>
        Private opravnePodaniFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set
                Me.idPodaniField = value
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property TypPodani() As TypPodaniNpType
            Get
                Return Me.typPodaniField
            End Get
            Set
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property DruhDavkyNp() As DruhDavkyNpType
            Get
                Return Me.druhDavkyNpField
            End Get
            Set
                Me.druhDavkyNpField = value
                Me.RaisePropertyChanged("DruhDavkyNp")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property StavPodani() As String
            Get
                Return Me.stavPodaniField
            End Get
            Set
                Me.stavPodaniField = value
                Me.RaisePropertyChanged("StavPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property DatumPrijeti() As Date
            Get
                ' Written as xs:dateTime, so the time of day and the Date's Kind affect the text
                ' produced, unlike DatumVystaveni.
                Return Me.datumPrijetiField
            End Get
            Set
                Me.datumPrijetiField = value
                Me.RaisePropertyChanged("DatumPrijeti")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OpravnePodaniSpecified() As Boolean
            Get
                Return Me.opravnePodaniFieldSpecified
            End Get
            Set
                Me.opravnePodaniFieldSpecified = value
                Me.RaisePropertyChanged("OpravnePodaniSpecified")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpVratNeukonceneNp:v1")>  _
    Partial Public Class IkreNpVratNeukonceneNpOdpovedDataType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' XmlElement without XmlArray makes each array entry its own Np element directly under the
        ''' parent, with no wrapper element. Nothing or an empty array writes no Np elements, and
        ''' reading three Np elements builds a new array of length 3.
        ''' </summary>
        Private npField() As NpType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Np", Order:=0)>  _
        Public Property Np() As NpType()
            Get
                Return Me.npField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged; assigning into an entry
                ' of the existing array does not.
                Me.npField = value
                Me.RaisePropertyChanged("Np")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Item is a String under three possible element names, so its runtime type cannot choose
        ''' among them. XmlChoiceIdentifier points the serializer at ItemElementName instead: on
        ''' writing, its enum value selects ChybaSubKod, VarovaniSubKod or VysledekSubKod, and on
        ''' reading it is set from the element that was found.
        ''' </summary>
        Private itemField As String
        
        ''' <summary>
        ''' XmlIgnore keeps this member from being written as an element of its own despite its
        ''' XmlElement attribute. Set it together with Item; otherwise the element name written
        ''' comes from the enum's default value.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType
        
        ''' <summary>
        ''' Written after the chosen sub-code element, as Order 2; Nothing omits it.
        ''' </summary>
        Private popisField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                ' Assigning the element name raises its own notification, so setting both Item and
                ' ItemElementName fires two events.
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        '''<remarks/>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Partial Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Status content: a code in Order 0 followed by any number of VysledekDetail elements in
        ''' Order 1.
        ''' </summary>
        Private vysledekKodField As AplikacniStatusKodType
        
        ''' <summary>
        ''' Unwrapped repeating element like Np: each array entry becomes one VysledekDetail
        ''' element, and Nothing writes none.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)>  _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnOdpovedAbstractType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpOdpovedType))>  _
    Partial Public MustInherit Class IkrOdpovedAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Root of the response types. Its XmlInclude list registers IkreDpnOdpovedAbstractType and
        ''' IkreNpVratNeukonceneNpOdpovedType, so instances can be written and read through a member
        ''' declared as this base type.
        ''' </summary>
        Private verzeSluzbyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property verzeSluzby() As String
            Get
                ' XmlAttribute maps verzeSluzby to an attribute on the response element rather
                ' than a child element, so it takes no Order. Nothing omits the attribute.
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by the setters here and by those of IkreDpnOdpovedAbstractType, which inherits
        ''' it.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpVratNeukonceneNpOdpovedType))>  _
    Partial Public MustInherit Class IkreDpnOdpovedAbstractType
        Inherits IkrOdpovedAbstractType
        
        ''' <summary>
        ''' Adds a header and an application status, written as elements after the base's
        ''' verzeSluzby attribute. IkreNpVratNeukonceneNpOdpovedType is listed again in this class's
        ''' own XmlInclude so the serializer also knows it when this class is the declared type.
        ''' </summary>
        Private odpovedHlavickaField As IkreDpnOdpovedHlavickaType
        
        Private aplikacniStatusField As AplikacniStatusType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OdpovedHlavicka() As IkreDpnOdpovedHlavickaType
            Get
                Return Me.odpovedHlavickaField
            End Get
            Set
                Me.odpovedHlavickaField = value
                Me.RaisePropertyChanged("OdpovedHlavicka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1", Order:=1)>  _
        Public Property AplikacniStatus() As AplikacniStatusType
            Get
                ' The Namespace setting puts the AplikacniStatus element in the namespace
                ' AplikacniStatusType itself is declared in, instead of this class's namespace.
                ' Removing it changes the element's qualified name, and readers expecting the
                ' other namespace would no longer match it.
                Return Me.aplikacniStatusField
            End Get
            Set
                Me.aplikacniStatusField = value
                Me.RaisePropertyChanged("AplikacniStatus")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Partial Public Class IkreDpnOdpovedHlavickaType
        Inherits IkreHlavickaAbstractType
        
        ''' <summary>
        ''' Header with four elements in Order 0 to 3. Each element is a reference type, so an unset
        ''' member is simply left out of the written header.
        ''' </summary>
        Private pozadavekInfoField As PozadavekInfoType
        
        Private klientInfoField As KlientInfoType
        
        Private odpovedInfoField As OdpovedInfoType
        
        Private jednotneEvidencniCisloField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JednotneEvidencniCislo() As String
            Get
                ' Plain string with no format check here; whatever is assigned is written as it
                ' is.
                Return Me.jednotneEvidencniCisloField
            End Get
            Set
                Me.jednotneEvidencniCisloField = value
                Me.RaisePropertyChanged("JednotneEvidencniCislo")
            End Set
        End Property
    End Class
    
End Namespace
