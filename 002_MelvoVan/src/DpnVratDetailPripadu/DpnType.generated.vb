' Defines XML-serializable message classes in which person, address, contact and attachment
' records are nested under a common abstract base, PodaniAbstractType. XmlSerializer drives both
' reading and writing. It takes element names and Order values from the attributes, and it uses
' the XmlInclude lists on base classes to write and recognise the concrete derived type through
' xsi:type. Each property setter stores its value and then raises PropertyChanged with the
' property's name, so listeners see every assignment. Optional date elements are paired with an
' XmlIgnore'd Specified flag, and the caller must set that flag for the element to appear.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnVratDetailPripadu

''' <summary>
''' Seven optional string elements are written in the fixed sequence given by Order 0 to 6, and
''' XmlSerializer omits any that are Nothing. The XmlInclude for ZmenaMistaPobytuType lets a
''' property declared as AdresaDpnType carry that subclass, which is written with xsi:type and read
''' back as the subclass. DebuggerStepThrough makes stepping skip these accessors, and Serializable
''' matters only to formatter-based serialization, not to XmlSerializer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(MelvoVan.DpnVratDetailPripadu.ZmenaMistaPobytuType))>  _
Public Class AdresaDpnType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Backing fields are private, so even subclasses change state only through the properties,
    ''' which keeps the change notification from being bypassed.
    ''' </summary>
    Private uliceField As String
    
    Private cisloPopisneField As String
    
    Private cisloOrientacniField As String
    
    Private nazevObceField As String
    
    Private dodatekField As String
    
    Private postovniSmerovaciCisloField As String
    
    Private kodStatuField As String
    
    ''' <summary>
    ''' Once any serialized member uses Order, XmlSerializer requires it on all of them and refuses
    ''' to build a serializer otherwise, so a new element needs its own Order value placed in the
    ''' intended sequence.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Ulice() As String
        Get
            Return Me.uliceField
        End Get
        Set
            ' The value is stored before the event fires, so a handler reading Ulice already sees
            ' the new value. The event is raised even when the new value equals the old one.
            Me.uliceField = Value
            Me.RaisePropertyChanged("Ulice")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CisloPopisne() As String
        Get
            Return Me.cisloPopisneField
        End Get
        Set
            ' The string passed to RaisePropertyChanged must match the property name exactly. A
            ' misspelling is not caught by the compiler and leaves listeners that filter on
            ' CisloPopisne unaware of the change.
            Me.cisloPopisneField = Value
            Me.RaisePropertyChanged("CisloPopisne")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property CisloOrientacni() As String
        Get
            Return Me.cisloOrientacniField
        End Get
        Set
            Me.cisloOrientacniField = Value
            Me.RaisePropertyChanged("CisloOrientacni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property NazevObce() As String
        Get
            Return Me.nazevObceField
        End Get
        Set
            Me.nazevObceField = Value
            Me.RaisePropertyChanged("NazevObce")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Dodatek() As String
        Get
            Return Me.dodatekField
        End Get
        Set
            Me.dodatekField = Value
            Me.RaisePropertyChanged("Dodatek")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PostovniSmerovaciCislo() As String
        Get
            Return Me.postovniSmerovaciCisloField
        End Get
        Set
            Me.postovniSmerovaciCisloField = Value
            Me.RaisePropertyChanged("PostovniSmerovaciCislo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property KodStatu() As String
        Get
            Return Me.kodStatuField
        End Get
        Set
            Me.kodStatuField = Value
            Me.RaisePropertyChanged("KodStatu")
        End Set
    End Property
    
    ''' <summary>
    ''' Each of the four classes here that inherit straight from Object (AdresaDpnType,
    ''' PojistenecDpnType, KontaktType and PodaniAbstractType) declares its own event. Subclasses
    ''' reach it only through the inherited RaisePropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected because Visual Basic does not let a derived class raise a base-class event
    ''' directly, so subclasses such as ZmenaMistaPobytuType notify through this helper. RaiseEvent
    ''' does nothing when no handler is attached.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Extends the address with a validity range. XmlSerializer writes the inherited address elements
''' first and these dates after them, which is why Order restarts at 0 here instead of continuing
''' from 6.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class ZmenaMistaPobytuType
    Inherits AdresaDpnType
    
    ''' <summary>
    ''' Date is a value type and can never be Nothing, so whether the element is present is tracked
    ''' by the paired Specified field rather than by this value.
    ''' </summary>
    Private platnostOdField As Date
    
    Private platnostOdFieldSpecified As Boolean
    
    Private platnostDoField As Date
    
    Private platnostDoFieldSpecified As Boolean
    
    ''' <summary>
    ''' DataType date writes only the calendar date in xs:date form. Any time of day held in the
    ''' Date value is dropped on output and comes back as midnight when read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property PlatnostOd() As Date
        Get
            Return Me.platnostOdField
        End Get
        Set
            Me.platnostOdField = Value
            Me.RaisePropertyChanged("PlatnostOd")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer follows the NameSpecified convention. When this is False, PlatnostOd is left
    ''' out of the output even if it holds a date, and on reading the serializer sets it True when
    ''' the element is present. Assigning PlatnostOd does not change this flag, so setting the date
    ''' while leaving the flag False produces an address with no PlatnostOd element at all.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PlatnostOdSpecified() As Boolean
        Get
            Return Me.platnostOdFieldSpecified
        End Get
        Set
            Me.platnostOdFieldSpecified = Value
            Me.RaisePropertyChanged("PlatnostOdSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' Follows the same pattern as PlatnostOd: unless PlatnostDoSpecified is also set True, the end
    ''' date is not written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property PlatnostDo() As Date
        Get
            Return Me.platnostDoField
        End Get
        Set
            Me.platnostDoField = Value
            Me.RaisePropertyChanged("PlatnostDo")
        End Set
    End Property
    
    ''' <summary>
    ''' The two flags are independent, so a range with only a start, only an end, both or neither
    ''' can be expressed.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PlatnostDoSpecified() As Boolean
        Get
            Return Me.platnostDoFieldSpecified
        End Get
        Set
            Me.platnostDoFieldSpecified = Value
            Me.RaisePropertyChanged("PlatnostDoSpecified")
        End Set
    End Property
End Class

''' <summary>
''' Person record with three optional name strings, one choice element and an optional contact.
''' Reference members left as Nothing are omitted from the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PojistenecDpnType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private jmenoField As String
    
    Private prijmeniField As String
    
    Private titulField As String
    
    ''' <summary>
    ''' Holds either a Date or a String. Its runtime type, not a separate flag, decides which
    ''' alternative element is written for Item.
    ''' </summary>
    Private itemField As Object
    
    Private kontaktField As KontaktType
    
    ''' <summary>
    ''' Name parts are plain strings that are not checked here. Whatever is assigned is written as
    ''' is, with XML escaping applied by the serializer.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Jmeno() As String
        Get
            Return Me.jmenoField
        End Get
        Set
            Me.jmenoField = Value
            Me.RaisePropertyChanged("Jmeno")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Prijmeni() As String
        Get
            Return Me.prijmeniField
        End Get
        Set
            Me.prijmeniField = Value
            Me.RaisePropertyChanged("Prijmeni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Titul() As String
        Get
            Return Me.titulField
        End Get
        Set
            Me.titulField = Value
            Me.RaisePropertyChanged("Titul")
        End Set
    End Property
    
    ''' <summary>
    ''' Both attributes share Order 3 and form a choice. XmlSerializer writes DatumNarozeni when
    ''' Item holds a Date and RodneCislo when it holds a String, and on reading sets Item to
    ''' whichever element appeared. For example, assigning a Date yields a DatumNarozeni element
    ''' with the date part only, while assigning text yields RodneCislo. Any other runtime type
    ''' makes serialization fail with InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DatumNarozeni", GetType(Date), DataType:="date", Order:=3),  _
     System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=3)>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = Value
            Me.RaisePropertyChanged("Item")
        End Set
    End Property
    
    ''' <summary>
    ''' Leaving this Nothing omits the whole Kontakt element, including its Telefon child.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Kontakt() As KontaktType
        Get
            Return Me.kontaktField
        End Get
        Set
            Me.kontaktField = Value
            Me.RaisePropertyChanged("Kontakt")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Separate copy of the same helper as in AdresaDpnType, because these classes share no common
    ''' base that could provide it.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Wraps a single optional Telefon string, so it appears as a nested element inside Kontakt instead
''' of as a bare value on the person.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class KontaktType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private telefonField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Telefon() As String
        Get
            Return Me.telefonField
        End Get
        Set
            Me.telefonField = Value
            Me.RaisePropertyChanged("Telefon")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Abstract root of the message hierarchy, which XmlSerializer can never instantiate directly. Each
''' XmlInclude registers a derived type, so a value declared as PodaniAbstractType is written with
''' xsi:type naming the concrete class and read back as that class. A new derived type must be added
''' to this list, or serializing it through the base type fails with InvalidOperationException for
''' an unexpected type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ZadostAbstractType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZuspvyType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZpnpusType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusuType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusouType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniHolType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPtdpnType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRdpn3Type)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRdpn1Type))>  _
Public MustInherit Class PodaniAbstractType
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' These three header elements belong to the base class, which XmlSerializer writes before any
    ''' subclass member, so they always lead the message content whatever the concrete type.
    ''' </summary>
    Private kodSSZField As String
    
    Private spravcePojisteniField As SpravcePojisteniType
    
    Private cisloRozhodnutiField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property KodSSZ() As String
        Get
            Return Me.kodSSZField
        End Get
        Set
            Me.kodSSZField = Value
            Me.RaisePropertyChanged("KodSSZ")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property SpravcePojisteni() As SpravcePojisteniType
        Get
            Return Me.spravcePojisteniField
        End Get
        Set
            Me.spravcePojisteniField = Value
            Me.RaisePropertyChanged("SpravcePojisteni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property CisloRozhodnuti() As String
        Get
            Return Me.cisloRozhodnutiField
        End Get
        Set
            Me.cisloRozhodnutiField = Value
            Me.RaisePropertyChanged("CisloRozhodnuti")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Intermediate abstract layer shared by four request types, adding a person, a doctor, an issue
''' date, a reason and attachments. Its own XmlInclude list repeats those four so that members typed
''' as ZadostAbstractType also resolve them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZuspvyType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZpnpusType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusuType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusouType))>  _
Public MustInherit Class ZadostAbstractType
    Inherits PodaniAbstractType
    
    ''' <summary>
    ''' Request types get Pojistenec from this class, while PodaniHolType, PodaniPtdpnType and
    ''' PodaniRdpn3Type each declare their own property of the same name and type. Code that reads
    ''' the person generically therefore has to look in both places.
    ''' </summary>
    Private pojistenecField As PojistenecDpnType
    
    Private lekarZazadalField As LekarType
    
    ''' <summary>
    ''' There is no Specified partner, so this date is always written. An unassigned value
    ''' serializes as the default Date, 0001-01-01.
    ''' </summary>
    Private datumVystaveniField As Date
    
    Private duvodZadostiField As String
    
    Private prilohaField() As PrilohaZadostiType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Pojistenec() As PojistenecDpnType
        Get
            Return Me.pojistenecField
        End Get
        Set
            Me.pojistenecField = Value
            Me.RaisePropertyChanged("Pojistenec")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property LekarZazadal() As LekarType
        Get
            Return Me.lekarZazadalField
        End Get
        Set
            Me.lekarZazadalField = Value
            Me.RaisePropertyChanged("LekarZazadal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
    Public Property DatumVystaveni() As Date
        Get
            Return Me.datumVystaveniField
        End Get
        Set
            Me.datumVystaveniField = Value
            Me.RaisePropertyChanged("DatumVystaveni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property DuvodZadosti() As String
        Get
            Return Me.duvodZadostiField
        End Get
        Set
            Me.duvodZadostiField = Value
            Me.RaisePropertyChanged("DuvodZadosti")
        End Set
    End Property
    
    ''' <summary>
    ''' Naming the element in XmlElement without XmlArray makes the array flat: each item becomes a
    ''' sibling Priloha element with no wrapper, and a Nothing or empty array writes none. For
    ''' example, three items produce three Priloha elements directly after DuvodZadosti. On reading,
    ''' the serializer builds a new array from them.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Priloha", Order:=4)>  _
    Public Property Priloha() As PrilohaZadostiType()
        Get
            Return Me.prilohaField
        End Get
        Set
            ' Replacing the array raises PropertyChanged, but changing an element inside it does
            ' not, because this setter is not involved.
            Me.prilohaField = Value
            Me.RaisePropertyChanged("Priloha")
        End Set
    End Property
End Class

''' <summary>
''' Request type that adds a date range. Its elements follow the base header and the
''' ZadostAbstractType elements, so Order starts again from 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZuspvyType
    Inherits ZadostAbstractType
    
    ''' <summary>
    ''' The start date has no Specified flag and is always written. The end is optional through
    ''' DatumVychazekDoSpecified, so an open-ended range is expressed by leaving that flag False.
    ''' </summary>
    Private datumVychazekOdField As Date
    
    Private datumVychazekDoField As Date
    
    Private datumVychazekDoFieldSpecified As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVychazekOd() As Date
        Get
            Return Me.datumVychazekOdField
        End Get
        Set
            Me.datumVychazekOdField = Value
            Me.RaisePropertyChanged("DatumVychazekOd")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumVychazekDo() As Date
        Get
            Return Me.datumVychazekDoField
        End Get
        Set
            Me.datumVychazekDoField = Value
            Me.RaisePropertyChanged("DatumVychazekDo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumVychazekDoSpecified() As Boolean
        Get
            Return Me.datumVychazekDoFieldSpecified
        End Get
        Set
            Me.datumVychazekDoFieldSpecified = Value
            Me.RaisePropertyChanged("DatumVychazekDoSpecified")
        End Set
    End Property
End Class

''' <summary>
''' Uses the same optional-end range pattern as PodaniZuspvyType, plus an address element that is
''' omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZpnpusType
    Inherits ZadostAbstractType
    
    Private datumPobytuOdField As Date
    
    Private datumPobytuDoField As Date
    
    Private datumPobytuDoFieldSpecified As Boolean
    
    Private adresaField As AdresaDpnZahrType
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumPobytuOd() As Date
        Get
            Return Me.datumPobytuOdField
        End Get
        Set
            Me.datumPobytuOdField = Value
            Me.RaisePropertyChanged("DatumPobytuOd")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
    Public Property DatumPobytuDo() As Date
        Get
            Return Me.datumPobytuDoField
        End Get
        Set
            Me.datumPobytuDoField = Value
            Me.RaisePropertyChanged("DatumPobytuDo")
        End Set
    End Property
    
    ''' <summary>
    ''' The flag is False on a new instance, so the end of the stay is left out until the caller
    ''' sets it True along with the date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DatumPobytuDoSpecified() As Boolean
        Get
            Return Me.datumPobytuDoFieldSpecified
        End Get
        Set
            Me.datumPobytuDoFieldSpecified = Value
            Me.RaisePropertyChanged("DatumPobytuDoSpecified")
        End Set
    End Property
    
    ''' <summary>
    ''' Typed as AdresaDpnZahrType rather than AdresaDpnType, so the ZmenaMistaPobytuType subclass
    ''' cannot be assigned here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Adresa() As AdresaDpnZahrType
        Get
            Return Me.adresaField
        End Get
        Set
            Me.adresaField = Value
            Me.RaisePropertyChanged("Adresa")
        End Set
    End Property
End Class

''' <summary>
''' Adds one date with no Specified flag, so even an unassigned value is written, as 0001-01-01.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZolusuType
    Inherits ZadostAbstractType
    
    Private datumVystaveniKeDniField As Date
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
    Public Property DatumVystaveniKeDni() As Date
        Get
            Return Me.datumVystaveniKeDniField
        End Get
        Set
            Me.datumVystaveniKeDniField = Value
            Me.RaisePropertyChanged("DatumVystaveniKeDni")
        End Set
    End Property
End Class

''' <summary>
''' Adds no elements of its own. Its XML content is exactly the ZadostAbstractType content, and only
''' the xsi:type value tells it apart from the other request types.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniZolusouType
    Inherits ZadostAbstractType
    
End Class

''' <summary>
''' Derives directly from PodaniAbstractType, not from ZadostAbstractType, so it has none of the
''' request fields. After the person and LekarVystavil come seven optional sections at Order 2 to 8.
''' Each is written only when it is not Nothing, so any combination of them, including none, reaches
''' the output.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniHolType
    Inherits PodaniAbstractType
    
    Private pojistenecField As PojistenecDpnType
    
    Private lekarVystavilField As LekarType
    
    Private zmenaMistaPobytuField As ZmenaMistaPobytuType
    
    Private zmenaDiagnozyField As ZmenaDiagnozyType
    
    Private poruseniLecebnehoRezimuField As PoruseniLecebnehoRezimuType
    
    Private predaniDoPeceField As PredaniDoPeceType
    
    Private prevzetiDoPeceField As PrevzetiDoPeceType
    
    Private zmenaVychazekField As ZmenaVychazekType
    
    Private zmenaHospitalizaceField As ZmenaHospitalizaceType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Pojistenec() As PojistenecDpnType
        Get
            Return Me.pojistenecField
        End Get
        Set
            Me.pojistenecField = Value
            Me.RaisePropertyChanged("Pojistenec")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property LekarVystavil() As LekarType
        Get
            Return Me.lekarVystavilField
        End Get
        Set
            Me.lekarVystavilField = Value
            Me.RaisePropertyChanged("LekarVystavil")
        End Set
    End Property
    
    ''' <summary>
    ''' Because the type is ZmenaMistaPobytuType, this one element carries the inherited address
    ''' parts followed by the optional validity dates.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ZmenaMistaPobytu() As ZmenaMistaPobytuType
        Get
            Return Me.zmenaMistaPobytuField
        End Get
        Set
            Me.zmenaMistaPobytuField = Value
            Me.RaisePropertyChanged("ZmenaMistaPobytu")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ZmenaDiagnozy() As ZmenaDiagnozyType
        Get
            Return Me.zmenaDiagnozyField
        End Get
        Set
            Me.zmenaDiagnozyField = Value
            Me.RaisePropertyChanged("ZmenaDiagnozy")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property PoruseniLecebnehoRezimu() As PoruseniLecebnehoRezimuType
        Get
            Return Me.poruseniLecebnehoRezimuField
        End Get
        Set
            Me.poruseniLecebnehoRezimuField = Value
            Me.RaisePropertyChanged("PoruseniLecebnehoRezimu")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PredaniDoPece() As PredaniDoPeceType
        Get
            Return Me.predaniDoPeceField
        End Get
        Set
            Me.predaniDoPeceField = Value
            Me.RaisePropertyChanged("PredaniDoPece")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property PrevzetiDoPece() As PrevzetiDoPeceType
        Get
            Return Me.prevzetiDoPeceField
        End Get
        Set
            Me.prevzetiDoPeceField = Value
            Me.RaisePropertyChanged("PrevzetiDoPece")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property ZmenaVychazek() As ZmenaVychazekType
        Get
            Return Me.zmenaVychazekField
        End Get
        Set
            Me.zmenaVychazekField = Value
            Me.RaisePropertyChanged("ZmenaVychazek")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property ZmenaHospitalizace() As ZmenaHospitalizaceType
        Get
            Return Me.zmenaHospitalizaceField
        End Get
        Set
            Me.zmenaHospitalizaceField = Value
            Me.RaisePropertyChanged("ZmenaHospitalizace")
        End Set
    End Property
End Class

''' <summary>
''' The smallest concrete message: the base header, then the person, then a single
''' PracovniNeschopnostTrvaniType section, each omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniPtdpnType
    Inherits PodaniAbstractType
    
    Private pojistenecField As PojistenecDpnType
    
    Private pracovniNeschopnostField As PracovniNeschopnostTrvaniType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Pojistenec() As PojistenecDpnType
        Get
            Return Me.pojistenecField
        End Get
        Set
            Me.pojistenecField = Value
            Me.RaisePropertyChanged("Pojistenec")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property PracovniNeschopnost() As PracovniNeschopnostTrvaniType
        Get
            Return Me.pracovniNeschopnostField
        End Get
        Set
            Me.pracovniNeschopnostField = Value
            Me.RaisePropertyChanged("PracovniNeschopnost")
        End Set
    End Property
End Class

''' <summary>
''' Concrete message that adds a PriznakType value, the person, an address, an employment
''' identification and a PracovniNeschopnostUkonceniType section, written in Order 0 to 4 after the
''' base header.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
Public Class PodaniRdpn3Type
    Inherits PodaniAbstractType
    
    Private opravnePodaniField As PriznakType
    
    Private pojistenecField As PojistenecDpnType
    
    ''' <summary>
    ''' Declared as AdresaDpnType, whose XmlInclude lists ZmenaMistaPobytuType. Assigning an
    ''' instance of that subclass here writes xsi:type on the element together with the extra
    ''' validity dates, and reading such XML restores the subclass.
    ''' </summary>
    Private adresaMistaPobytuField As AdresaDpnType
    
    Private zamestnaniField As IdentifikaceZamestnaniType
    
    Private pracovniNeschopnostField As PracovniNeschopnostUkonceniType
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property OpravnePodani() As PriznakType
        Get
            Return Me.opravnePodaniField
        End Get
        Set
            Me.opravnePodaniField = Value
            Me.RaisePropertyChanged("OpravnePodani")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Pojistenec() As PojistenecDpnType
        Get
            Return Me.pojistenecField
        End Get
        Set
            Me.pojistenecField = Value
            Me.RaisePropertyChanged("Pojistenec")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property AdresaMistaPobytu() As AdresaDpnType
        Get
            Return Me.adresaMistaPobytuField
        End Get
        Set
            Me.adresaMistaPobytuField = Value
            Me.RaisePropertyChanged("AdresaMistaPobytu")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Zamestnani() As IdentifikaceZamestnaniType
        Get
            Return Me.zamestnaniField
        End Get
        Set
            Me.zamestnaniField = Value
            Me.RaisePropertyChanged("Zamestnani")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property PracovniNeschopnost() As PracovniNeschopnostUkonceniType
        Get
            Return Me.pracovniNeschopnostField
        End Get
        Set
            Me.pracovniNeschopnostField = Value
            Me.RaisePropertyChanged("PracovniNeschopnost")
        End Set
    End Property
End Class

End Namespace
