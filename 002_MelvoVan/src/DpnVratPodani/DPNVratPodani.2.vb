' Defines the XML shapes for two kinds of response data and the record and status types they
' carry. IkrDpnVratPodaniVystupDataType holds a total count plus a flat list of PodaniDpnType
' rows. IkrDpnVratDetailPodaniVystupDataType holds one Podani subclass in a polymorphic Item,
' chosen by element name. XmlSerializer drives everything: Order arguments fix element sequence,
' paired ...Specified flags decide whether optional value-type elements are written, and choice
' elements resolve either by the value's runtime type or by a separate enum. Every setter stores
' the value and then raises PropertyChanged with the property's name, so listeners see changes
' made by code and by deserialization alike.
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace DpnVratPodani

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratDetailPodaniVystupDataType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkrDpnVratPodaniVystupDataType)), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public MustInherit Class IkrOdpovedDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' VB creates a hidden PropertyChangedEvent delegate field for this event, which
        ''' RaisePropertyChanged reads directly; the derived response types share this one event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Called by every setter in the derived classes after the field is written, so handlers
        ''' always observe the new value. Old and new values are never compared, so assigning the
        ''' same value again still fires the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first; if the last handler is removed on another
            ' thread between the null test and the call, the copy is still invoked instead of a
            ' NullReferenceException being thrown.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the method returns without doing
            ' anything.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is this instance and the argument carries the exact name string
                ' passed by the setter; that string must match the property name for bound
                ' listeners to refresh the right member.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")> _
    Public Class IkrDpnVratDetailPodaniVystupDataType
        Inherits IkrOdpovedDataAbstractType

        ''' <summary>
        ''' Holds whichever PodaniAbstractType subclass the XML contained; the element name read
        ''' decides which concrete class is created.
        ''' </summary>
        Private itemField As PodaniAbstractType

        ''' <summary>
        ''' Paired with aktivniIcpeFieldSpecified, because this field cannot be Nothing to signal
        ''' that the element was absent.
        ''' </summary>
        Private aktivniIcpeField As PriznakType

        Private aktivniIcpeFieldSpecified As Boolean

        ''' <summary>
        ''' Paired with datumPrijetiFieldSpecified for the same reason: a Date always holds some
        ''' value, so presence is tracked separately.
        ''' </summary>
        Private datumPrijetiField As Date

        Private datumPrijetiFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("PodaniHol", GetType(PodaniHolType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniPtdpn", GetType(PodaniPtdpnType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniRdpn1", GetType(PodaniRdpn1Type), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniRdpn3", GetType(PodaniRdpn3Type), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniZolusou", GetType(PodaniZolusouType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniZolusu", GetType(PodaniZolusuType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniZpnpus", GetType(PodaniZpnpusType), Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("PodaniZuspvy", GetType(PodaniZuspvyType), Order:=0)> _
        Public Property Item() As PodaniAbstractType
            Get
                ' Returns the stored subtype as the base type; callers test it with TypeOf ... Is
                ' PodaniHolType and similar to learn which element it came from.
                Return Me.itemField
            End Get
            Set(ByVal value As PodaniAbstractType)
                ' When writing, the runtime type of value selects the element name from the
                ' attribute list above, e.g. a PodaniPtdpnType instance is written as PodaniPtdpn;
                ' a type not in that list makes the serializer throw, and Nothing writes no
                ' element.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property AktivniIcpe() As PriznakType
            Get
                ' Meaningful only when AktivniIcpeSpecified is True; otherwise it holds the type's
                ' default value whether or not the input said anything.
                Return Me.aktivniIcpeField
            End Get
            Set(ByVal value As PriznakType)
                ' Setting the value does not touch AktivniIcpeSpecified; code building a response
                ' must also set that flag to True or the element is left out of the output.
                Me.aktivniIcpeField = value
                Me.RaisePropertyChanged("AktivniIcpe")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AktivniIcpeSpecified() As Boolean
            Get
                ' XmlSerializer finds this flag by naming convention, the member name plus
                ' Specified, and checks it before writing AktivniIcpe; XmlIgnore keeps the flag
                ' itself out of the XML.
                Return Me.aktivniIcpeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' The serializer sets this to True when it reads an AktivniIcpe element, so after
                ' deserialization it distinguishes a present element from a missing one.
                Me.aktivniIcpeFieldSpecified = value
                Me.RaisePropertyChanged("AktivniIcpeSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property DatumPrijeti() As Date
            Get
                ' With no DataType argument the value is written as xs:dateTime, keeping the time
                ' of day, unlike PodaniDpnType.DatumVystaveni which keeps only the date.
                Return Me.datumPrijetiField
            End Get
            Set(ByVal value As Date)
                ' DatumPrijetiSpecified must be set separately; while it is False the element is
                ' omitted, and an unset field would read as Date.MinValue.
                Me.datumPrijetiField = value
                Me.RaisePropertyChanged("DatumPrijeti")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DatumPrijetiSpecified() As Boolean
            Get
                Return Me.datumPrijetiFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Set to True by the serializer when DatumPrijeti appears in the input; left False
                ' when it is absent.
                Me.datumPrijetiFieldSpecified = value
                Me.RaisePropertyChanged("DatumPrijetiSpecified")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreDpnVratPodani:v1")> _
    Public Class IkrDpnVratPodaniVystupDataType
        Inherits IkrOdpovedDataAbstractType

        ''' <summary>
        ''' Kept as a String although the schema type is nonNegativeInteger; no numeric conversion
        ''' happens in this class, so callers that need a number must parse it themselves, e.g. the
        ''' text "250" stays text until parsed.
        ''' </summary>
        Private celkovyPocetZaznamuField As String

        ''' <summary>
        ''' Each array entry maps to one repeated PodaniDpn element with no wrapping element around
        ''' them; Nothing or an empty array writes no PodaniDpn elements.
        ''' </summary>
        Private podaniDpnField() As PodaniDpnType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger", Order:=0)> _
        Public Property CelkovyPocetZaznamu() As String
            Get
                Return Me.celkovyPocetZaznamuField
            End Get
            Set(ByVal value As String)
                ' Written before the PodaniDpn rows because of Order 0 versus Order 1.
                Me.celkovyPocetZaznamuField = value
                Me.RaisePropertyChanged("CelkovyPocetZaznamu")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("PodaniDpn", Order:=1)> _
        Public Property PodaniDpn() As PodaniDpnType()
            Get
                ' Returns the stored array itself, so changing its entries in place alters this
                ' object but raises no PropertyChanged here.
                Return Me.podaniDpnField
            End Get
            Set(ByVal value As PodaniDpnType())
                ' Only replacing the whole array raises the event; each PodaniDpnType row reports
                ' its own property changes separately.
                Me.podaniDpnField = value
                Me.RaisePropertyChanged("PodaniDpn")
            End Set
        End Property
    End Class



    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class VysledekDetailType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds the text of one of three alternative elements; all three are strings, so the value
        ''' alone cannot tell which element it belongs to.
        ''' </summary>
        Private itemField As String

        ''' <summary>
        ''' Companion to itemField: its enum value names the element Item is written as and records
        ''' which element was read.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType

        Private popisField As String

        ''' <summary>
        ''' Classes that implement the interface directly declare their own event and
        ''' RaisePropertyChanged, since they share no base class with IkrOdpovedDataAbstractType.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ChybaSubKod", GetType(String), DataType:="token", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("VarovaniSubKod", GetType(String), DataType:="token", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute("VysledekSubKod", GetType(String), DataType:="token", Order:=0), _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")> _
        Public Property Item() As String
            Get
                ' Returns only the text; read ItemElementName to know whether it came from
                ' ChybaSubKod, VarovaniSubKod or VysledekSubKod.
                Return Me.itemField
            End Get
            Set(ByVal value As String)
                ' Because XmlChoiceIdentifier points at ItemElementName, the serializer writes
                ' this value under the element that property names; set both together, since
                ' changing Item alone keeps whatever element name was stored before.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1), _
         System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ItemElementName() As ItemChoiceType
            Get
                ' Carries XmlIgnore, so it never appears as its own element in the XML; it exists
                ' only to steer how Item is named.
                Return Me.itemElementNameField
            End Get
            Set(ByVal value As ItemChoiceType)
                ' If never set, it holds the enum's default value, so Item is emitted under
                ' whichever element that default names; assign it before serializing.
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Popis() As String
            Get
                ' Popis follows the chosen sub-code element in the output, because the choice
                ' element comes first with Order 0 and ItemElementName is not written.
                Return Me.popisField
            End Get
            Set(ByVal value As String)
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as in IkrOdpovedDataAbstractType: copy the delegate, test it for Nothing,
        ''' then invoke it with this instance and the property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class AplikacniStatusType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One overall result code, written first, followed by zero or more VysledekDetail entries.
        ''' </summary>
        Private vysledekKodField As AplikacniStatusKodType

        ''' <summary>
        ''' Written as repeated VysledekDetail elements directly after VysledekKod; Nothing or an
        ''' empty array produces none.
        ''' </summary>
        Private vysledekDetailField() As VysledekDetailType

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property VysledekKod() As AplikacniStatusKodType
            Get
                Return Me.vysledekKodField
            End Get
            Set(ByVal value As AplikacniStatusKodType)
                Me.vysledekKodField = value
                Me.RaisePropertyChanged("VysledekKod")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VysledekDetail", Order:=1)> _
        Public Property VysledekDetail() As VysledekDetailType()
            Get
                ' Returns the stored array itself rather than a copy made here.
                Return Me.vysledekDetailField
            End Get
            Set(ByVal value As VysledekDetailType())
                ' Replaces the whole array; editing entries inside it afterwards is not reported
                ' by this class, though each VysledekDetailType raises its own PropertyChanged.
                Me.vysledekDetailField = value
                Me.RaisePropertyChanged("VysledekDetail")
            End Set
        End Property

        ''' <summary>
        ''' Copy-then-invoke guard, as in the other RaisePropertyChanged methods.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class PodaniRdpn3Type
        Inherits PodaniAbstractType

        ''' <summary>
        ''' PodaniRdpn3Type has the same first four members as PodaniRdpn1Type; only the type of
        ''' PracovniNeschopnost differs, so code reading both must branch on the subclass for that
        ''' member alone.
        ''' </summary>
        Private opravnePodaniField As PriznakType

        Private pojistenecField As PojistenecDpnType

        Private adresaMistaPobytuField As AdresaDpnType

        Private zamestnaniField As IdentifikaceZamestnaniType

        ''' <summary>
        ''' PracovniNeschopnostUkonceniType here, where PodaniRdpn1Type uses
        ''' PracovniNeschopnostZacatekType; the element name is PracovniNeschopnost in both.
        ''' </summary>
        Private pracovniNeschopnostField As PracovniNeschopnostUkonceniType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set(ByVal value As PriznakType)
                ' Calls the RaisePropertyChanged inherited through PodaniAbstractType; the name
                ' passed must equal the property name for listeners to react.
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property AdresaMistaPobytu() As AdresaDpnType
            Get
                Return Me.adresaMistaPobytuField
            End Get
            Set(ByVal value As AdresaDpnType)
                ' Fourth-to-last element: Order values 0 to 4 fix the sequence OpravnePodani,
                ' Pojistenec, AdresaMistaPobytu, Zamestnani, PracovniNeschopnost.
                Me.adresaMistaPobytuField = value
                Me.RaisePropertyChanged("AdresaMistaPobytu")
            End Set
        End Property

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property PracovniNeschopnost() As PracovniNeschopnostUkonceniType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set(ByVal value As PracovniNeschopnostUkonceniType)
                ' Setting this to Nothing writes no PracovniNeschopnost element, and the event
                ' still fires.
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class PodaniRdpn1Type
        Inherits PodaniAbstractType

        ''' <summary>
        ''' Mirrors PodaniRdpn3Type member for member; keep the two in step when a shared element
        ''' changes.
        ''' </summary>
        Private opravnePodaniField As PriznakType

        Private pojistenecField As PojistenecDpnType

        Private adresaMistaPobytuField As AdresaDpnType

        Private zamestnaniField As IdentifikaceZamestnaniType

        ''' <summary>
        ''' PracovniNeschopnostZacatekType distinguishes this class from PodaniRdpn3Type; everything
        ''' else in the XML shape is identical.
        ''' </summary>
        Private pracovniNeschopnostField As PracovniNeschopnostZacatekType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set(ByVal value As PriznakType)
                ' Same inherited notification as the other Podani subclasses.
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property

        '''<remarks/>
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

        '''<remarks/>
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

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property PracovniNeschopnost() As PracovniNeschopnostZacatekType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set(ByVal value As PracovniNeschopnostZacatekType)
                ' Last element of this class's sequence, Order 4.
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class PodaniHolType
        Inherits PodaniAbstractType

        ''' <summary>
        ''' Nine child elements are written in Order 0 to 8; reordering the Order values changes
        ''' both the written sequence and the sequence expected when reading.
        ''' </summary>
        Private pojistenecField As PojistenecDpnType

        Private lekarVystavilField As LekarType

        Private zmenaMistaPobytuField As ZmenaMistaPobytuType

        Private zmenaDiagnozyField As ZmenaDiagnozyType

        Private poruseniLecebnehoRezimuField As PoruseniLecebnehoRezimuType

        Private predaniDoPeceField As PredaniDoPeceType

        Private prevzetiDoPeceField As PrevzetiDoPeceType

        Private zmenaVychazekField As ZmenaVychazekType

        Private zmenaHospitalizaceField As ZmenaHospitalizaceType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Pojistenec() As PojistenecDpnType
            Get
                Return Me.pojistenecField
            End Get
            Set(ByVal value As PojistenecDpnType)
                ' Pojistenec is Order 0 here, whereas the Rdpn classes put OpravnePodani first.
                Me.pojistenecField = value
                Me.RaisePropertyChanged("Pojistenec")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property LekarVystavil() As LekarType
            Get
                Return Me.lekarVystavilField
            End Get
            Set(ByVal value As LekarType)
                ' Each setter in this class replaces one whole section object; changes inside that
                ' object are not reported by this class.
                Me.lekarVystavilField = value
                Me.RaisePropertyChanged("LekarVystavil")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ZmenaMistaPobytu() As ZmenaMistaPobytuType
            Get
                Return Me.zmenaMistaPobytuField
            End Get
            Set(ByVal value As ZmenaMistaPobytuType)
                Me.zmenaMistaPobytuField = value
                Me.RaisePropertyChanged("ZmenaMistaPobytu")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property ZmenaDiagnozy() As ZmenaDiagnozyType
            Get
                Return Me.zmenaDiagnozyField
            End Get
            Set(ByVal value As ZmenaDiagnozyType)
                Me.zmenaDiagnozyField = value
                Me.RaisePropertyChanged("ZmenaDiagnozy")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property PoruseniLecebnehoRezimu() As PoruseniLecebnehoRezimuType
            Get
                Return Me.poruseniLecebnehoRezimuField
            End Get
            Set(ByVal value As PoruseniLecebnehoRezimuType)
                Me.poruseniLecebnehoRezimuField = value
                Me.RaisePropertyChanged("PoruseniLecebnehoRezimu")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
        Public Property PredaniDoPece() As PredaniDoPeceType
            Get
                Return Me.predaniDoPeceField
            End Get
            Set(ByVal value As PredaniDoPeceType)
                Me.predaniDoPeceField = value
                Me.RaisePropertyChanged("PredaniDoPece")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
        Public Property PrevzetiDoPece() As PrevzetiDoPeceType
            Get
                Return Me.prevzetiDoPeceField
            End Get
            Set(ByVal value As PrevzetiDoPeceType)
                Me.prevzetiDoPeceField = value
                Me.RaisePropertyChanged("PrevzetiDoPece")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
        Public Property ZmenaVychazek() As ZmenaVychazekType
            Get
                Return Me.zmenaVychazekField
            End Get
            Set(ByVal value As ZmenaVychazekType)
                Me.zmenaVychazekField = value
                Me.RaisePropertyChanged("ZmenaVychazek")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
        Public Property ZmenaHospitalizace() As ZmenaHospitalizaceType
            Get
                Return Me.zmenaHospitalizaceField
            End Get
            Set(ByVal value As ZmenaHospitalizaceType)
                Me.zmenaHospitalizaceField = value
                ' Last element of the sequence, Order 8; a new member appended here would take
                ' Order 9, and a serialized member without any Order makes the serializer reject
                ' the class, because Order must be used on all of its element members or none.
                Me.RaisePropertyChanged("ZmenaHospitalizace")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class PodaniPtdpnType
        Inherits PodaniAbstractType

        ''' <summary>
        ''' Only two elements: Pojistenec, then PracovniNeschopnost typed as
        ''' PracovniNeschopnostTrvaniType, a third variant beside the Zacatek and Ukonceni types
        ''' used by the Rdpn classes.
        ''' </summary>
        Private pojistenecField As PojistenecDpnType

        Private pracovniNeschopnostField As PracovniNeschopnostTrvaniType

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property PracovniNeschopnost() As PracovniNeschopnostTrvaniType
            Get
                Return Me.pracovniNeschopnostField
            End Get
            Set(ByVal value As PracovniNeschopnostTrvaniType)
                ' Same inherited notification as the other Podani subclasses; the name must match
                ' the property.
                Me.pracovniNeschopnostField = value
                Me.RaisePropertyChanged("PracovniNeschopnost")
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1")> _
    Public Class PodaniDpnType
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One summary row of the list response, kept as flat scalar values rather than nested
        ''' sections, in element Order 0 to 9.
        ''' </summary>
        Private idPodaniField As String

        ''' <summary>
        ''' Typed as TypPodaniDpnType so the kind of row is carried as a typed value rather than
        ''' free text.
        ''' </summary>
        Private typPodaniField As TypPodaniDpnType

        Private cisloRozhodnutiField As String

        Private rodneCisloField As String

        Private jmenoField As String

        Private prijmeniField As String

        ''' <summary>
        ''' A plain String, so its content is not checked against any list here.
        ''' </summary>
        Private stavPodaniField As String

        ''' <summary>
        ''' No Specified flag, so DatumVystaveni is written on every serialization; an unset value
        ''' goes out as the minimum Date.
        ''' </summary>
        Private datumVystaveniField As Date

        ''' <summary>
        ''' No DataType argument, so xs:dateTime, and written only when datumPrijetiFieldSpecified
        ''' is True.
        ''' </summary>
        Private datumPrijetiField As Date

        Private datumPrijetiFieldSpecified As Boolean

        Private opravnePodaniField As PriznakType

        ''' <summary>
        ''' Makes OpravnePodani optional in this row type, unlike in PodaniRdpn1Type and
        ''' PodaniRdpn3Type where no flag accompanies it.
        ''' </summary>
        Private opravnePodaniFieldSpecified As Boolean

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property IdPodani() As String
            Get
                Return Me.idPodaniField
            End Get
            Set(ByVal value As String)
                Me.idPodaniField = value
                Me.RaisePropertyChanged("IdPodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property TypPodani() As TypPodaniDpnType
            Get
                Return Me.typPodaniField
            End Get
            Set(ByVal value As TypPodaniDpnType)
                Me.typPodaniField = value
                Me.RaisePropertyChanged("TypPodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property CisloRozhodnuti() As String
            Get
                Return Me.cisloRozhodnutiField
            End Get
            Set(ByVal value As String)
                Me.cisloRozhodnutiField = value
                Me.RaisePropertyChanged("CisloRozhodnuti")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property RodneCislo() As String
            Get
                Return Me.rodneCisloField
            End Get
            Set(ByVal value As String)
                Me.rodneCisloField = value
                Me.RaisePropertyChanged("RodneCislo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
        Public Property Jmeno() As String
            Get
                Return Me.jmenoField
            End Get
            Set(ByVal value As String)
                Me.jmenoField = value
                Me.RaisePropertyChanged("Jmeno")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
        Public Property Prijmeni() As String
            Get
                Return Me.prijmeniField
            End Get
            Set(ByVal value As String)
                Me.prijmeniField = value
                Me.RaisePropertyChanged("Prijmeni")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
        Public Property StavPodani() As String
            Get
                Return Me.stavPodaniField
            End Get
            Set(ByVal value As String)
                Me.stavPodaniField = value
                Me.RaisePropertyChanged("StavPodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=7)> _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set(ByVal value As Date)
                ' DataType date means only the calendar date is written; a value with a time of
                ' 10:30 reads back with time 00:00 after a round trip.
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
        Public Property DatumPrijeti() As Date
            Get
                Return Me.datumPrijetiField
            End Get
            Set(ByVal value As Date)
                ' DatumPrijetiSpecified must also be set to True or this value is left out of the
                ' output.
                Me.datumPrijetiField = value
                Me.RaisePropertyChanged("DatumPrijeti")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DatumPrijetiSpecified() As Boolean
            Get
                Return Me.datumPrijetiFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' The serializer sets this when DatumPrijeti is present in the input, and checks
                ' it before writing.
                Me.datumPrijetiFieldSpecified = value
                Me.RaisePropertyChanged("DatumPrijetiSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set(ByVal value As PriznakType)
                ' OpravnePodaniSpecified must also be set to True or this value is omitted.
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OpravnePodaniSpecified() As Boolean
            Get
                Return Me.opravnePodaniFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' XmlIgnore keeps the flag out of the XML; the serializer uses it only to decide
                ' whether OpravnePodani is written and to record whether it was read.
                Me.opravnePodaniFieldSpecified = value
                Me.RaisePropertyChanged("OpravnePodaniSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Protected, so subclasses can raise the event too; same copy-then-invoke guard as the
        ''' other RaisePropertyChanged methods.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


End Namespace
