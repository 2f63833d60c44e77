' Defines XmlSerializer data classes for a signed submission request and for a case record
' returned in responses. The request nests three levels. The outer object holds a data object and
' a signature. The data object holds one submission. The submission holds a person, an address and
' one of three alternative detail elements. Each setter stores its value and then raises
' PropertyChanged, either through the class's own helper or one it inherits. Element order and
' element names in the XML come entirely from the attributes on the properties.
Namespace NpPripravPodani

    ''' <summary>
    ''' This is the outer request element, bound to its own schema namespace; only the Signature
    ''' property overrides the namespace, and only for its own element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpdp1Type
        Inherits IkreDpnPozadavekAbstractType

        ''' <summary>
        ''' The backing fields hold the values directly; the properties add only change
        ''' notification.
        ''' </summary>
        Private pozadavekDataField As IkreNpPripravPodaniRpdp1DataType

        Private signatureField As SignatureType

        ''' <summary>
        ''' Order fixes the sequence of child elements, so PozadavekData is written before
        ''' Signature. Once one element member of a class has Order, XmlSerializer requires it on
        ''' all of them, so any new property here needs one too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkreNpPripravPodaniRpdp1DataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property

        ''' <summary>
        ''' Written in the XML digital signature namespace, after the data element; while it is
        ''' Nothing the element is left out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This class only links the outer request to the submission and holds nothing besides
    ''' PodaniRpdp1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpdp1DataType
        Inherits IkrPozadavekDataAbstractType

        Private podaniRpdp1Field As PodaniRpdp1Type

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniRpdp1() As PodaniRpdp1Type
            Get
                Return Me.podaniRpdp1Field
            End Get
            Set
                Me.podaniRpdp1Field = value
                Me.RaisePropertyChanged("PodaniRpdp1")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniRpdp1Type
        Inherits PodaniAbstractNpType

        Private osetrovanaOsobaField As PojistenecNpType

        Private adresaOsetrovaneOsobyField As AdresaNpType

        ''' <summary>
        ''' Typed Object because which of the three alternatives is present is decided by the
        ''' runtime type of the stored value.
        ''' </summary>
        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property OsetrovanaOsoba() As PojistenecNpType
            Get
                Return Me.osetrovanaOsobaField
            End Get
            Set
                Me.osetrovanaOsobaField = value
                Me.RaisePropertyChanged("OsetrovanaOsoba")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AdresaOsetrovaneOsoby() As AdresaNpType
            Get
                Return Me.adresaOsetrovaneOsobyField
            End Get
            Set
                Me.adresaOsetrovaneOsobyField = value
                Me.RaisePropertyChanged("AdresaOsetrovaneOsoby")
            End Set
        End Property

        ''' <summary>
        ''' When writing, the value's runtime type picks the element name: a
        ''' UkonceniHospitalizaceType instance becomes Hospitalizace, and a PredchoziRozhodnutiType
        ''' becomes NavazujiciRozhodnuti. When reading, the element name picks the type to create. A
        ''' value of any other type cannot be serialized, and Nothing omits the element. All three
        ''' share Order 2, so whichever one is present follows AdresaOsetrovaneOsoby.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Hospitalizace", GetType(UkonceniHospitalizaceType), Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("InkurabilniStav", GetType(InkurabilniStavType), Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("NavazujiciRozhodnuti", GetType(PredchoziRozhodnutiType), Order:=2)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes a person by Jmeno and Prijmeni, plus either a Date written as DatumNarozeni or a
    ''' String written as RodneCislo, and an optional Kontakt.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PojistenecNpType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private jmenoField As String

        Private prijmeniField As String

        Private itemField As Object

        Private kontaktField As KontaktType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property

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

        ''' <summary>
        ''' This choice works only because the two alternatives have different .NET types: a boxed
        ''' Date becomes DatumNarozeni and a String becomes RodneCislo. A second String alternative
        ''' could not be told apart this way. DataType date writes the value in date-only form and
        ''' drops the time of day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DatumNarozeni", GetType(Date), DataType:="date", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("RodneCislo", GetType(String), Order:=2)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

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
        ''' Declared here rather than inherited, because this class has no base type besides Object;
        ''' KontaktType repeats the same pattern.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Setters never compare old and new values, so this fires on every assignment, even an
        ''' unchanged one; RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Both members are optional strings; a Nothing value leaves its element out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class KontaktType
        Implements System.ComponentModel.INotifyPropertyChanged

        Private telefonField As String

        Private emailField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' This class cannot be created itself. The XmlInclude list tells XmlSerializer which concrete
    ''' types may appear where this base type is declared, and they are written with an xsi:type
    ''' marker. A new subclass must be added to the list, or serializing it through a base-typed
    ''' member fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PripadNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniOdpovedDataType))>  _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Shared by every subclass, which is why the PripadNpType setters can raise notifications
        ''' without declaring their own event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A case record for the response side. Its two Date members come with Specified flags, because
    ''' a value type cannot be left out of the XML by being Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PripadNpType
        Inherits IkrOdpovedDataAbstractType

        Private druhDavkyNpField As DruhDavkyNpType

        Private cisloRozhodnutiField As String

        Private rodneCisloField As String

        Private jmenoField As String

        Private prijmeniField As String

        ''' <summary>
        ''' While it is unset the field holds Date.MinValue, so the value alone cannot show whether
        ''' the element was present.
        ''' </summary>
        Private datumPapirovehoPodaniField As Date

        Private datumPapirovehoPodaniFieldSpecified As Boolean

        Private datumStornaField As Date

        Private datumStornaFieldSpecified As Boolean

        Private stavPripaduField As String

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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=5)>  _
        Public Property DatumPapirovehoPodani() As Date
            Get
                Return Me.datumPapirovehoPodaniField
            End Get
            Set
                Me.datumPapirovehoPodaniField = value
                Me.RaisePropertyChanged("DatumPapirovehoPodani")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer reads this property, named
        ''' after DatumPapirovehoPodani plus Specified, to decide whether to write that element, and
        ''' sets it to True when the element is read. Setting only the date therefore writes
        ''' nothing; the date and this flag must both be set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumPapirovehoPodaniSpecified() As Boolean
            Get
                Return Me.datumPapirovehoPodaniFieldSpecified
            End Get
            Set
                Me.datumPapirovehoPodaniFieldSpecified = value
                Me.RaisePropertyChanged("DatumPapirovehoPodaniSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Follows the same pattern as DatumPapirovehoPodani: it is written only while
        ''' DatumStornaSpecified is True, and the date-only form drops the time of day.
        ''' </summary>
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

        ''' <summary>
        ''' After reading XML without this element, the flag stays False and the date stays
        ''' Date.MinValue; the False flag, not the date, is what shows the element was absent.
        ''' </summary>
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

        ''' <summary>
        ''' Last in the element sequence; being a String, it is simply omitted when Nothing and
        ''' needs no flag.
        ''' </summary>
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

End Namespace
