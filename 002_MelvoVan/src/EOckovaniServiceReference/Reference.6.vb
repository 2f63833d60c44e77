' Declares the classes that XmlSerializer reads and writes for a web service reference. Three of
' them are top-level wrappers that pair a Doklad with either Zprava or ZpravaOdpoved, and the rest
' are nested types those wrappers reach. Each class keeps its state only in private backing
' fields. Each setter stores the value and then raises PropertyChanged with the property's name,
' so listeners see changes from deserialization and from code alike. Elements are emitted in the
' sequence fixed by each XmlElementAttribute Order, in the type's XmlTypeAttribute namespace
' unless a property overrides it. No class checks its input, so whatever is assigned is what gets
' serialized.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace EOckovaniServiceReference
    
    ''' <summary>
    ''' Doklad is written before Zprava because of Order 0 and 1. XmlSerializer rejects a type in
    ''' which only some serialized members carry Order, so any property added here needs an Order as
    ''' well. DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class priprava_ockovani_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for Doklad, Nothing until set. XmlSerializer omits the Doklad element
        ''' entirely when the reference is Nothing, rather than writing an empty one.
        ''' </summary>
        Private dokladField As priprava_ockovani_doklad_dotaz_type
        
        ''' <summary>
        ''' Unlike Doklad, Zprava's element is written in the common namespace named on its property
        ''' attribute. An incoming Zprava element in this class's own namespace would therefore not
        ''' bind here, and the property would stay Nothing.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As priprava_ockovani_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                ' The notification fires after the field is assigned, so a handler reading Doklad
                ' sees the new value. It also fires when the same reference is assigned again,
                ' since no equality check is made.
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
        
        ''' <summary>
        ''' With no subscribers, VB's RaiseEvent does nothing. That lets the serializer call these
        ''' setters on a fresh instance that has no listeners.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is Me, and the name passed in must match the property name exactly, or
            ' bindings keyed by that name will not refresh.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class nacteni_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same Order 0 position as Doklad in the other wrappers, but typed as
        ''' nacteni_ockovani_doklad_odpoved_type.
        ''' </summary>
        Private dokladField As nacteni_ockovani_doklad_odpoved_type
        
        ''' <summary>
        ''' No ElementName is given, so the element name is the property name. Renaming
        ''' ZpravaOdpoved would also rename the XML element it reads and writes in the common
        ''' namespace.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_ockovani_doklad_odpoved_type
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
        Public Property ZpravaOdpoved() As zprava_odpoved_type
            Get
                Return Me.zpravaOdpovedField
            End Get
            Set
                Me.zpravaOdpovedField = value
                ' The string is typed by hand. If the property is renamed without editing it,
                ' listeners keep watching a name that no longer exists.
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
    Public Class identifikace_dokladu_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both identifiers are plain strings with no format or length check. A Nothing value is
        ''' left out of the XML, while an empty string produces an empty element.
        ''' </summary>
        Private iD_PodaniField As String
        
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Podani() As String
            Get
                Return Me.iD_PodaniField
            End Get
            Set
                Me.iD_PodaniField = value
                Me.RaisePropertyChanged("ID_Podani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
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
    Public Class nacteni_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Pristupujici comes first and is written in the common namespace, while Identifikator
        ''' follows in this type's own namespace. Each XmlElementAttribute is resolved separately,
        ''' so sibling elements under one parent can differ in namespace.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Because this composes identifikace_dokladu_type, ID_Podani and ID_Dokladu appear nested
        ''' inside an Identifikator element, not directly under Doklad.
        ''' </summary>
        Private identifikatorField As identifikace_dokladu_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                Return Me.pristupujiciField
            End Get
            Set
                Me.pristupujiciField = value
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Identifikator() As identifikace_dokladu_type
            Get
                Return Me.identifikatorField
            End Get
            Set
                Me.identifikatorField = value
                Me.RaisePropertyChanged("Identifikator")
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
    Public Class nacteni_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same Doklad-then-Zprava layout as priprava_ockovani_dotaz_type. Only the Doklad payload
        ''' type differs, and both classes use zprava_dotaz_type for the second element.
        ''' </summary>
        Private dokladField As nacteni_dokladu_doklad_dotaz_type
        
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_dokladu_doklad_dotaz_type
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zruseni_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class sits in the common namespace, so its child elements are written there too.
        ''' DatumCasZruseni is a non-nullable Date with no Specified flag, so it is always emitted
        ''' as an xs:dateTime. An unset instance writes the default Date value rather than omitting
        ''' the element.
        ''' </summary>
        Private datumCasZruseniField As Date
        
        Private duvodZruseniField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DatumCasZruseni() As Date
            Get
                Return Me.datumCasZruseniField
            End Get
            Set
                Me.datumCasZruseniField = value
                Me.RaisePropertyChanged("DatumCasZruseni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DuvodZruseni() As String
            Get
                Return Me.duvodZruseniField
            End Get
            Set
                Me.duvodZruseniField = value
                Me.RaisePropertyChanged("DuvodZruseni")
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
    Public Class nacteni_zkraceny_vakcinace_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The serialized members carry Order 0 through 13 in declaration order. UhradaSpecified is
        ''' the only property without an Order, which is allowed because XmlIgnore takes it out of
        ''' the sequence.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' DatumAplikace is marked with DataType date, so only its calendar part is written and any
        ''' time of day set in code is lost on the wire. Zmena and Zalozeni carry full date and
        ''' time.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private nazevPZSField As String
        
        Private jmenoOckujicihoField As String
        
        Private jmenoPacientaField As String
        
        ''' <summary>
        ''' The XmlElementAttribute sits on an array, so items serialize as repeated Davka elements
        ''' with no wrapper element, and a Nothing array writes none. Replacing an item in place
        ''' raises no PropertyChanged; only assigning a whole new array does.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        Private uhradaField As uhrada_type
        
        ''' <summary>
        ''' This follows XmlSerializer's Specified pattern. When the flag is False, Uhrada is
        ''' skipped on write whatever its value, and on read the serializer sets it True when a
        ''' Uhrada element is present. Assigning Uhrada does not touch this flag, so code that
        ''' builds a message must set both.
        ''' </summary>
        Private uhradaFieldSpecified As Boolean
        
        Private poznField As String
        
        Private puvodField As nacteni_zkraceny_vakcinace_doklad_odpoved_typePuvod
        
        ''' <summary>
        ''' Zmena and Zalozeni have no Specified flags, so both are always written, with the default
        ''' Date value if never assigned.
        ''' </summary>
        Private zmenaField As Date
        
        Private zalozeniField As Date
        
        ''' <summary>
        ''' Stays Nothing unless the source XML contains a Zruseni element. The element is read in
        ''' the common namespace, which matches zruseni_type's own type namespace.
        ''' </summary>
        Private zruseniField As zruseni_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                Return Me.iD_DokladuField
            End Get
            Set
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property DatumAplikace() As Date
            Get
                Return Me.datumAplikaceField
            End Get
            Set
                Me.datumAplikaceField = value
                Me.RaisePropertyChanged("DatumAplikace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NazevPZS() As String
            Get
                Return Me.nazevPZSField
            End Get
            Set
                Me.nazevPZSField = value
                Me.RaisePropertyChanged("NazevPZS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property JmenoOckujiciho() As String
            Get
                Return Me.jmenoOckujicihoField
            End Get
            Set
                Me.jmenoOckujicihoField = value
                Me.RaisePropertyChanged("JmenoOckujiciho")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property JmenoPacienta() As String
            Get
                Return Me.jmenoPacientaField
            End Get
            Set
                Me.jmenoPacientaField = value
                Me.RaisePropertyChanged("JmenoPacienta")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=7)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Uhrada() As uhrada_type
            Get
                Return Me.uhradaField
            End Get
            Set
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
                ' This raises its own notification, separate from Uhrada's, so a listener watching
                ' only Uhrada is not told when the flag changes.
                Me.uhradaFieldSpecified = value
                Me.RaisePropertyChanged("UhradaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Puvod() As nacteni_zkraceny_vakcinace_doklad_odpoved_typePuvod
            Get
                Return Me.puvodField
            End Get
            Set
                Me.puvodField = value
                Me.RaisePropertyChanged("Puvod")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property Zmena() As Date
            Get
                Return Me.zmenaField
            End Get
            Set
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Zalozeni() As Date
            Get
                Return Me.zalozeniField
            End Get
            Set
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=13)>  _
        Public Property Zruseni() As zruseni_type
            Get
                Return Me.zruseniField
            End Get
            Set
                Me.zruseniField = value
                Me.RaisePropertyChanged("Zruseni")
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
    Public Class seznam_ockovani_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each record is written as a ZaznamOckovani element directly inside this type, ahead of
        ''' Pocet.
        ''' </summary>
        Private zaznamOckovaniField() As nacteni_zkraceny_vakcinace_doklad_odpoved_type
        
        ''' <summary>
        ''' Pocet is stored independently of ZaznamOckovani, and nothing here keeps it equal to the
        ''' array length. For example, three records with Pocet left unset serialize as three
        ''' ZaznamOckovani elements followed by Pocet 0. As a non-nullable Integer with no Specified
        ''' flag, Pocet is always written.
        ''' </summary>
        Private pocetField As Integer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ZaznamOckovani", Order:=0)>  _
        Public Property ZaznamOckovani() As nacteni_zkraceny_vakcinace_doklad_odpoved_type()
            Get
                Return Me.zaznamOckovaniField
            End Get
            Set
                Me.zaznamOckovaniField = value
                Me.RaisePropertyChanged("ZaznamOckovani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Pocet() As Integer
            Get
                Return Me.pocetField
            End Get
            Set
                Me.pocetField = value
                Me.RaisePropertyChanged("Pocet")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Protected, so a derived class can notify for properties it adds. Each class in this
            ' namespace declares its own copy rather than sharing a base class.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
