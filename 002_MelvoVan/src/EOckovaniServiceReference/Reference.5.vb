' Holds the classes that XmlSerializer maps to and from the service's XML messages, each tied to
' its declared XML namespace. The types ending in _dotaz_type are built by callers and written
' out. The _odpoved_type wrappers are filled when a reply is read, and each holds a Doklad, a
' Chyba array and a ZpravaOdpoved. zalozeni_ockovani_dotaz_type nests a
' zalozeni_ockovani_doklad_dotaz_type with Zprava and Signature, while
' priprava_ockovani_odpoved_type nests a priprava_ockovani_doklad_odpoved_type. Every class keeps
' its values in private fields behind properties whose setters store the value and then raise
' PropertyChanged. The Order on each element fixes the sequence in which the serializer writes and
' expects it.
Option Strict On
Option Explicit On


Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' XmlInclude registers zmena_ockovani_doklad_dotaz_type with the serializer for this class. An
    ''' instance of it assigned where this class is declared, such as
    ''' zalozeni_ockovani_dotaz_type.Doklad, is then written with an xsi:type marker instead of
    ''' raising an error. DebuggerStepThrough makes the debugger step over these property bodies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(zmena_ockovani_doklad_dotaz_type))>  _
    Public Class zalozeni_ockovani_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' No constructor is declared, so XmlSerializer uses the implicit parameterless one. Every
        ''' field starts at its default: Nothing for references and arrays, 0 for Decimal,
        ''' Date.MinValue for dates and False for the flags.
        ''' </summary>
        Private pacientField As ulozeni_pacient_type
        
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Mnozstvi has no Specified partner, so the element is always written. An amount never
        ''' assigned goes out as 0 rather than being left out.
        ''' </summary>
        Private mnozstviField As Decimal
        
        Private mjField As String
        
        ''' <summary>
        ''' With XmlElement("Davka") the array is written as repeated Davka elements placed directly
        ''' in the parent, with no wrapping element. An array of Nothing writes no Davka elements at
        ''' all.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        Private uhradaField As uhrada_type
        
        ''' <summary>
        ''' XmlSerializer writes the Uhrada element only while this flag is True, and sets it to
        ''' True when reading finds the element. Assigning Uhrada alone therefore leaves the value
        ''' out of the message.
        ''' </summary>
        Private uhradaFieldSpecified As Boolean
        
        Private ockujiciField As ulozeni_ockujici_type
        
        ''' <summary>
        ''' DatumAplikace has no Specified partner, so it is always written. An unassigned value
        ''' goes out as Date.MinValue in date form, 0001-01-01.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private exspiraceField As Date
        
        ''' <summary>
        ''' Works like uhradaFieldSpecified. Exspirace is written only when this is True, so with it
        ''' False an assigned expiry date is silently dropped.
        ''' </summary>
        Private exspiraceFieldSpecified As Boolean
        
        Private sarzeField As String
        
        Private cestaPodaniField As String
        
        Private mistoPodaniField As zalozeni_ockovani_doklad_dotaz_typeMistoPodani
        
        Private stranaPodaniField As zalozeni_ockovani_doklad_dotaz_typeStranaPodani
        
        Private kvadrantPodaniField As zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani
        
        Private puvodField As zalozeni_ockovani_doklad_dotaz_typePuvod
        
        Private ockovaciSchemaField As String
        
        Private poznField As String
        
        ''' <summary>
        ''' Order 18 makes ID_Pripravy the last element. Once any member has an Order, XmlSerializer
        ''' requires one on every serialized member of the class, so a new property needs its own
        ''' unused Order value. Reading expects the elements in this sequence.
        ''' </summary>
        Private iD_PripravyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As ulozeni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                ' The field is stored before the event is raised, so a PropertyChanged handler
                ' that reads Pacient already sees the new value.
                Me.pacientField = value
                ' Raised on every assignment, even when the same value is stored again. The string
                ' must match the property name exactly or bound views listening for that name do
                ' not refresh.
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property MJ() As String
            Get
                Return Me.mjField
            End Get
            Set
                Me.mjField = value
                Me.RaisePropertyChanged("MJ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=5)>  _
        Public Property Davka() As ockovani_davka_doklad_type()
            Get
                Return Me.davkaField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged. Changing an element
                ' inside the current array goes unnoticed by listeners.
                Me.davkaField = value
                Me.RaisePropertyChanged("Davka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Uhrada() As uhrada_type
            Get
                Return Me.uhradaField
            End Get
            Set
                ' Assigning Uhrada does not touch UhradaSpecified, so both must be set for the
                ' value to reach the XML.
                Me.uhradaField = value
                Me.RaisePropertyChanged("Uhrada")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UhradaSpecified() As Boolean
            Get
                Return Me.uhradaFieldSpecified
            End Get
            Set
                ' XmlIgnore on this property keeps the flag itself out of the XML. It only steers
                ' whether Uhrada is written.
                Me.uhradaFieldSpecified = value
                Me.RaisePropertyChanged("UhradaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Ockujici() As ulozeni_ockujici_type
            Get
                Return Me.ockujiciField
            End Get
            Set
                Me.ockujiciField = value
                Me.RaisePropertyChanged("Ockujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=8)>  _
        Public Property DatumAplikace() As Date
            Get
                Return Me.datumAplikaceField
            End Get
            Set
                ' DataType date makes the serializer write only the calendar day in yyyy-MM-dd
                ' form. Any time of day held in the Date is discarded on output and comes back as
                ' midnight when read.
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=9)>  _
        Public Property Exspirace() As Date
            Get
                Return Me.exspiraceField
            End Get
            Set
                ' Serialized with the same date-only form as DatumAplikace, but only while
                ' ExspiraceSpecified is True.
                Me.exspiraceField = value
                Me.RaisePropertyChanged("Exspirace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExspiraceSpecified() As Boolean
            Get
                Return Me.exspiraceFieldSpecified
            End Get
            Set
                ' When reading, the serializer sets this flag whenever an Exspirace element is
                ' present. A False value after deserialization therefore means the message carried
                ' no expiry.
                Me.exspiraceFieldSpecified = value
                Me.RaisePropertyChanged("ExspiraceSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property MistoPodani() As zalozeni_ockovani_doklad_dotaz_typeMistoPodani
            Get
                Return Me.mistoPodaniField
            End Get
            Set
                Me.mistoPodaniField = value
                Me.RaisePropertyChanged("MistoPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property StranaPodani() As zalozeni_ockovani_doklad_dotaz_typeStranaPodani
            Get
                Return Me.stranaPodaniField
            End Get
            Set
                Me.stranaPodaniField = value
                Me.RaisePropertyChanged("StranaPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property KvadrantPodani() As zalozeni_ockovani_doklad_dotaz_typeKvadrantPodani
            Get
                Return Me.kvadrantPodaniField
            End Get
            Set
                Me.kvadrantPodaniField = value
                Me.RaisePropertyChanged("KvadrantPodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property Puvod() As zalozeni_ockovani_doklad_dotaz_typePuvod
            Get
                Return Me.puvodField
            End Get
            Set
                Me.puvodField = value
                Me.RaisePropertyChanged("Puvod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property OckovaciSchema() As String
            Get
                Return Me.ockovaciSchemaField
            End Get
            Set
                Me.ockovaciSchemaField = value
                Me.RaisePropertyChanged("OckovaciSchema")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property Pozn() As String
            Get
                Return Me.poznField
            End Get
            Set
                Me.poznField = value
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property ID_Pripravy() As String
            Get
                Return Me.iD_PripravyField
            End Get
            Set
                Me.iD_PripravyField = value
                Me.RaisePropertyChanged("ID_Pripravy")
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyChanged is the single member required by INotifyPropertyChanged. Every setter in
        ''' this class raises it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a subclass can raise the event for its own properties. RaiseEvent does
        ''' nothing when no handler is attached, so setters also work when nobody listens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on each call, with Me as the sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ulozeni_dokladu_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ID_Dokladu is the only element of this type. The value is read back from
        ''' ulozeni_dokladu_odpoved_type.Doklad, and Order 0 is the whole sequence here.
        ''' </summary>
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                ' Raises PropertyChanged like every setter here, including when the serializer
                ' fills the object while reading.
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class ulozeni_dokladu_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class does not tie Doklad, Chyba and ZpravaOdpoved together. After deserialization
        ''' any of them may be Nothing, depending on which elements the message held, so code
        ''' reading a reply checks each one before use.
        ''' </summary>
        Private dokladField As ulozeni_dokladu_doklad_odpoved_type
        
        ''' <summary>
        ''' Chyba elements sit in the common namespace rather than this type's namespace. The
        ''' Namespace on the XmlElement must match the message, or XmlSerializer skips the elements
        ''' as unknown and the array stays empty or Nothing.
        ''' </summary>
        Private chybaField() As chyba_type
        
        ''' <summary>
        ''' ZpravaOdpoved also comes from the common namespace and is the last element, at Order 2.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As ulozeni_dokladu_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", [Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                ' As with Davka, only replacing the array raises PropertyChanged. Element edits do
                ' not.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class zalozeni_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Doklad is declared as zalozeni_ockovani_doklad_dotaz_type, so it can also take the
        ''' zmena_ockovani_doklad_dotaz_type registered by XmlInclude on that class.
        ''' </summary>
        Private dokladField As zalozeni_ockovani_doklad_dotaz_type
        
        ''' <summary>
        ''' Zprava is written in the common namespace, between Doklad and Signature.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        ''' <summary>
        ''' Signature belongs to the W3C XML Signature namespace and is written last, after Doklad
        ''' and Zprava. Left as Nothing, the element is omitted.
        ''' </summary>
        Private signatureField As SignatureType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As zalozeni_ockovani_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                Return Me.zpravaField
            End Get
            Set
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", Order:=2)>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
                Me.RaisePropertyChanged("Signature")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class priprava_ockovani_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pacient here is a nacteni_pacient_type, whereas the zalozeni request uses
        ''' ulozeni_pacient_type, so it cannot be assigned across directly. Kod, Sarze, Davka,
        ''' DatumAplikace, OckovaciSchema and ID_Pripravy have the same types in both classes, so
        ''' their values can be copied over one to one.
        ''' </summary>
        Private pacientField As nacteni_pacient_type
        
        Private kodField As String
        
        Private sarzeField As String
        
        ''' <summary>
        ''' The same Davka element type as in zalozeni_ockovani_doklad_dotaz_type. Because it is a
        ''' reference array, assigning this property's value there shares the array rather than
        ''' duplicating it.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        ''' <summary>
        ''' Read with the date-only DataType, so the time of day is always midnight after
        ''' deserialization. With no Specified flag, a missing element leaves Date.MinValue.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private ockovaciSchemaField As String
        
        Private popisField As String
        
        ''' <summary>
        ''' ID_Pripravy is a plain string with the same name and type as the last element of
        ''' zalozeni_ockovani_doklad_dotaz_type, at Order 18 there and Order 7 here.
        ''' </summary>
        Private iD_PripravyField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As nacteni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=3)>  _
        Public Property Davka() As ockovani_davka_doklad_type()
            Get
                Return Me.davkaField
            End Get
            Set
                Me.davkaField = value
                Me.RaisePropertyChanged("Davka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
        Public Property DatumAplikace() As Date
            Get
                Return Me.datumAplikaceField
            End Get
            Set
                ' Stores the value and raises PropertyChanged. Any time part kept here is dropped
                ' again if the object is serialized.
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property OckovaciSchema() As String
            Get
                Return Me.ockovaciSchemaField
            End Get
            Set
                Me.ockovaciSchemaField = value
                Me.RaisePropertyChanged("OckovaciSchema")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Popis() As String
            Get
                Return Me.popisField
            End Get
            Set
                Me.popisField = value
                Me.RaisePropertyChanged("Popis")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property ID_Pripravy() As String
            Get
                Return Me.iD_PripravyField
            End Get
            Set
                Me.iD_PripravyField = value
                Me.RaisePropertyChanged("ID_Pripravy")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class priprava_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Has the same three-element shape as ulozeni_dokladu_odpoved_type: Doklad in this type's
        ''' namespace, then Chyba and ZpravaOdpoved from the common namespace. Only the Doklad type
        ''' differs.
        ''' </summary>
        Private dokladField As priprava_ockovani_doklad_odpoved_type
        
        ''' <summary>
        ''' Repeated Chyba elements without a wrapper, read into this array. Each entry's content is
        ''' defined by chyba_type.
        ''' </summary>
        Private chybaField() As chyba_type
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As priprava_ockovani_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Chyba", [Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Chyba() As chyba_type()
            Get
                Return Me.chybaField
            End Get
            Set
                ' Only replacing the array raises PropertyChanged.
                Me.chybaField = value
                Me.RaisePropertyChanged("Chyba")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=2)>  _
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class priprava_ockovani_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This request has only four elements, in Order 0 to 3: Pacient, Kod, Sarze and Ockujici.
        ''' Its Pacient is a priprava_ztotozneni_pacient_type, unlike the patient types used by the
        ''' other classes.
        ''' </summary>
        Private pacientField As priprava_ztotozneni_pacient_type
        
        Private kodField As String
        
        Private sarzeField As String
        
        ''' <summary>
        ''' Ockujici has the same ulozeni_ockujici_type as in zalozeni_ockovani_doklad_dotaz_type,
        ''' so one object can be assigned to both requests.
        ''' </summary>
        Private ockujiciField As ulozeni_ockujici_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pacient() As priprava_ztotozneni_pacient_type
            Get
                Return Me.pacientField
            End Get
            Set
                Me.pacientField = value
                Me.RaisePropertyChanged("Pacient")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Sarze() As String
            Get
                Return Me.sarzeField
            End Get
            Set
                Me.sarzeField = value
                Me.RaisePropertyChanged("Sarze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Ockujici() As ulozeni_ockujici_type
            Get
                Return Me.ockujiciField
            End Get
            Set
                Me.ockujiciField = value
                ' Raised after storing, like every setter in the class.
                Me.RaisePropertyChanged("Ockujici")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged event and its own RaisePropertyChanged,
        ''' because the classes share no base type other than Object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Sends PropertyChanged with Me as the sender. Listeners attached to one instance are
            ' never told about changes to another.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
