' Defines a set of XML-serializable data classes: a submission record, a container that groups
' eight kinds of submission records, the current state of an incapacity record, an employment
' identification, and a full address with a subclass that adds an optional validity range.
' XmlSerializer turns each public property into a child element, in the sequence fixed by its
' Order value. Optional Date values are paired with a Boolean ...Specified flag, and that flag
' alone decides whether the element is written. Every setter stores its value and then raises
' PropertyChanged with the property name, so listeners see values assigned in code and values
' filled in while XML is being read. AdresaUplnaType registers its dated subclass, so either class
' can appear wherever the base type is declared.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace DpnVratDetailPripadu

    ''' <summary>
    ''' Adds five child elements, Order 0 to 4, which are written after any elements
    ''' PodaniAbstractType contributes, because XmlSerializer emits base-class members before
    ''' derived ones. The class declares no event or notification method of its own, so each setter
    ''' notifies through the RaisePropertyChanged it inherits from the base type. The XmlType
    ''' namespace places these elements in the message namespace, so input whose elements use a
    ''' different namespace does not bind to these properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PodaniRdpn1Type
        Inherits PodaniAbstractType

        Private opravnePodaniField As PriznakType

        Private pojistenecField As PojistenecDpnType

        Private adresaMistaPobytuField As AdresaDpnType

        Private zamestnaniField As IdentifikaceZamestnaniType

        Private pracovniNeschopnostField As PracovniNeschopnostZacatekType

        ''' <summary>
        ''' When this is Nothing the element is left out of the output, and when the element is
        ''' absent on reading the property stays Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set
                Me.opravnePodaniField = value
                ' The setter does not compare old and new values, so this fires on every
                ' assignment, including a repeat of the same value and each assignment
                ' XmlSerializer makes while reading.
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AdresaMistaPobytu() As AdresaDpnType
            Get
                Return Me.adresaMistaPobytuField
            End Get
            Set
                Me.adresaMistaPobytuField = value
                Me.RaisePropertyChanged("AdresaMistaPobytu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Zamestnani() As IdentifikaceZamestnaniType
            Get
                Return Me.zamestnaniField
            End Get
            Set
                Me.zamestnaniField = value
                Me.RaisePropertyChanged("Zamestnani")
            End Set
        End Property

        ''' <summary>
        ''' Order 4 is the highest value in this class, so a new property must take Order 5 or later
        ''' to be written last. Once Order is used, XmlSerializer requires it on every serialized
        ''' member of the class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PracovniNeschopnost() As PracovniNeschopnostZacatekType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups eight kinds of submission records, each held in its own array. Because
    ''' XmlElementAttribute is applied directly to an array property, each item becomes a repeated
    ''' sibling element with no wrapping element. For example, two PodaniRdpn1Type items and one
    ''' PodaniHolType item are written as PodaniRdpn1, PodaniRdpn1, PodaniHol. That order comes from
    ''' the Order values, not from the order in which the arrays were assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class NezpracovanaPodaniType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Each array is replaced as a whole through its setter. Changing a slot inside an existing
        ''' array bypasses the setter, so no PropertyChanged is raised for that change.
        ''' </summary>
        Private podaniRdpn1Field() As PodaniRdpn1Type

        Private podaniRdpn3Field() As PodaniRdpn3Type

        Private podaniPtdpnField() As PodaniPtdpnType

        Private podaniHolField() As PodaniHolType

        Private podaniZolusuField() As PodaniZolusuType

        Private podaniZolusouField() As PodaniZolusouType

        Private podaniZuspvyField() As PodaniZuspvyType

        Private podaniZpnpusField() As PodaniZpnpusType

        ''' <summary>
        ''' Each item is written as an element named PodaniRdpn1. A Nothing array writes no
        ''' elements, and an array holding zero items also writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PodaniRdpn1", Order:=0)>  _
        Public Property PodaniRdpn1() As PodaniRdpn1Type()
            Get
                Return Me.podaniRdpn1Field
            End Get
            Set
                Me.podaniRdpn1Field = value
                Me.RaisePropertyChanged("PodaniRdpn1")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("PodaniRdpn3", Order:=1)>  _
        Public Property PodaniRdpn3() As PodaniRdpn3Type()
            Get
                Return Me.podaniRdpn3Field
            End Get
            Set
                Me.podaniRdpn3Field = value
                Me.RaisePropertyChanged("PodaniRdpn3")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("PodaniPtdpn", Order:=2)>  _
        Public Property PodaniPtdpn() As PodaniPtdpnType()
            Get
                Return Me.podaniPtdpnField
            End Get
            Set
                Me.podaniPtdpnField = value
                Me.RaisePropertyChanged("PodaniPtdpn")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("PodaniHol", Order:=3)>  _
        Public Property PodaniHol() As PodaniHolType()
            Get
                Return Me.podaniHolField
            End Get
            Set
                Me.podaniHolField = value
                Me.RaisePropertyChanged("PodaniHol")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("PodaniZolusu", Order:=4)>  _
        Public Property PodaniZolusu() As PodaniZolusuType()
            Get
                Return Me.podaniZolusuField
            End Get
            Set
                Me.podaniZolusuField = value
                Me.RaisePropertyChanged("PodaniZolusu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("PodaniZolusou", Order:=5)>  _
        Public Property PodaniZolusou() As PodaniZolusouType()
            Get
                Return Me.podaniZolusouField
            End Get
            Set
                Me.podaniZolusouField = value
                Me.RaisePropertyChanged("PodaniZolusou")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("PodaniZuspvy", Order:=6)>  _
        Public Property PodaniZuspvy() As PodaniZuspvyType()
            Get
                Return Me.podaniZuspvyField
            End Get
            Set
                Me.podaniZuspvyField = value
                Me.RaisePropertyChanged("PodaniZuspvy")
            End Set
        End Property

        ''' <summary>
        ''' Order 7 is the last position, so PodaniZpnpus elements always follow all other record
        ''' kinds in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PodaniZpnpus", Order:=7)>  _
        Public Property PodaniZpnpus() As PodaniZpnpusType()
            Get
                Return Me.podaniZpnpusField
            End Get
            Set
                Me.podaniZpnpusField = value
                Me.RaisePropertyChanged("PodaniZpnpus")
            End Set
        End Property

        ''' <summary>
        ''' Handlers receive Me as sender and the changed property's name. In VB, RaiseEvent does
        ''' nothing when no handler is attached, so setters can run before anything subscribes.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This method is Protected so that subclasses can notify through the same event. The name
        ''' is passed as a plain string, so if a property is renamed and its setter literal is not
        ''' updated, listeners keep seeing the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds thirteen serialized members, Order 0 to 12: six dates, four LekarType records, one
    ''' text code and two nested objects. Four of the dates have a Specified flag. DatumVystaveni
    ''' and DatumNeschopenOd have no flag, so they are always written; if never assigned, they carry
    ''' the Date default, Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PracovniNeschopnostAktualniStavType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private datumVystaveniField As Date

        ''' <summary>
        ''' Date is a value type and cannot be Nothing, so the flag declared next is the only record
        ''' of whether this element exists.
        ''' </summary>
        Private datumVystaveniUkonceniField As Date

        ''' <summary>
        ''' XmlSerializer writes the paired date only while this flag is True, and it sets the flag
        ''' to True when it reads the element.
        ''' </summary>
        Private datumVystaveniUkonceniFieldSpecified As Boolean

        Private datumPotvrzeniTrvaniField As Date

        Private datumPotvrzeniTrvaniFieldSpecified As Boolean

        Private datumNeschopenOdField As Date

        Private datumNeschopenDoField As Date

        Private datumNeschopenDoFieldSpecified As Boolean

        Private datumVystaveniPotvrzeniField As Date

        Private datumVystaveniPotvrzeniFieldSpecified As Boolean

        Private lekarVystavilField As LekarType

        Private lekarPotvrdilField As LekarType

        Private lekarRozhodlField As LekarType

        Private lekarAktualniField As LekarType

        Private kodDiagnozyField As String

        Private upresneniNeschopnostiField As UpresneniNeschopnostiType

        Private vychazkyField As VychazkyType

        ''' <summary>
        ''' DataType date makes XmlSerializer write only the calendar part of the value. Any time of
        ''' day is dropped on output and comes back as midnight after reading.
        ''' </summary>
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

        ''' <summary>
        ''' Setting this date does not set DatumVystaveniUkonceniSpecified. The caller must also set
        ''' that flag to True, or the value is left out of the XML without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumVystaveniUkonceni() As Date
            Get
                Return Me.datumVystaveniUkonceniField
            End Get
            Set
                Me.datumVystaveniUkonceniField = value
                Me.RaisePropertyChanged("DatumVystaveniUkonceni")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore stops the flag from becoming an element of its own. The serializer finds it by
        ''' its name, the date property's name plus Specified, so renaming either one breaks the
        ''' pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVystaveniUkonceniSpecified() As Boolean
            Get
                Return Me.datumVystaveniUkonceniFieldSpecified
            End Get
            Set
                Me.datumVystaveniUkonceniFieldSpecified = value
                Me.RaisePropertyChanged("DatumVystaveniUkonceniSpecified")
            End Set
        End Property

        ''' <summary>
        ''' This date is written only while DatumPotvrzeniTrvaniSpecified is True. Each of the two
        ''' setters raises its own notification.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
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
        ''' If an object is reused after reading, a True left here from a previous document keeps
        ''' writing this date.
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
        ''' This date has no Specified companion, so the element is always emitted. An unassigned
        ''' value is written as the date part of Date.MinValue rather than being omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumNeschopenOd() As Date
            Get
                Return Me.datumNeschopenOdField
            End Get
            Set
                Me.datumNeschopenOdField = value
                Me.RaisePropertyChanged("DatumNeschopenOd")
            End Set
        End Property

        ''' <summary>
        ''' This date is optional and is controlled by DatumNeschopenDoSpecified. Nothing here
        ''' checks it against DatumNeschopenOd, so an end before the start is stored and written as
        ''' given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
        Public Property DatumNeschopenDo() As Date
            Get
                Return Me.datumNeschopenDoField
            End Get
            Set
                Me.datumNeschopenDoField = value
                Me.RaisePropertyChanged("DatumNeschopenDo")
            End Set
        End Property

        ''' <summary>
        ''' When this is False, DatumNeschopenDo is skipped on output even if it holds a real date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumNeschopenDoSpecified() As Boolean
            Get
                Return Me.datumNeschopenDoFieldSpecified
            End Get
            Set
                Me.datumNeschopenDoFieldSpecified = value
                Me.RaisePropertyChanged("DatumNeschopenDoSpecified")
            End Set
        End Property

        ''' <summary>
        ''' This date is written only when DatumVystaveniPotvrzeniSpecified is True, and it sits at
        ''' Order 5, between the dates and the LekarType members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=5)>  _
        Public Property DatumVystaveniPotvrzeni() As Date
            Get
                Return Me.datumVystaveniPotvrzeniField
            End Get
            Set
                Me.datumVystaveniPotvrzeniField = value
                Me.RaisePropertyChanged("DatumVystaveniPotvrzeni")
            End Set
        End Property

        ''' <summary>
        ''' This is the last of the four flags. Setting it to False is the way to drop the paired
        ''' date from the output; there is no Nothing to assign.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVystaveniPotvrzeniSpecified() As Boolean
            Get
                Return Me.datumVystaveniPotvrzeniFieldSpecified
            End Get
            Set
                Me.datumVystaveniPotvrzeniFieldSpecified = value
                Me.RaisePropertyChanged("DatumVystaveniPotvrzeniSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Each of the four LekarType members is written as its own element, even when two
        ''' properties hold the same instance, because XmlSerializer does not share references
        ''' between elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property LekarVystavil() As LekarType
            Get
                Return Me.lekarVystavilField
            End Get
            Set
                Me.lekarVystavilField = value
                Me.RaisePropertyChanged("LekarVystavil")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property LekarPotvrdil() As LekarType
            Get
                Return Me.lekarPotvrdilField
            End Get
            Set
                Me.lekarPotvrdilField = value
                Me.RaisePropertyChanged("LekarPotvrdil")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property LekarRozhodl() As LekarType
            Get
                Return Me.lekarRozhodlField
            End Get
            Set
                Me.lekarRozhodlField = value
                Me.RaisePropertyChanged("LekarRozhodl")
            End Set
        End Property

        ''' <summary>
        ''' A Nothing value here omits the element but does not affect the other three LekarType
        ''' members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property LekarAktualni() As LekarType
            Get
                Return Me.lekarAktualniField
            End Get
            Set
                Me.lekarAktualniField = value
                Me.RaisePropertyChanged("LekarAktualni")
            End Set
        End Property

        ''' <summary>
        ''' This is free text with no format check in this class. Nothing omits the element, while
        ''' an empty string writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property KodDiagnozy() As String
            Get
                Return Me.kodDiagnozyField
            End Get
            Set
                Me.kodDiagnozyField = value
                Me.RaisePropertyChanged("KodDiagnozy")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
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
        ''' Vychazky is the final element at Order 12, so it follows UpresneniNeschopnosti in every
        ''' document this class writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Vychazky() As VychazkyType
            Get
                Return Me.vychazkyField
            End Get
            Set
                Me.vychazkyField = value
                Me.RaisePropertyChanged("Vychazky")
            End Set
        End Property

        ''' <summary>
        ''' This class declares its own event, so handlers on one instance see only that instance's
        ''' changes.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds five elements, Order 0 to 4: four text members and one nested AdresaDpnType. Each
    ''' member is omitted when Nothing, so this class itself requires none of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class IdentifikaceZamestnaniDetailPripaduType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private idZamestnaniField As String

        Private nazevField As String

        Private variabilniSymbolField As String

        Private profeseField As String

        Private adresaField As AdresaDpnType

        ''' <summary>
        ''' DataType nonNegativeInteger names the schema type, but the property is a String, so the
        ''' value is carried as text and no numeric type's range limits the number of digits.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)>  _
        Public Property IdZamestnani() As String
            Get
                Return Me.idZamestnaniField
            End Get
            Set
                Me.idZamestnaniField = value
                Me.RaisePropertyChanged("IdZamestnani")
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

        ''' <summary>
        ''' VariabilniSymbol is kept as text, so it goes into the XML exactly as it was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property VariabilniSymbol() As String
            Get
                Return Me.variabilniSymbolField
            End Get
            Set
                Me.variabilniSymbolField = value
                Me.RaisePropertyChanged("VariabilniSymbol")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Profese() As String
            Get
                Return Me.profeseField
            End Get
            Set
                Me.profeseField = value
                Me.RaisePropertyChanged("Profese")
            End Set
        End Property

        ''' <summary>
        ''' This nested address is written as a child element of its own at Order 4, after the four
        ''' text members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Adresa() As AdresaDpnType
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds eleven text elements, Order 0 to 10, each omitted when Nothing. XmlInclude registers
    ''' AdresaUplnaSPlatnostiType. When a property typed as this class holds the subclass,
    ''' XmlSerializer writes it with an xsi:type attribute and reads such elements back as the
    ''' subclass. Without this registration, serializing a subclass instance would fail because the
    ''' type is not expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AdresaUplnaSPlatnostiType))>  _
    Public Class AdresaUplnaType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private uliceField As String

        Private cisloPopisneField As String

        Private cisloOrientacniField As String

        Private cisloDomuField As String

        Private nazevCastiObceField As String

        Private nazevMestskeCastiField As String

        Private nazevObceField As String

        Private postovniSmerovaciCisloField As String

        Private kodStatuField As String

        Private nazevStatuField As String

        Private nazevTypuAdresyField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                Me.uliceField = value
                Me.RaisePropertyChanged("Ulice")
            End Set
        End Property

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

        ''' <summary>
        ''' CisloDomu has its own Order slot after CisloPopisne and CisloOrientacni, so all three
        ''' can be present at once; nothing here makes them mutually exclusive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CisloDomu() As String
            Get
                Return Me.cisloDomuField
            End Get
            Set
                Me.cisloDomuField = value
                Me.RaisePropertyChanged("CisloDomu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NazevCastiObce() As String
            Get
                Return Me.nazevCastiObceField
            End Get
            Set
                Me.nazevCastiObceField = value
                Me.RaisePropertyChanged("NazevCastiObce")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NazevMestskeCasti() As String
            Get
                Return Me.nazevMestskeCastiField
            End Get
            Set
                Me.nazevMestskeCastiField = value
                Me.RaisePropertyChanged("NazevMestskeCasti")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property

        ''' <summary>
        ''' KodStatu and NazevStatu are independent strings. Setting one does not fill or check the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NazevStatu() As String
            Get
                Return Me.nazevStatuField
            End Get
            Set
                Me.nazevStatuField = value
                Me.RaisePropertyChanged("NazevStatu")
            End Set
        End Property

        ''' <summary>
        ''' Order 10 is the last base slot. The subclass's Order 0 and 1 still come after it,
        ''' because ordering is counted separately within each class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property NazevTypuAdresy() As String
            Get
                Return Me.nazevTypuAdresyField
            End Get
            Set
                Me.nazevTypuAdresyField = value
                Me.RaisePropertyChanged("NazevTypuAdresy")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This method is Protected, so AdresaUplnaSPlatnostiType raises its notifications through
        ''' this same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Adds an optional validity range after the inherited address. The base's eleven elements come
    ''' first, then AdresaOd and AdresaDo, up to thirteen elements in all. The class declares no
    ''' event and calls the inherited RaisePropertyChanged, so its changes reach the same
    ''' PropertyChanged handlers as the base properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AdresaUplnaSPlatnostiType
        Inherits AdresaUplnaType

        Private adresaOdField As Date

        ''' <summary>
        ''' The two ends of the range are independent: either, both or neither may be written.
        ''' Nothing here checks that AdresaOd comes before AdresaDo.
        ''' </summary>
        Private adresaOdFieldSpecified As Boolean

        Private adresaDoField As Date

        Private adresaDoFieldSpecified As Boolean

        ''' <summary>
        ''' This date is written only while AdresaOdSpecified is True. The DataType date setting
        ''' drops any time of day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property AdresaOd() As Date
            Get
                Return Me.adresaOdField
            End Get
            Set
                Me.adresaOdField = value
                Me.RaisePropertyChanged("AdresaOd")
            End Set
        End Property

        ''' <summary>
        ''' Assigning AdresaOd leaves this flag unchanged. Set it to True as well, or the start date
        ''' is not serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdresaOdSpecified() As Boolean
            Get
                Return Me.adresaOdFieldSpecified
            End Get
            Set
                Me.adresaOdFieldSpecified = value
                Me.RaisePropertyChanged("AdresaOdSpecified")
            End Set
        End Property

        ''' <summary>
        ''' AdresaDo is written only when AdresaDoSpecified is True. When the flag is False, the
        ''' range has no written end.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property AdresaDo() As Date
            Get
                Return Me.adresaDoField
            End Get
            Set
                Me.adresaDoField = value
                Me.RaisePropertyChanged("AdresaDo")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Reading a document that contains
        ''' AdresaDo sets the flag to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdresaDoSpecified() As Boolean
            Get
                Return Me.adresaDoFieldSpecified
            End Get
            Set
                Me.adresaDoFieldSpecified = value
                Me.RaisePropertyChanged("AdresaDoSpecified")
            End Set
        End Property
    End Class

End Namespace
