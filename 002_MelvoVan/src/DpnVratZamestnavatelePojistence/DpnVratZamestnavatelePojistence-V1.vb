' Defines XML-serializable classes for a response:
' IkrDpnVratZamestnavatelePojistenceVystupDataType holds an array of
' ZamestnaniZamestnavatelemDpnType records, and each record combines a ZamestnaniDpnType, a
' ZamestnavatelDpnType and an AdresaUplnaType. AplikacniStatusType separately carries a result
' code plus VysledekDetailType entries. XmlSerializer drives reading and writing: the Order values
' fix the element sequence, the XmlInclude attributes let a base-typed member carry a derived
' instance, and the Specified flags decide whether optional dates are written. Each class raises
' INotifyPropertyChanged on every property assignment through its own or an inherited
' RaisePropertyChanged. The classes only store and notify, and validate nothing.
Imports System.Xml.Serialization

Namespace DpnVratZamestnavatelePojistence
    
    ''' <summary>
    ''' XmlInclude registers AdresaUplnaSPlatnostiType with the serializer, so a member declared as
    ''' AdresaUplnaType can hold the derived instance. It is then written with an xsi:type attribute
    ''' and read back as the derived class. Without this attribute, serializing a derived instance
    ''' through a base-typed member throws an InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AdresaUplnaSPlatnostiType))>  _
    Public Class AdresaUplnaType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every address part is a plain String, so no length, format or code-list rule is enforced
        ''' here. A field left as Nothing makes the serializer omit that element.
        ''' </summary>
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
        
        ''' <summary>
        ''' Order 0 to 10 fixes the sequence of child elements in the written XML. XmlSerializer
        ''' requires that once one serialized member of a type uses Order, all of them do, so any
        ''' added property needs its own Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Ulice() As String
            Get
                Return Me.uliceField
            End Get
            Set
                ' The field is stored before the event fires, so a handler that reads Ulice inside
                ' PropertyChanged already sees the new value. The setter makes no equality check,
                ' so the event fires on every assignment, even when the value is unchanged.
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
        
        ''' <summary>
        ''' For this event, VB generates a hidden PropertyChangedEvent delegate field.
        ''' RaisePropertyChanged reads that field directly instead of using RaiseEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected, so the derived AdresaUplnaSPlatnostiType reuses it for its
        ''' date properties. Listeners identify the changed property only by the string passed, so
        ''' it must match the property name exactly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means a handler removed on another thread
            ' between the check and the call cannot cause a NullReferenceException. The local
            ' keeps the invocation list as it was at the copy.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing and nothing is invoked, so setters behave
            ' the same with or without listeners.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Extends the full address with AdresaOd and AdresaDo. Order restarts at 0 because it counts
    ''' only within this class, and the serializer writes the inherited address elements first,
    ''' followed by these two dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AdresaUplnaSPlatnostiType
        Inherits AdresaUplnaType
        
        ''' <summary>
        ''' Date is a value type and cannot be Nothing, so an unset AdresaOd holds Date.MinValue.
        ''' The companion Specified flag, not the value, records whether the element exists.
        ''' </summary>
        Private adresaOdField As Date
        
        Private adresaOdFieldSpecified As Boolean
        
        Private adresaDoField As Date
        
        Private adresaDoFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType "date" writes only the calendar part in yyyy-MM-dd form. Any time of day is
        ''' dropped on writing and is zero after reading.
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
        ''' XmlSerializer treats a Boolean named after a property plus "Specified" as its presence
        ''' flag. When the flag is False, AdresaOd is not written; when reading, the flag is set
        ''' True only if the element was present. Assigning AdresaOd leaves this flag untouched, so
        ''' the caller must set both, or the date is left out of the output. XmlIgnore keeps the
        ''' flag itself out of the XML.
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
        ''' AdresaDo follows the same rules as AdresaOd but is governed independently by
        ''' AdresaDoSpecified, so either date may appear without the other.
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
    
    ''' <summary>
    ''' Holds three string elements, written in the order IdentifikacniCisloOrganizace,
    ''' NazevZamestnavatele, VariabilniSymbol. Because they are strings rather than numbers, leading
    ''' zeros survive, and a Nothing value drops its element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZamestnavatelDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private identifikacniCisloOrganizaceField As String
        
        Private nazevZamestnavateleField As String
        
        Private variabilniSymbolField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property IdentifikacniCisloOrganizace() As String
            Get
                Return Me.identifikacniCisloOrganizaceField
            End Get
            Set
                Me.identifikacniCisloOrganizaceField = value
                Me.RaisePropertyChanged("IdentifikacniCisloOrganizace")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property NazevZamestnavatele() As String
            Get
                Return Me.nazevZamestnavateleField
            End Get
            Set
                Me.nazevZamestnavateleField = value
                Me.RaisePropertyChanged("NazevZamestnavatele")
            End Set
        End Property
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Of the two dates, only KonecVztahu has a presence flag, so the two behave differently on
    ''' serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZamestnaniDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Without a Specified companion, this element is always serialized. A value never assigned
        ''' goes out as the date part of Date.MinValue.
        ''' </summary>
        Private zacatekVztahuField As Date
        
        Private konecVztahuField As Date
        
        ''' <summary>
        ''' Reading sets this flag True only when KonecVztahu was present. While it is False,
        ''' KonecVztahu keeps whatever value it last had (Date.MinValue on a new object), and that
        ''' value is not written.
        ''' </summary>
        Private konecVztahuFieldSpecified As Boolean
        
        Private nazevDruhuCinnostiField As String
        
        Private idZamestnaniField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property ZacatekVztahu() As Date
            Get
                Return Me.zacatekVztahuField
            End Get
            Set
                Me.zacatekVztahuField = value
                Me.RaisePropertyChanged("ZacatekVztahu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property KonecVztahu() As Date
            Get
                Return Me.konecVztahuField
            End Get
            Set
                Me.konecVztahuField = value
                Me.RaisePropertyChanged("KonecVztahu")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KonecVztahuSpecified() As Boolean
            Get
                Return Me.konecVztahuFieldSpecified
            End Get
            Set
                Me.konecVztahuFieldSpecified = value
                Me.RaisePropertyChanged("KonecVztahuSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NazevDruhuCinnosti() As String
            Get
                Return Me.nazevDruhuCinnostiField
            End Get
            Set
                Me.nazevDruhuCinnostiField = value
                Me.RaisePropertyChanged("NazevDruhuCinnosti")
            End Set
        End Property
        
        ''' <summary>
        ''' xs:nonNegativeInteger has no upper bound, so it is held as a String. An identifier of
        ''' any length therefore fits without overflow, and this class performs no numeric check on
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=3)>  _
        Public Property IdZamestnani() As String
            Get
                Return Me.idZamestnaniField
            End Get
            Set
                Me.idZamestnaniField = value
                Me.RaisePropertyChanged("IdZamestnani")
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
    
    ''' <summary>
    ''' Writes one Zamestnani, one Zamestnavatel and one AdresaUplna in that order. PropertyChanged
    ''' here fires only when one of these references is replaced, not when a property inside the
    ''' referenced object changes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZamestnaniZamestnavatelemDpnType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private zamestnaniField As ZamestnaniDpnType
        
        Private zamestnavatelField As ZamestnavatelDpnType
        
        ''' <summary>
        ''' Because this member is typed as the base address class, it can hold an
        ''' AdresaUplnaSPlatnostiType instance. The XmlInclude on AdresaUplnaType lets the
        ''' serializer write and read that subtype here via xsi:type.
        ''' </summary>
        Private adresaUplnaField As AdresaUplnaType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Zamestnani() As ZamestnaniDpnType
            Get
                Return Me.zamestnaniField
            End Get
            Set
                Me.zamestnaniField = value
                Me.RaisePropertyChanged("Zamestnani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zamestnavatel() As ZamestnavatelDpnType
            Get
                Return Me.zamestnavatelField
            End Get
            Set
                Me.zamestnavatelField = value
                Me.RaisePropertyChanged("Zamestnavatel")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AdresaUplna() As AdresaUplnaType
            Get
                Return Me.adresaUplnaField
            End Get
            Set
                Me.adresaUplnaField = value
                Me.RaisePropertyChanged("AdresaUplna")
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
    
    ''' <summary>
    ''' Abstract base with no elements of its own; it only supplies the PropertyChanged plumbing
    ''' that derived types call. Its XmlInclude registers
    ''' IkrDpnVratZamestnavatelePojistenceVystupDataType for xsi:type handling. Because the class is
    ''' MustInherit, XML that does not name a concrete type cannot be deserialized into it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratZamestnavatelePojistenceVystupDataType))>  _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' This concrete type sits in its own XML namespace, unlike the shared message-types namespace
    ''' of the other classes. An xsi:type naming it is therefore qualified with that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratZamestnavatelePojistence:v1")>  _
    Public Class IkrDpnVratZamestnavatelePojistenceVystupDataType
        Inherits IkrOdpovedDataAbstractType
        
        ''' <summary>
        ''' The setter replaces the whole array and raises PropertyChanged. Changing or replacing an
        ''' element inside the existing array raises nothing.
        ''' </summary>
        Private zamestnaniZamestnavatelemField() As ZamestnaniZamestnavatelemDpnType
        
        ''' <summary>
        ''' Naming the element on an array member produces one ZamestnaniZamestnavatelem element per
        ''' entry, directly under the parent and with no wrapping element. For example, three
        ''' entries become three sibling elements in array order, and a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ZamestnaniZamestnavatelem", Order:=0)>  _
        Public Property ZamestnaniZamestnavatelem() As ZamestnaniZamestnavatelemDpnType()
            Get
                Return Me.zamestnaniZamestnavatelemField
            End Get
            Set
                Me.zamestnaniZamestnavatelemField = value
                Me.RaisePropertyChanged("ZamestnaniZamestnavatelem")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The first element of this type is a choice among three names: Item carries the text, and
    ''' ItemElementName records which name it is written under or was read from.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class VysledekDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private itemField As String
        
        Private itemElementNameField As ItemChoiceType
        
        Private popisField As String
        
        ''' <summary>
        ''' When writing, the serializer picks one of the three element names from ItemElementName.
        ''' When reading, it sets ItemElementName from whichever name it met. All three share Order
        ''' 0 because they fill the same slot, and DataType "token" maps the schema token type to a
        ''' String.
        ''' </summary>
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
        
        ''' <summary>
        ''' XmlIgnore keeps this value from ever appearing as an element of its own; it only steers
        ''' which name Item is written under. An enum field starts at its zero value, so an Item
        ''' assigned without setting ItemElementName is written under the name that zero value maps
        ''' to.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
        ''' <summary>
        ''' Popis takes Order 2 because Order 1 belongs to the ignored ItemElementName. The gap does
        ''' not change the written sequence, which is Item followed by Popis.
        ''' </summary>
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Written as VysledekKod followed by any number of VysledekDetail entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class AplikacniStatusType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private vysledekKodField As AplikacniStatusKodType
        
        Private vysledekDetailField() As VysledekDetailType
        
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
        
        ''' <summary>
        ''' Produces unwrapped, repeated VysledekDetail elements, one per array entry, and none when
        ''' the array is Nothing. As with the other arrays, altering entries in place raises no
        ''' notification.
        ''' </summary>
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
