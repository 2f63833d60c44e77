' Declares the XML message classes for a query whose answer is a list of PripadDpnType records.
' IkreDpnVratPripadyDleIcpeType carries the input: Icpe, an optional BezPodani flag, and a
' Strankovani block of Start, Pocet and a TrideniType of Atribut and Vzestupne.
' IkrDpnVratPripadyVystupDataType carries CelkovyPocetZaznamu plus the PripadDpn array.
' XmlSerializer reads the attributes: Order fixes the element sequence, DataType sets the XSD type
' written, and XmlTypeAttribute puts each class in one of two schema namespaces. Every setter
' stores the value and then raises PropertyChanged, so bound views see each assignment.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnVratPripady
    
    ''' <summary>
    ''' Request body class. Its setter calls RaisePropertyChanged inherited from
    ''' IkreDpnPozadavekAbstractType, and XmlSerializer writes the base class members before
    ''' PozadavekData.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>  _
    Public Class IkreDpnVratPripadyDleIcpeType
        Inherits MelvoVan.DpnVratPripady.IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnVratPripadyDleIcpeVstupDataType
        
        ''' <summary>
        ''' With XmlSerializer, a Nothing value leaves the PozadavekData element out of the message.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnVratPripadyDleIcpeVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Input data for the query, adding four properties to IkrPozadavekDataAbstractType. Three of
    ''' them become XML elements, in the order Icpe, BezPodani, Strankovani.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>  _
    Public Class IkrDpnVratPripadyDleIcpeVstupDataType
        Inherits MelvoVan.DpnVratPripady.IkrPozadavekDataAbstractType
        
        Private icpeField As String
        
        ''' <summary>
        ''' BezPodani is a Boolean and can never be Nothing, so XmlSerializer relies on the paired
        ''' Specified flag to decide whether the element is written at all.
        ''' </summary>
        Private bezPodaniField As Boolean
        
        ''' <summary>
        ''' XmlSerializer sets this flag to True when it reads a BezPodani element, and it writes
        ''' BezPodani only while the flag is True.
        ''' </summary>
        Private bezPodaniFieldSpecified As Boolean
        
        Private strankovaniField As StrankovaniType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this property does not set BezPodaniSpecified. With BezPodani = True and the
        ''' flag left False, no BezPodani element is sent, so the receiver sees it as absent rather
        ''' than True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property BezPodani() As Boolean
            Get
                Return Me.bezPodaniField
            End Get
            Set
                Me.bezPodaniField = value
                Me.RaisePropertyChanged("BezPodani")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It serves only the Specified convention
        ''' and still raises its own PropertyChanged.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BezPodaniSpecified() As Boolean
            Get
                Return Me.bezPodaniFieldSpecified
            End Get
            Set
                Me.bezPodaniFieldSpecified = value
                Me.RaisePropertyChanged("BezPodaniSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits the Strankovani element entirely. Any other value is written as a nested
        ''' element whose children follow their own Order values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Strankovani() As StrankovaniType
            Get
                Return Me.strankovaniField
            End Get
            Set
                Me.strankovaniField = value
                Me.RaisePropertyChanged("Strankovani")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Stand-alone class with its own PropertyChanged event and RaisePropertyChanged helper.
    ''' TrideniType, PripadDpnType and IkrOdpovedDataAbstractType repeat the same pattern instead of
    ''' sharing a base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class StrankovaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private startField As String
        
        Private pocetField As String
        
        Private trideniField As TrideniType
        
        ''' <summary>
        ''' DataType nonNegativeInteger makes XmlSerializer treat this string as that XSD type. The
        ''' setter itself accepts any text, a negative number included, so callers must supply
        ''' digits such as "0" or "20".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
        Public Property Start() As String
            Get
                Return Me.startField
            End Get
            Set
                Me.startField = value
                Me.RaisePropertyChanged("Start")
            End Set
        End Property
        
        ''' <summary>
        ''' Same string-typed nonNegativeInteger form as Start. The value is never parsed here, so
        ''' arithmetic on it needs an explicit conversion such as Integer.Parse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=1)>  _
        Public Property Pocet() As String
            Get
                Return Me.pocetField
            End Get
            Set
                Me.pocetField = value
                Me.RaisePropertyChanged("Pocet")
            End Set
        End Property
        
        ''' <summary>
        ''' Optional nested element; Nothing leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Trideni() As TrideniType
            Get
                Return Me.trideniField
            End Get
            Set
                Me.trideniField = value
                Me.RaisePropertyChanged("Trideni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class TrideniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private atributField As String
        
        Private vzestupneField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Atribut() As String
            Get
                Return Me.atributField
            End Get
            Set
                Me.atributField = value
                Me.RaisePropertyChanged("Atribut")
            End Set
        End Property
        
        ''' <summary>
        ''' Vzestupne has no Specified companion, so it is always written; an instance where it was
        ''' never set sends False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Vzestupne() As Boolean
            Get
                Return Me.vzestupneField
            End Get
            Set
                Me.vzestupneField = value
                Me.RaisePropertyChanged("Vzestupne")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raising with no subscribers does nothing, because RaiseEvent in Visual Basic checks for
        ''' handlers itself.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One record of the response list. String properties are written only when not Nothing. The
    ''' three Date properties use DataType date, which writes only the day part of the value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PripadDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private cisloRozhodnutiField As String
        
        Private icpeField As String
        
        Private nazevPzsField As String
        
        Private jmenoLekareField As String
        
        Private rodneCisloField As String
        
        Private jmenoField As String
        
        Private prijmeniField As String
        
        ''' <summary>
        ''' DatumVystaveni has no Specified flag, so it is always serialized. An instance where it
        ''' was never set writes Date's default day, 0001-01-01.
        ''' </summary>
        Private datumVystaveniField As Date
        
        Private datumPotvrzeniTrvaniField As Date
        
        ''' <summary>
        ''' DatumPotvrzeniTrvani and DatumUkonceni are optional. Each value is written, and after
        ''' reading is meaningful, only while its matching Specified flag is True.
        ''' </summary>
        Private datumPotvrzeniTrvaniFieldSpecified As Boolean
        
        Private datumUkonceniField As Date
        
        Private datumUkonceniFieldSpecified As Boolean
        
        Private stavPripaduField As String
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Icpe() As String
            Get
                Return Me.icpeField
            End Get
            Set
                Me.icpeField = value
                Me.RaisePropertyChanged("Icpe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NazevPzs() As String
            Get
                Return Me.nazevPzsField
            End Get
            Set
                Me.nazevPzsField = value
                Me.RaisePropertyChanged("NazevPzs")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JmenoLekare() As String
            Get
                Return Me.jmenoLekareField
            End Get
            Set
                Me.jmenoLekareField = value
                Me.RaisePropertyChanged("JmenoLekare")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)>  _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)>  _
        Public Property DatumPotvrzeniTrvani() As Date
            Get
                Return Me.datumPotvrzeniTrvaniField
            End Get
            Set
                Me.datumPotvrzeniTrvaniField = value
                Me.RaisePropertyChanged("DatumPotvrzeniTrvani")
            End Set
        End Property
        
        ''' <summary>
        ''' After deserialization, check this flag before using DatumPotvrzeniTrvani. When the
        ''' element was absent the flag stays False and the date keeps its default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPotvrzeniTrvaniSpecified() As Boolean
            Get
                Return Me.datumPotvrzeniTrvaniFieldSpecified
            End Get
            Set
                Me.datumPotvrzeniTrvaniFieldSpecified = value
                Me.RaisePropertyChanged("DatumPotvrzeniTrvaniSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 places DatumUkonceni after both earlier dates and before StavPripadu. Changing
        ''' any Order value changes the element sequence that is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=9)>  _
        Public Property DatumUkonceni() As Date
            Get
                Return Me.datumUkonceniField
            End Get
            Set
                Me.datumUkonceniField = value
                Me.RaisePropertyChanged("DatumUkonceni")
            End Set
        End Property
        
        ''' <summary>
        ''' When building a record, set this to True together with DatumUkonceni; setting the date
        ''' alone sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumUkonceniSpecified() As Boolean
            Get
                Return Me.datumUkonceniFieldSpecified
            End Get
            Set
                Me.datumUkonceniFieldSpecified = value
                Me.RaisePropertyChanged("DatumUkonceniSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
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
        ''' Every setter raises this event even when the new value equals the old one, since no
        ''' comparison is made.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Abstract base for response data. XmlInclude registers IkrDpnVratPripadyVystupDataType, so a
    ''' serializer built for the base type can write and read that subclass, marking it with
    ''' xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPripadyVystupDataType))>  _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Concrete response data. It has no event of its own, so its setters notify through the
    ''' PropertyChanged declared on IkrOdpovedDataAbstractType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPripady:v1")>  _
    Public Class IkrDpnVratPripadyVystupDataType
        Inherits MelvoVan.DpnVratPripady.IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' Stored as text like Start and Pocet. Nothing here ties it to the number of PripadDpn
        ''' items, so the two must be read separately.
        ''' </summary>
        Private celkovyPocetZaznamuField As String
        
        Private pripadDpnField() As PripadDpnType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
        Public Property CelkovyPocetZaznamu() As String
            Get
                Return Me.celkovyPocetZaznamuField
            End Get
            Set
                Me.celkovyPocetZaznamuField = value
                Me.RaisePropertyChanged("CelkovyPocetZaznamu")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element on an array property makes each item a repeated PripadDpn element
        ''' with no wrapping element. For example, three such elements read as an array of length 3.
        ''' A reply with no PripadDpn elements leaves the property Nothing rather than an empty
        ''' array, so check for Nothing before taking Length.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PripadDpn", Order:=1)>  _
        Public Property PripadDpn() As PripadDpnType()
            Get
                Return Me.pripadDpnField
            End Get
            Set
                Me.pripadDpnField = value
                Me.RaisePropertyChanged("PripadDpn")
            End Set
        End Property
    End Class
    
End Namespace
