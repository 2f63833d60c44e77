' Types of the DpnPripravPodani service reference that its callers use and no other piece of it holds:
' message contracts (one bare body element each), and types repeated
' from a sibling Dpn namespace with the same XML type.
Option Strict On
Option Explicit On

Namespace DpnPripravPodani
    
    ' Same type as DpnVratPripady.IkrPozadavekAbstractType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreDpnPozadavekAbstractType))>  _
    Public MustInherit Class IkrPozadavekAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' XmlInclude registers IkreDpnPozadavekAbstractType with XmlSerializer, so a member typed
        ''' as this MustInherit base can hold that derived type and is written with an xsi:type
        ''' naming it.
        ''' </summary>
        Private verzeSluzbyField As String

        ''' <summary>
        ''' verzeSluzby is written as an attribute on the request's root element, not as a child
        ''' element, so every request type deriving from this class carries the service version on
        ''' its root.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property verzeSluzby() As String
            Get
                Return Me.verzeSluzbyField
            End Get
            Set
                Me.verzeSluzbyField = value
                ' Every setter raises PropertyChanged after storing the value; setting the same
                ' value again raises it again, because nothing compares the old and new values.
                Me.RaisePropertyChanged("verzeSluzby")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden field VB keeps for the event; copying it to a
            ' local before the Nothing test means a handler removed on another thread between the
            ' test and the call cannot leave a Nothing delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
    End Class    
    ' Same type as DpnVratPripady.IkrPozadavekDataAbstractType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged


        ''' <summary>
        ''' This base has no serialized members; it only gives the VstupData classes below a common
        ''' XML base type and the change event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The same copy-then-test as in IkrPozadavekAbstractType; the leaf classes further
            ' down use RaiseEvent, which does the Nothing test itself.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
    End Class    
    ' Same type as DpnVratPodani.IkreDpnPozadavekAbstractType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnMessages:v1")>  _
    Public MustInherit Class IkreDpnPozadavekAbstractType
        Inherits IkrPozadavekAbstractType

        ''' <summary>
        ''' The header lives in this shared base, so every preparation request below gets
        ''' PozadavekHlavicka as its first element, ahead of its own PozadavekData and Signature.
        ''' </summary>
        Private pozadavekHlavickaField As IkreDpnPozadavekHlavickaType

        ''' <summary>
        ''' Order counts within each class; XmlSerializer writes base-class members before derived
        ''' ones, so a derived type's own Order 0 still comes after this header.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekHlavicka() As IkreDpnPozadavekHlavickaType
            Get
                Return Me.pozadavekHlavickaField
            End Get
            Set
                Me.pozadavekHlavickaField = value
                Me.RaisePropertyChanged("PozadavekHlavicka")
            End Set
        End Property
    End Class    
    ' Same type as DpnVratDetailPripadu.LekarType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class LekarType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Five texts describing the doctor and the care provider, written in the order NazevPzs,
        ''' IcoPzs, IczPzs, Icpe, JmenoLekare, as set by the Order values below.
        ''' </summary>
        Private nazevPzsField As String
        
        Private icoPzsField As String
        
        Private iczPzsField As String
        
        Private icpeField As String
        
        Private jmenoLekareField As String
        
        ''' <summary>
        ''' Once one element of a class has an Order, XmlSerializer requires an Order on every
        ''' element of that class, which is why each property here carries one.
        ''' </summary>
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
        Public Property IcoPzs() As String
            Get
                Return Me.icoPzsField
            End Get
            Set
                Me.icoPzsField = value
                Me.RaisePropertyChanged("IcoPzs")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so this method needs no explicit
        ''' Nothing test.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class    
    ' Same type as DpnVratDetailPripadu.IntervalVychazekType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class IntervalVychazekType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CasOd and CasDo are plain strings; nothing in this class parses or checks them as times,
        ''' so the text goes into the XML exactly as assigned.
        ''' </summary>
        Private casOdField As String
        
        Private casDoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CasOd() As String
            Get
                Return Me.casOdField
            End Get
            Set
                Me.casOdField = value
                Me.RaisePropertyChanged("CasOd")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CasDo() As String
            Get
                Return Me.casDoField
            End Get
            Set
                Me.casDoField = value
                Me.RaisePropertyChanged("CasDo")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class    
    ' Same type as DpnVratPodani.PodaniPtdpnType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PodaniPtdpnType
        Inherits PodaniAbstractType

        ''' <summary>
        ''' The base is PodaniAbstractType, so these two elements follow the base-class members in
        ''' the XML, and the RaisePropertyChanged used below is inherited from that base.
        ''' </summary>
        Private pojistenecField As PojistenecDpnType

        Private pracovniNeschopnostField As PracovniNeschopnostTrvaniType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set(ByVal value As PojistenecDpnType)
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        ''' <summary>
        ''' Holds PracovniNeschopnostTrvaniType, whereas PodaniRdpn3Type below holds
        ''' PracovniNeschopnostUkonceniType in its PracovniNeschopnost element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property PracovniNeschopnost() As PracovniNeschopnostTrvaniType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set(ByVal value As PracovniNeschopnostTrvaniType)
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class    
    ' Same type as DpnVratPodani.PodaniRdpn3Type (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PodaniRdpn3Type
        Inherits PodaniAbstractType

        ''' <summary>
        ''' Element order for this submission: OpravnePodani, Pojistenec, AdresaMistaPobytu,
        ''' Zamestnani, PracovniNeschopnost, as the Order values 0 to 4 fix it.
        ''' </summary>
        Private opravnePodaniField As PriznakType

        Private pojistenecField As PojistenecDpnType

        Private adresaMistaPobytuField As AdresaDpnType

        Private zamestnaniField As IdentifikaceZamestnaniType

        Private pracovniNeschopnostField As PracovniNeschopnostUkonceniType

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set(ByVal value As PriznakType)
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set(ByVal value As PojistenecDpnType)
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property AdresaMistaPobytu() As AdresaDpnType
            Get
                Return Me.adresaMistaPobytuField
            End Get
            Set(ByVal value As AdresaDpnType)
                Me.adresaMistaPobytuField = value
                Me.RaisePropertyChanged("AdresaMistaPobytu")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property Zamestnani() As IdentifikaceZamestnaniType
            Get
                Return Me.zamestnaniField
            End Get
            Set(ByVal value As IdentifikaceZamestnaniType)
                Me.zamestnaniField = value
                Me.RaisePropertyChanged("Zamestnani")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property PracovniNeschopnost() As PracovniNeschopnostUkonceniType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set(ByVal value As PracovniNeschopnostUkonceniType)
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class    
    ' Same type as DpnVratDetailPripadu.PrevzetiDoPeceType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrevzetiDoPeceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private prevzetiDoPeceField As PriznakType
        
        ''' <summary>
        ''' DatumZmeny is a Date, which can never be Nothing, so its absence is expressed by
        ''' DatumZmenySpecified: XmlSerializer writes the element only when the flag is True, and
        ''' sets the flag to True when it reads a document that has the element.
        ''' </summary>
        Private datumZmenyField As Date
        
        Private datumZmenyFieldSpecified As Boolean
        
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
        ''' DataType "date" writes only the calendar date in yyyy-MM-dd form and drops the time of
        ''' day.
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Example: DatumZmeny is set but the flag
        ''' stays False, and no date is sent at all.
        ''' </summary>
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
    ' Same type as DpnVratDetailPripadu.PrilohaZadostiType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrilohaZadostiType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private druhPrilohyField As DruhPrilohyType
        
        Private nazevField As String
        
        ''' <summary>
        ''' Soubor is the file element itself; its attributes and Base64 content are defined by
        ''' PrilohaZadostiTypeSoubor below.
        ''' </summary>
        Private souborField As PrilohaZadostiTypeSoubor
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DruhPrilohy() As DruhPrilohyType
            Get
                Return Me.druhPrilohyField
            End Get
            Set
                Me.druhPrilohyField = value
                Me.RaisePropertyChanged("DruhPrilohy")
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Soubor() As PrilohaZadostiTypeSoubor
            Get
                Return Me.souborField
            End Get
            Set
                Me.souborField = value
                Me.RaisePropertyChanged("Soubor")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class    
    ' Same type as DpnVratDetailPripadu.PrilohaZadostiTypeSoubor (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class PrilohaZadostiTypeSoubor
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' AnonymousType True maps this class to the inline type of the Soubor element, so it has
        ''' no XML type name of its own and cannot be used under xsi:type.
        ''' </summary>
        Private mimeTypField As String
        
        Private nazevSouboruField As String
        
        Private velikostSouboruField As String
        
        Private valueField() As Byte
        
        ''' <summary>
        ''' mimeTyp, nazevSouboru and velikostSouboru become attributes of the Soubor element, while
        ''' Value becomes its text content.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property mimeTyp() As String
            Get
                Return Me.mimeTypField
            End Get
            Set
                Me.mimeTypField = value
                Me.RaisePropertyChanged("mimeTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property nazevSouboru() As String
            Get
                Return Me.nazevSouboruField
            End Get
            Set
                Me.nazevSouboruField = value
                Me.RaisePropertyChanged("nazevSouboru")
            End Set
        End Property
        
        ''' <summary>
        ''' The size is a string marked nonNegativeInteger for the schema; nothing here checks that
        ''' the assigned text is a number or that it matches the length of Value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="nonNegativeInteger")>  _
        Public Property velikostSouboru() As String
            Get
                Return Me.velikostSouboruField
            End Get
            Set
                Me.velikostSouboruField = value
                Me.RaisePropertyChanged("velikostSouboru")
            End Set
        End Property
        
        ''' <summary>
        ''' The bytes are written as Base64 text inside the element, four characters for every three
        ''' bytes, so a 300-byte file travels as 400 characters.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="base64Binary")>  _
        Public Property Value() As Byte()
            Get
                Return Me.valueField
            End Get
            Set
                ' The array is stored as given, not copied, so changing its bytes later changes
                ' what is sent without raising PropertyChanged.
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class    
    ' Same type as DpnVratDetailPripadu.ZmenaHospitalizaceType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaHospitalizaceType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' HospitalizaceOd has no Specified flag, so it is always written, as 0001-01-01 if never
        ''' set; only HospitalizaceDo can be left out, through its flag.
        ''' </summary>
        Private hospitalizaceOdField As Date
        
        Private hospitalizaceDoField As Date
        
        Private hospitalizaceDoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property HospitalizaceOd() As Date
            Get
                Return Me.hospitalizaceOdField
            End Get
            Set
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
                Me.hospitalizaceDoField = value
                Me.RaisePropertyChanged("HospitalizaceDo")
            End Set
        End Property
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class    
    ' Same type as DpnVratDetailPripadu.ZmenaVychazekType (same XML type).
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")>  _
    Public Class ZmenaVychazekType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each date has its own Specified flag, so either end of the range can be omitted on its
        ''' own; a date and its flag have to be set together for the date to be sent.
        ''' </summary>
        Private datumVychazkyOdField As Date
        
        Private datumVychazkyOdFieldSpecified As Boolean
        
        Private datumVychazkyDoField As Date
        
        Private datumVychazkyDoFieldSpecified As Boolean
        
        Private intervalVychazekField() As IntervalVychazekType
        
        Private povoleniVychazekField As PriznakType
        
        Private zruseniVychazekField As PriznakType
        
        Private individualniVychazkyField As PriznakType
        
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumVychazkyOdSpecified() As Boolean
            Get
                Return Me.datumVychazkyOdFieldSpecified
            End Get
            Set
                Me.datumVychazkyOdFieldSpecified = value
                Me.RaisePropertyChanged("DatumVychazkyOdSpecified")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' The array becomes repeated IntervalVychazek elements directly inside this element, one
        ''' per item, with no wrapping list element; a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IntervalVychazek", Order:=2)>  _
        Public Property IntervalVychazek() As IntervalVychazekType()
            Get
                Return Me.intervalVychazekField
            End Get
            Set
                Me.intervalVychazekField = value
                Me.RaisePropertyChanged("IntervalVychazek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PovoleniVychazek() As PriznakType
            Get
                Return Me.povoleniVychazekField
            End Get
            Set
                Me.povoleniVychazekField = value
                Me.RaisePropertyChanged("PovoleniVychazek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ZruseniVychazek() As PriznakType
            Get
                Return Me.zruseniVychazekField
            End Get
            Set
                Me.zruseniVychazekField = value
                Me.RaisePropertyChanged("ZruseniVychazek")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property IndividualniVychazky() As PriznakType
            Get
                Return Me.individualniVychazkyField
            End Get
            Set
                Me.individualniVychazkyField = value
                Me.RaisePropertyChanged("IndividualniVychazky")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class    
    ''' <summary>
    ''' Request contracts for the client's eight operations: in each one the single field's name
    ''' becomes the element placed directly in the SOAP body, in the IkreDpnPripravPodani v1
    ''' namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniRdpn1Request
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniRdpn1 As IkreDpnPripravPodaniRdpn1Type
    End Class
    
    ''' <summary>
    ''' This is the only response contract the client below uses: all eight operations return it,
    ''' and the answer is its single IkreDpnPripravPodaniOdpoved member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniRdpn1Response
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniOdpoved As IkreDpnPripravPodaniOdpovedType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniRdpn3Request
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniRdpn3 As IkreDpnPripravPodaniRdpn3Type
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniPtdpnRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniPtdpn As IkreDpnPripravPodaniPtdpnType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniHolRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniHol As IkreDpnPripravPodaniHolType
    End Class
    
    ''' <summary>
    ''' Zolusu here and Zolusou below are separate operations whose names differ by one letter;
    ''' their request and data types differ as well, so choosing the wrong one gives a type error
    ''' rather than a wrong message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniZolusuRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniZolusu As IkreDpnPripravPodaniZolusuType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniZolusouRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniZolusou As IkreDpnPripravPodaniZolusouType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniZuspvyRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniZuspvy As IkreDpnPripravPodaniZuspvyType
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IkreDpnPripravPodaniZpnpusRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1", Order:=0)>  _
        Public IkreDpnPripravPodaniZpnpus As IkreDpnPripravPodaniZpnpusType
    End Class
    
    ''' <summary>
    ''' XML sequence of this request: the verzeSluzby attribute on the root, then PozadavekHlavicka
    ''' from the base, then PozadavekData, then Signature in the xmldsig namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniRdpn3Type
        Inherits IkreDpnPozadavekAbstractType
        
        ''' <summary>
        ''' Both fields start as Nothing, and a Nothing member writes no element, so a request sent
        ''' without PozadavekData carries no data element at all.
        ''' </summary>
        Private pozadavekDataField As IkrDpnPripravPodaniRdpn3VstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniRdpn3VstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        ''' <summary>
        ''' SignatureType has no members, so a non-Nothing value would be written as an empty
        ''' Signature element; while the value is Nothing, nothing is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    ''' The data level wraps exactly one PodaniRdpn3, so one call carries one submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniRdpn3VstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniRdpn3Field As PodaniRdpn3Type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniRdpn3() As PodaniRdpn3Type
            Get
                Return Me.podaniRdpn3Field
            End Get
            Set
                Me.podaniRdpn3Field = value
                Me.RaisePropertyChanged("PodaniRdpn3")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The same three-level shape as Rdpn3 (root, then PozadavekData, then the submission), so code
    ''' that fills the header through IkreDpnPozadavekAbstractType serves every request kind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniPtdpnType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnPripravPodaniPtdpnVstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniPtdpnVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    ''' PodaniPtdpn holds the PodaniPtdpnType declared earlier in this file, so its Pojistenec and
    ''' PracovniNeschopnost are written inside this element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniPtdpnVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniPtdpnField As PodaniPtdpnType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniPtdpn() As PodaniPtdpnType
            Get
                Return Me.podaniPtdpnField
            End Get
            Set
                Me.podaniPtdpnField = value
                Me.RaisePropertyChanged("PodaniPtdpn")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Hol request: the version goes on this root object through the inherited verzeSluzby
    ''' attribute, and the header through the inherited PozadavekHlavicka.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniHolType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnPripravPodaniHolVstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniHolVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    ''' An instance whose PodaniHol is still Nothing serializes as an empty PozadavekData element;
    ''' only a Nothing data object drops the element completely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniHolVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniHolField As PodaniHolType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniHol() As PodaniHolType
            Get
                Return Me.podaniHolField
            End Get
            Set
                Me.podaniHolField = value
                Me.RaisePropertyChanged("PodaniHol")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Zolusu request, with the same order of header, data and signature as the other request
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniZolusuType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnPripravPodaniZolusuVstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniZolusuVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    ''' Carries one PodaniZolusu; the type name the client reports for it elsewhere, after "Podani"
    ''' and "Type" are stripped, is ZOLUSU.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniZolusuVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniZolusuField As PodaniZolusuType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniZolusu() As PodaniZolusuType
            Get
                Return Me.podaniZolusuField
            End Get
            Set
                Me.podaniZolusuField = value
                Me.RaisePropertyChanged("PodaniZolusu")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Zolusou request: the member names match Zolusu's, but every type name carries the extra "o".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniZolusouType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnPripravPodaniZolusouVstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniZolusouVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniZolusouVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniZolusouField As PodaniZolusouType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniZolusou() As PodaniZolusouType
            Get
                Return Me.podaniZolusouField
            End Get
            Set
                Me.podaniZolusouField = value
                Me.RaisePropertyChanged("PodaniZolusou")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Zuspvy request; the header object is created and filled by the caller, and this class only
    ''' holds the reference to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniZuspvyType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnPripravPodaniZuspvyVstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniZuspvyVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    ''' Wraps one PodaniZuspvy; as with every data class here, the object is sent as assigned, with
    ''' no check of its contents.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniZuspvyVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniZuspvyField As PodaniZuspvyType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniZuspvy() As PodaniZuspvyType
            Get
                Return Me.podaniZuspvyField
            End Get
            Set
                Me.podaniZuspvyField = value
                Me.RaisePropertyChanged("PodaniZuspvy")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Zpnpus request, the last of the eight request shapes, built like the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkreDpnPripravPodaniZpnpusType
        Inherits IkreDpnPozadavekAbstractType
        
        Private pozadavekDataField As IkrDpnPripravPodaniZpnpusVstupDataType
        Private signatureField As SignatureType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PozadavekData() As IkrDpnPripravPodaniZpnpusVstupDataType
            Get
                Return Me.pozadavekDataField
            End Get
            Set
                Me.pozadavekDataField = value
                Me.RaisePropertyChanged("PozadavekData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=1)>  _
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
    ''' Wraps one PodaniZpnpus, serialized inside PozadavekData in the IkreDpnPripravPodani v1
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnPripravPodani:v1")>  _
    Public Class IkrDpnPripravPodaniZpnpusVstupDataType
        Inherits IkrPozadavekDataAbstractType
        
        Private podaniZpnpusField As PodaniZpnpusType
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniZpnpus() As PodaniZpnpusType
            Get
                Return Me.podaniZpnpusField
            End Get
            Set
                Me.podaniZpnpusField = value
                Me.RaisePropertyChanged("PodaniZpnpus")
            End Set
        End Property
    End Class
    
    ' xmldsig Signature: the DPN code declares it on requests but never fills it.
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Class SignatureType
    End Class
    
    ''' <summary>
    ''' Each operation appears twice: once as the interface method, which passes a request contract
    ''' to the channel, and once as a public method that takes the bare request type and returns the
    ''' bare answer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IkreDpnPripravPodaniPortTypev1Client
        Inherits System.ServiceModel.ClientBase(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1)
        Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1
        
        ''' <summary>
        ''' Without arguments the client takes its endpoint for this contract from the application
        ''' config; WCF throws if the config has no such endpoint or has more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint from the config, for when several endpoints are defined for
        ''' this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Builds the client in code, with no config entry; the binding and the address must match
        ''' what the service expects.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' An interface implementation under a long name: EditorBrowsable Advanced hides it from
        ''' IntelliSense but it stays public, and Channel creates the channel on first use and opens
        ''' it implicitly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniRdpn1(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Request) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn1
            Return MyBase.Channel.IkreDpnPripravPodaniRdpn1(request)
        End Function
        
        ''' <summary>
        ''' Path: the caller's IkreDpnPripravPodaniRdpn1Type becomes the only member of a new
        ''' request contract, the contract is sent, and the answer member of the reply is returned.
        ''' </summary>
        Public Function IkreDpnPripravPodaniRdpn1(ByVal IkreDpnPripravPodaniRdpn11 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Type) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Request = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Request()
            inValue.IkreDpnPripravPodaniRdpn1 = IkreDpnPripravPodaniRdpn11
            ' Because the interface method is implemented under a different name, the cast to the
            ' contract interface is how this method reaches the message-level method above.
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniRdpn1(inValue)
            ' A reply without its body member yields Nothing here, so callers test the result
            ' before reading it.
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        ''' <summary>
        ''' Async exists only at the message level: awaiting it gives the response contract, and the
        ''' caller reads IkreDpnPripravPodaniOdpoved from it, because no unwrapping async method
        ''' exists.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniRdpn1Async(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Request) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn1Async
            Return MyBase.Channel.IkreDpnPripravPodaniRdpn1Async(request)
        End Function
        
        ''' <summary>
        ''' Rdpn3 also returns IkreDpnPripravPodaniRdpn1Response, the shared response contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniRdpn3(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn3Request) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn3
            Return MyBase.Channel.IkreDpnPripravPodaniRdpn3(request)
        End Function
        
        ''' <summary>
        ''' The Rdpn3 type is wrapped in IkreDpnPripravPodaniRdpn3Request, and the answer has the
        ''' same IkreDpnPripravPodaniOdpovedType as for Rdpn1, so one result handler can serve every
        ''' operation.
        ''' </summary>
        Public Function IkreDpnPripravPodaniRdpn3(ByVal IkreDpnPripravPodaniRdpn31 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn3Type) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn3Request = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn3Request()
            inValue.IkreDpnPripravPodaniRdpn3 = IkreDpnPripravPodaniRdpn31
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniRdpn3(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        ''' <summary>
        ''' The Task completes with the shared response contract, and service or transport errors
        ''' surface when it is awaited.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniRdpn3Async(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn3Request) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn3Async
            Return MyBase.Channel.IkreDpnPripravPodaniRdpn3Async(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniPtdpn(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPtdpnRequest) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniPtdpn
            Return MyBase.Channel.IkreDpnPripravPodaniPtdpn(request)
        End Function
        
        ''' <summary>
        ''' Ptdpn follows the Rdpn1 path: wrap the request, call through the interface, return the
        ''' answer member.
        ''' </summary>
        Public Function IkreDpnPripravPodaniPtdpn(ByVal IkreDpnPripravPodaniPtdpn1 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPtdpnType) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPtdpnRequest = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPtdpnRequest()
            inValue.IkreDpnPripravPodaniPtdpn = IkreDpnPripravPodaniPtdpn1
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniPtdpn(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniPtdpnAsync(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPtdpnRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniPtdpnAsync
            Return MyBase.Channel.IkreDpnPripravPodaniPtdpnAsync(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniHol(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniHolRequest) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniHol
            Return MyBase.Channel.IkreDpnPripravPodaniHol(request)
        End Function
        
        ''' <summary>
        ''' Hol: every call on one client instance goes through the same channel, so several
        ''' operations can use one client before it is closed.
        ''' </summary>
        Public Function IkreDpnPripravPodaniHol(ByVal IkreDpnPripravPodaniHol1 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniHolType) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniHolRequest = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniHolRequest()
            inValue.IkreDpnPripravPodaniHol = IkreDpnPripravPodaniHol1
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniHol(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniHolAsync(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniHolRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniHolAsync
            Return MyBase.Channel.IkreDpnPripravPodaniHolAsync(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZolusu(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusuRequest) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusu
            Return MyBase.Channel.IkreDpnPripravPodaniZolusu(request)
        End Function
        
        ''' <summary>
        ''' Zolusu: exceptions from the channel, such as service errors, timeouts or a missing
        ''' certificate, reach the caller directly, because nothing here catches them.
        ''' </summary>
        Public Function IkreDpnPripravPodaniZolusu(ByVal IkreDpnPripravPodaniZolusu1 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusuType) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusuRequest = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusuRequest()
            inValue.IkreDpnPripravPodaniZolusu = IkreDpnPripravPodaniZolusu1
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniZolusu(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZolusuAsync(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusuRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusuAsync
            Return MyBase.Channel.IkreDpnPripravPodaniZolusuAsync(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZolusou(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusouRequest) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusou
            Return MyBase.Channel.IkreDpnPripravPodaniZolusou(request)
        End Function
        
        ''' <summary>
        ''' Zolusou takes IkreDpnPripravPodaniZolusouType, so passing the Zolusu type here does not
        ''' compile.
        ''' </summary>
        Public Function IkreDpnPripravPodaniZolusou(ByVal IkreDpnPripravPodaniZolusou1 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusouType) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusouRequest = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusouRequest()
            inValue.IkreDpnPripravPodaniZolusou = IkreDpnPripravPodaniZolusou1
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniZolusou(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZolusouAsync(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZolusouRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusouAsync
            Return MyBase.Channel.IkreDpnPripravPodaniZolusouAsync(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZuspvy(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZuspvyRequest) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZuspvy
            Return MyBase.Channel.IkreDpnPripravPodaniZuspvy(request)
        End Function
        
        ''' <summary>
        ''' Zuspvy: the request is sent as it stands, with no check that the header or data is set;
        ''' an unset part is simply missing from the XML.
        ''' </summary>
        Public Function IkreDpnPripravPodaniZuspvy(ByVal IkreDpnPripravPodaniZuspvy1 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZuspvyType) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZuspvyRequest = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZuspvyRequest()
            inValue.IkreDpnPripravPodaniZuspvy = IkreDpnPripravPodaniZuspvy1
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniZuspvy(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZuspvyAsync(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZuspvyRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZuspvyAsync
            Return MyBase.Channel.IkreDpnPripravPodaniZuspvyAsync(request)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZpnpus(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZpnpusRequest) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZpnpus
            Return MyBase.Channel.IkreDpnPripravPodaniZpnpus(request)
        End Function
        
        ''' <summary>
        ''' Zpnpus: the call is synchronous and blocks the calling thread until the reply arrives or
        ''' the call times out.
        ''' </summary>
        Public Function IkreDpnPripravPodaniZpnpus(ByVal IkreDpnPripravPodaniZpnpus1 As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZpnpusType) As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniOdpovedType
            Dim inValue As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZpnpusRequest = New MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZpnpusRequest()
            inValue.IkreDpnPripravPodaniZpnpus = IkreDpnPripravPodaniZpnpus1
            Dim retVal As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response = CType(Me,MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1).IkreDpnPripravPodaniZpnpus(inValue)
            Return retVal.IkreDpnPripravPodaniOdpoved
        End Function
        
        ''' <summary>
        ''' Like the other async variants, it returns the channel's Task unchanged, so exceptions
        ''' appear when the Task is awaited, not here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DpnPripravPodani_IkreDpnPripravPodaniPortTypev1_IkreDpnPripravPodaniZpnpusAsync(ByVal request As MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniZpnpusRequest) As System.Threading.Tasks.Task(Of MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements MelvoVan.DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZpnpusAsync
            Return MyBase.Channel.IkreDpnPripravPodaniZpnpusAsync(request)
        End Function
    End Class
End Namespace
