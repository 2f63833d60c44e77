' Defines the data classes that XmlSerializer maps to and from the IkrMessageTypes v1 XML
' namespace: incapacity records with start and end variants, employment identification, a domestic
' address, and a family of filing messages built on abstract bases. Each class keeps every value
' in a private backing field and exposes it through a property whose setter stores the value and
' then raises PropertyChanged with that property's name. XmlElement Order numbers fix element
' sequence inside each class, and the serializer writes a base class's elements before a derived
' class's, so Order restarts at 0 in every subclass. Abstract bases list their subclasses with
' XmlInclude so an xsi:type attribute can pick the concrete class. Optional value-type dates pair
' with an XmlIgnore'd Specified flag that decides whether the element is written.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.Xml.Serialization

Imports System.Security.Cryptography.X509Certificates
Imports System.Web

Imports System.ServiceModel.Channels
Imports MelvoVan.DpnPripravPodani


Namespace DpnPripravPodani

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PracovniNeschopnostUkonceniType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PracovniNeschopnostZacatekType)),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public MustInherit Class PracovniNeschopnostAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' XmlInclude on this abstract class lets a property declared as
        ''' PracovniNeschopnostAbstractType hold either subclass; the serializer tags it with
        ''' xsi:type and uses that tag to choose the class when reading, since the abstract type
        ''' itself cannot be created.
        ''' </summary>
        Private datumVystaveniField As Date

        ''' <summary>
        ''' Date is a value type, so an unset date still holds Date.MinValue and, having no
        ''' Specified partner, is written as 0001-01-01 rather than left out.
        ''' </summary>
        Private datumNeschopenOdField As Date

        ''' <summary>
        ''' Reference-typed members start as Nothing, and the serializer omits an element whose
        ''' value is Nothing because none of these XmlElement attributes sets IsNullable.
        ''' </summary>
        Private kodDiagnozyField As String

        Private lekarVystavilField As LekarType

        Private upresneniNeschopnostiField As UpresneniNeschopnostiType

        ''' <summary>
        ''' DataType "date" makes the serializer write only the calendar part, e.g. yyyy-MM-dd, so
        ''' any time of day stored here is lost on a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set(value As Date)
                Me.datumVystaveniField = value
                ' The event is raised after the store, so handlers that read the property see the
                ' new value; it fires on every set, even for an unchanged value, because old and
                ' new are never compared.
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property

        ''' <summary>
        ''' Order 1 puts this element right after DatumVystaveni; changing any Order value changes
        ''' the element sequence in the written XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
        Public Property DatumNeschopenOd() As Date
            Get
                Return Me.datumNeschopenOdField
            End Get
            Set(value As Date)
                Me.datumNeschopenOdField = value
                Me.RaisePropertyChanged("DatumNeschopenOd")
            End Set
        End Property

        ''' <summary>
        ''' Written as plain text; this class does not check the code's format or length.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set(value As String)
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
            End Set
        End Property

        ''' <summary>
        ''' Only replacing the whole object through this setter raises this class's PropertyChanged;
        ''' edits made on the referenced LekarType object itself do not reach this event.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property LekarVystavil() As LekarType
            Get
                Return Me.lekarVystavilField
            End Get
            Set(value As LekarType)
                Me.lekarVystavilField = value
                Me.RaisePropertyChanged("LekarVystavil")
            End Set
        End Property

        ''' <summary>
        ''' Last of the base elements; a subclass's Order 0 element is written immediately after it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property UpresneniNeschopnosti() As UpresneniNeschopnostiType
            Get
                Return Me.upresneniNeschopnostiField
            End Get
            Set(value As UpresneniNeschopnostiType)
                Me.upresneniNeschopnostiField = value
                Me.RaisePropertyChanged("UpresneniNeschopnosti")
            End Set
        End Property

        ''' <summary>
        ''' Declared here because the base is Object; subclasses notify through the protected
        ''' RaisePropertyChanged, since VB allows RaiseEvent only inside the class that declares the
        ''' event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no Nothing check is needed;
            ' the name passed must match the property name exactly or bound views will not
            ' refresh.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PracovniNeschopnostUkonceniType
        Inherits DpnPripravPodani.PracovniNeschopnostAbstractType

        ''' <summary>
        ''' These four elements follow the five inherited ones, giving DatumVystaveni,
        ''' DatumNeschopenOd, KodDiagnozy, LekarVystavil, UpresneniNeschopnosti, then
        ''' DatumVystaveniUkonceni, DatumNeschopenDo, KodKonecneDiagnozy, LekarRozhodl.
        ''' </summary>
        Private datumVystaveniUkonceniField As Date

        Private datumNeschopenDoField As Date

        Private kodKonecneDiagnozyField As String

        Private lekarRozhodlField As LekarType

        ''' <summary>
        ''' Order 0 here counts only within this class and does not clash with the base's Order 0,
        ''' because the base's elements are emitted as a block first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
        Public Property DatumVystaveniUkonceni() As Date
            Get
                Return Me.datumVystaveniUkonceniField
            End Get
            Set(value As Date)
                Me.datumVystaveniUkonceniField = value
                Me.RaisePropertyChanged("DatumVystaveniUkonceni")
            End Set
        End Property

        ''' <summary>
        ''' No Specified flag exists for this end date, so it is always serialized; leaving it unset
        ''' writes 0001-01-01.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
        Public Property DatumNeschopenDo() As Date
            Get
                Return Me.datumNeschopenDoField
            End Get
            Set(value As Date)
                Me.datumNeschopenDoField = value
                Me.RaisePropertyChanged("DatumNeschopenDo")
            End Set
        End Property

        ''' <summary>
        ''' Separate from the inherited KodDiagnozy; both are written, the base one earlier in the
        ''' sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property KodKonecneDiagnozy() As String
            Get
                Return Me.kodKonecneDiagnozyField
            End Get
            Set(value As String)
                Me.kodKonecneDiagnozyField = value
                Me.RaisePropertyChanged("KodKonecneDiagnozy")
            End Set
        End Property

        ''' <summary>
        ''' A second LekarType slot alongside the inherited LekarVystavil; the two may refer to
        ''' different objects or the same one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property LekarRozhodl() As LekarType
            Get
                Return Me.lekarRozhodlField
            End Get
            Set(value As LekarType)
                Me.lekarRozhodlField = value
                Me.RaisePropertyChanged("LekarRozhodl")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PracovniNeschopnostZacatekType
        Inherits DpnPripravPodani.PracovniNeschopnostAbstractType

        ''' <summary>
        ''' Paired with kontrolaDatumFieldSpecified; together the two fields represent an optional
        ''' date.
        ''' </summary>
        Private kontrolaDatumField As Date

        ''' <summary>
        ''' False by default, so KontrolaDatum stays out of the output until the caller sets
        ''' KontrolaDatumSpecified to True; when reading, the serializer sets it True if the element
        ''' is present.
        ''' </summary>
        Private kontrolaDatumFieldSpecified As Boolean

        Private vychazkyField As VychazkyType

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
        Public Property KontrolaDatum() As Date
            Get
                Return Me.kontrolaDatumField
            End Get
            Set(value As Date)
                ' Assigning the date does not touch KontrolaDatumSpecified; e.g. setting only
                ' KontrolaDatum leaves the flag False and the element is still omitted.
                Me.kontrolaDatumField = value
                Me.RaisePropertyChanged("KontrolaDatum")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML and exempts it from needing an Order; the
        ''' serializer still links it to KontrolaDatum by the Specified name suffix.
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
        ''' Written after KontrolaDatum whenever it is not Nothing, independent of
        ''' KontrolaDatumSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property Vychazky() As VychazkyType
            Get
                Return Me.vychazkyField
            End Get
            Set(value As VychazkyType)
                Me.vychazkyField = value
                Me.RaisePropertyChanged("Vychazky")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class IdentifikaceZamestnaniType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A root class outside both the incapacity and filing hierarchies, so it declares its own
        ''' event and raiser.
        ''' </summary>
        Private idZamestnaniField As String

        Private nazevField As String

        Private variabilniSymbolField As String

        Private profeseField As String

        Private adresaField As AdresaDpnType

        ''' <summary>
        ''' The serializer maps the nonNegativeInteger schema type to String, so the value is
        ''' carried as text, e.g. "00123" is stored and returned unchanged rather than turned into
        ''' 123.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>
        Public Property IdZamestnani() As String
            Get
                Return Me.idZamestnaniField
            End Get
            Set(value As String)
                Me.idZamestnaniField = value
                Me.RaisePropertyChanged("IdZamestnani")
            End Set
        End Property

        ''' <summary>
        ''' Order 1 through 4 fix the sequence Nazev, VariabilniSymbol, Profese, Adresa after
        ''' IdZamestnani.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set(value As String)
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set(value As String)
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property Profese() As String
            Get
                Return Me.profeseField
            End Get
            Set(value As String)
                Me.profeseField = value
                Me.RaisePropertyChanged("Profese")
            End Set
        End Property

        ''' <summary>
        ''' Serializes as a child element named Adresa holding AdresaDpnType's own ordered elements,
        ''' or is omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property Adresa() As AdresaDpnType
            Get
                Return Me.adresaField
            End Get
            Set(value As AdresaDpnType)
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same pattern as the other root classes; the sender is this instance, so one handler
        ''' attached to several objects can tell which one changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class AdresaDpnType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Every address part is a String, so house numbers and postal codes keep letters, spaces
        ''' or leading zeros exactly as entered.
        ''' </summary>
        Private uliceField As String

        Private cisloPopisneField As String

        Private cisloOrientacniField As String

        Private nazevObceField As String

        Private dodatekField As String

        Private postovniSmerovaciCisloField As String

        Private kodStatuField As String

        ''' <summary>
        ''' Element order is fixed as Ulice, CisloPopisne, CisloOrientacni, NazevObce, Dodatek,
        ''' PostovniSmerovaciCislo, KodStatu; only the Order values decide it, not where the
        ''' properties sit in source.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set(value As String)
                Me.uliceField = value
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property CisloPopisne() As String
            Get
                Return Me.cisloPopisneField
            End Get
            Set(value As String)
                Me.cisloPopisneField = value
                Me.RaisePropertyChanged("CisloPopisne")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property CisloOrientacni() As String
            Get
                Return Me.cisloOrientacniField
            End Get
            Set(value As String)
                Me.cisloOrientacniField = value
                Me.RaisePropertyChanged("CisloOrientacni")
            End Set
        End Property

        ''' <summary>
        ''' Any part left Nothing simply drops its element, so an address with no Ulice starts
        ''' directly with CisloPopisne.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set(value As String)
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property Dodatek() As String
            Get
                Return Me.dodatekField
            End Get
            Set(value As String)
                Me.dodatekField = value
                Me.RaisePropertyChanged("Dodatek")
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; a code entered with a space is written with the space, since nothing
        ''' here normalises it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set(value As String)
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property

        ''' <summary>
        ''' Last element of the address; any value is accepted as text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set(value As String)
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so only this class and any derived class can raise the change notification.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(ZadostAbstractType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZuspvyType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZpnpusType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusuType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusouType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniHolType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPtdpnType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRdpn3Type)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRdpn1Type)),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public MustInherit Class PodaniAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Three elements shared by every filing; each subclass's own elements follow them.
        ''' XmlInclude on this class lets a PodaniAbstractType reference hold any listed subclass,
        ''' written and read through xsi:type.
        ''' </summary>
        Private kodSSZField As String

        Private spravcePojisteniField As SpravcePojisteniType

        Private cisloRozhodnutiField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property KodSSZ() As String
            Get
                Return Me.kodSSZField
            End Get
            Set(value As String)
                Me.kodSSZField = value
                Me.RaisePropertyChanged("KodSSZ")
            End Set
        End Property

        ''' <summary>
        ''' Replacing the object here raises PropertyChanged; changing fields inside the referenced
        ''' SpravcePojisteniType does not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property SpravcePojisteni() As SpravcePojisteniType
            Get
                Return Me.spravcePojisteniField
            End Get
            Set(value As SpravcePojisteniType)
                Me.spravcePojisteniField = value
                Me.RaisePropertyChanged("SpravcePojisteni")
            End Set
        End Property

        ''' <summary>
        ''' Third and last shared element; ZadostAbstractType's Pojistenec or PodaniHolType's
        ''' Pojistenec comes right after it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set(value As String)
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so setters in ZadostAbstractType, PodaniHolType and the request classes notify
        ''' through this single event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZuspvyType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZpnpusType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusuType)),
    System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniZolusouType)),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public MustInherit Class ZadostAbstractType
        Inherits PodaniAbstractType

        ''' <summary>
        ''' Abstract middle layer for the request filings; its XmlInclude repeats the four request
        ''' types so they resolve when a member is declared as ZadostAbstractType. PodaniZolusouType
        ''' adds nothing, so its XML holds only these inherited elements plus the xsi:type tag.
        ''' </summary>
        Private pojistenecField As PojistenecDpnType

        Private lekarZazadalField As LekarType

        ''' <summary>
        ''' Unrelated to the DatumVystaveni on PracovniNeschopnostAbstractType; the two hierarchies
        ''' share no base besides Object.
        ''' </summary>
        Private datumVystaveniField As Date

        Private duvodZadostiField As String

        ''' <summary>
        ''' Both Nothing and an empty array write no Priloha elements.
        ''' </summary>
        Private prilohaField() As PrilohaZadostiType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set(value As PojistenecDpnType)
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property LekarZazadal() As LekarType
            Get
                Return Me.lekarZazadalField
            End Get
            Set(value As LekarType)
                Me.lekarZazadalField = value
                Me.RaisePropertyChanged("LekarZazadal")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set(value As Date)
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property DuvodZadosti() As String
            Get
                Return Me.duvodZadostiField
            End Get
            Set(value As String)
                Me.duvodZadostiField = value
                Me.RaisePropertyChanged("DuvodZadosti")
            End Set
        End Property

        ''' <summary>
        ''' Naming the element Priloha without XmlArray makes each item a sibling Priloha element
        ''' directly inside the filing, with no wrapping container; e.g. two attachments give two
        ''' consecutive Priloha elements after DuvodZadosti.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Priloha", Order:=4)>
        Public Property Priloha() As PrilohaZadostiType()
            Get
                Return Me.prilohaField
            End Get
            Set(value As PrilohaZadostiType())
                ' The array reference itself is stored; replacing an item inside it changes the
                ' held data without raising PropertyChanged.
                Me.prilohaField = value
                Me.RaisePropertyChanged("Priloha")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PodaniZuspvyType
        Inherits DpnPripravPodani.ZadostAbstractType

        ''' <summary>
        ''' Full sequence for this type: KodSSZ, SpravcePojisteni, CisloRozhodnuti, Pojistenec,
        ''' LekarZazadal, DatumVystaveni, DuvodZadosti, any Priloha, DatumVychazekOd, then
        ''' DatumVychazekDo when flagged.
        ''' </summary>
        Private datumVychazekOdField As Date

        Private datumVychazekDoField As Date

        ''' <summary>
        ''' Only the end date is optional; DatumVychazekOd has no flag and is always written.
        ''' </summary>
        Private datumVychazekDoFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
        Public Property DatumVychazekOd() As Date
            Get
                Return Me.datumVychazekOdField
            End Get
            Set(value As Date)
                Me.datumVychazekOdField = value
                Me.RaisePropertyChanged("DatumVychazekOd")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
        Public Property DatumVychazekDo() As Date
            Get
                Return Me.datumVychazekDoField
            End Get
            Set(value As Date)
                ' Assigning the end date alone leaves datumVychazekDoFieldSpecified False, so the
                ' element is still omitted.
                Me.datumVychazekDoField = value
                Me.RaisePropertyChanged("DatumVychazekDo")
            End Set
        End Property

        ''' <summary>
        ''' Must be set True after assigning DatumVychazekDo for the end date to appear in output;
        ''' the serializer sets it True on reading when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property DatumVychazekDoSpecified() As Boolean
            Get
                Return Me.datumVychazekDoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.datumVychazekDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumVychazekDoSpecified")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PodaniZpnpusType
        Inherits DpnPripravPodani.ZadostAbstractType

        ''' <summary>
        ''' Same optional-end-date pattern as PodaniZuspvyType: the start date is always written,
        ''' the end date only when DatumPobytuDoSpecified is True.
        ''' </summary>
        Private datumPobytuOdField As Date

        Private datumPobytuDoField As Date

        Private datumPobytuDoFieldSpecified As Boolean

        ''' <summary>
        ''' AdresaDpnZahrType, a different class from the AdresaDpnType used by
        ''' IdentifikaceZamestnaniType, though both are written under the element name Adresa.
        ''' </summary>
        Private adresaField As AdresaDpnZahrType

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
        Public Property DatumPobytuOd() As Date
            Get
                Return Me.datumPobytuOdField
            End Get
            Set(value As Date)
                Me.datumPobytuOdField = value
                Me.RaisePropertyChanged("DatumPobytuOd")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>
        Public Property DatumPobytuDo() As Date
            Get
                Return Me.datumPobytuDoField
            End Get
            Set(value As Date)
                Me.datumPobytuDoField = value
                Me.RaisePropertyChanged("DatumPobytuDo")
            End Set
        End Property

        ''' <summary>
        ''' Kept out of the XML by XmlIgnore; it only switches DatumPobytuDo on or off.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property DatumPobytuDoSpecified() As Boolean
            Get
                Return Me.datumPobytuDoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.datumPobytuDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumPobytuDoSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Written after DatumPobytuDo, or directly after DatumPobytuOd when the end date is not
        ''' flagged, and left out entirely when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property Adresa() As AdresaDpnZahrType
            Get
                Return Me.adresaField
            End Get
            Set(value As AdresaDpnZahrType)
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PodaniZolusuType
        Inherits DpnPripravPodani.ZadostAbstractType

        ''' <summary>
        ''' The one element this request adds, placed after any Priloha; with no Specified flag it
        ''' is always written, as 0001-01-01 if never set.
        ''' </summary>
        Private datumVystaveniKeDniField As Date

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>
        Public Property DatumVystaveniKeDni() As Date
            Get
                Return Me.datumVystaveniKeDniField
            End Get
            Set(value As Date)
                Me.datumVystaveniKeDniField = value
                Me.RaisePropertyChanged("DatumVystaveniKeDni")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PodaniZolusouType
        Inherits DpnPripravPodani.ZadostAbstractType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>
    Partial Public Class PodaniHolType
        Inherits DpnPripravPodani.PodaniAbstractType

        ''' <summary>
        ''' Derives straight from PodaniAbstractType, not ZadostAbstractType, so it has no
        ''' LekarZazadal, DatumVystaveni, DuvodZadosti or Priloha; its Pojistenec follows
        ''' CisloRozhodnuti.
        ''' </summary>
        Private pojistenecField As PojistenecDpnType

        Private lekarVystavilField As LekarType

        ''' <summary>
        ''' The seven change sections are independent slots; each is written only when not Nothing,
        ''' so one message carries whichever combination the caller fills in, from none to all
        ''' seven.
        ''' </summary>
        Private zmenaMistaPobytuField As ZmenaMistaPobytuType

        Private zmenaDiagnozyField As ZmenaDiagnozyType

        Private poruseniLecebnehoRezimuField As PoruseniLecebnehoRezimuType

        Private predaniDoPeceField As PredaniDoPeceType

        Private prevzetiDoPeceField As PrevzetiDoPeceType

        Private zmenaVychazekField As ZmenaVychazekType

        Private zmenaHospitalizaceField As ZmenaHospitalizaceType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set(value As PojistenecDpnType)
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>
        Public Property LekarVystavil() As LekarType
            Get
                Return Me.lekarVystavilField
            End Get
            Set(value As LekarType)
                Me.lekarVystavilField = value
                Me.RaisePropertyChanged("LekarVystavil")
            End Set
        End Property

        ''' <summary>
        ''' Orders 2 through 8 fix the sequence of the change sections no matter which ones are set;
        ''' an unset section just leaves a gap that the next set one closes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>
        Public Property ZmenaMistaPobytu() As ZmenaMistaPobytuType
            Get
                Return Me.zmenaMistaPobytuField
            End Get
            Set(value As ZmenaMistaPobytuType)
                Me.zmenaMistaPobytuField = value
                Me.RaisePropertyChanged("ZmenaMistaPobytu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>
        Public Property ZmenaDiagnozy() As ZmenaDiagnozyType
            Get
                Return Me.zmenaDiagnozyField
            End Get
            Set(value As ZmenaDiagnozyType)
                Me.zmenaDiagnozyField = value
                Me.RaisePropertyChanged("ZmenaDiagnozy")
            End Set
        End Property

        ''' <summary>
        ''' Written between ZmenaDiagnozy and PredaniDoPece when present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>
        Public Property PoruseniLecebnehoRezimu() As PoruseniLecebnehoRezimuType
            Get
                Return Me.poruseniLecebnehoRezimuField
            End Get
            Set(value As PoruseniLecebnehoRezimuType)
                Me.poruseniLecebnehoRezimuField = value
                Me.RaisePropertyChanged("PoruseniLecebnehoRezimu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>
        Public Property PredaniDoPece() As PredaniDoPeceType
            Get
                Return Me.predaniDoPeceField
            End Get
            Set(value As PredaniDoPeceType)
                Me.predaniDoPeceField = value
                Me.RaisePropertyChanged("PredaniDoPece")
            End Set
        End Property

        ''' <summary>
        ''' PredaniDoPece and PrevzetiDoPece are separate slots with separate types; both may be set
        ''' on the same message.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>
        Public Property PrevzetiDoPece() As PrevzetiDoPeceType
            Get
                Return Me.prevzetiDoPeceField
            End Get
            Set(value As PrevzetiDoPeceType)
                Me.prevzetiDoPeceField = value
                Me.RaisePropertyChanged("PrevzetiDoPece")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>
        Public Property ZmenaVychazek() As ZmenaVychazekType
            Get
                Return Me.zmenaVychazekField
            End Get
            Set(value As ZmenaVychazekType)
                Me.zmenaVychazekField = value
                Me.RaisePropertyChanged("ZmenaVychazek")
            End Set
        End Property

        ''' <summary>
        ''' Last element of this filing; nothing follows it in the serialized output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>
        Public Property ZmenaHospitalizace() As ZmenaHospitalizaceType
            Get
                Return Me.zmenaHospitalizaceField
            End Get
            Set(value As ZmenaHospitalizaceType)
                Me.zmenaHospitalizaceField = value
                Me.RaisePropertyChanged("ZmenaHospitalizace")
            End Set
        End Property
    End Class

End Namespace
