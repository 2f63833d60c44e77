' Defines XML-serializable data classes in which each IkreNpPripravPodani...DataType wrapper
' derives from IkrPozadavekDataAbstractType and holds one payload object derived from
' PodaniAbstractNpType. The payload base carries the shared CisloRozhodnuti, DatumVystaveni,
' KodOssz, LekarVystavil and OpravnePodani elements ahead of each class's own ones. XmlSerializer
' walks this tree: Order values fix element sequence within a class, base-class members come
' before derived ones, and XmlInclude lists let a reference typed as an abstract base be written
' and read with xsi:type. Every setter stores the value and then raises PropertyChanged, and a
' change inside a nested object notifies only that object's own listeners.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace NpPripravPodani
    
    ''' <summary>
    ''' Wrapper whose single PodaniHolNp element is qualified with this class's XmlType namespace,
    ''' while the content inside it uses the namespace declared on PodaniHolNpType. Inheriting
    ''' IkrPozadavekDataAbstractType lets it be serialized through a reference of the abstract type,
    ''' in which case the output carries an xsi:type naming this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniHolNpDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Holds the payload; when it is Nothing, XmlSerializer leaves out the PodaniHolNp element
        ''' entirely rather than writing an empty one.
        ''' </summary>
        Private podaniHolNpField As PodaniHolNpType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniHolNp() As PodaniHolNpType
            Get
                Return Me.podaniHolNpField
            End Get
            Set
                Me.podaniHolNpField = value
                ' Raised on every assignment, even when the same reference is assigned again, and
                ' only on this wrapper; later edits to properties of the assigned PodaniHolNpType
                ' raise events on that object, not here.
                Me.RaisePropertyChanged("PodaniHolNp")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniHolNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPhdzdType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPtNpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpop1Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpop2Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniPdpType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpdp2Type)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpdp1Type))>  _
    Public MustInherit Class PodaniAbstractNpType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Fields declared in this abstract base are serialized before any field of a derived
        ''' class, so for PodaniHolNpType the sequence is CisloRozhodnuti, DatumVystaveni, KodOssz,
        ''' LekarVystavil, OpravnePodani, then OsetrovanaOsoba and the rest, even though both sets
        ''' number their Order from 0.
        ''' </summary>
        Private cisloRozhodnutiField As String
        
        ''' <summary>
        ''' Date is a value type, so this field can never be absent: an instance whose
        ''' DatumVystaveni was never set still writes the default Date. Because the element uses
        ''' DataType date, only the calendar part is written, so a value at 2 PM on some day reads
        ''' back as midnight of that day.
        ''' </summary>
        Private datumVystaveniField As Date
        
        ''' <summary>
        ''' A Nothing string leaves the KodOssz element out, whereas an empty string writes an empty
        ''' element.
        ''' </summary>
        Private kodOsszField As String
        
        ''' <summary>
        ''' A Nothing LekarVystavil leaves its element out; otherwise the LekarType object is
        ''' written as a nested element at position 3.
        ''' </summary>
        Private lekarVystavilField As LekarType
        
        ''' <summary>
        ''' Whether this value reaches the XML depends on opravnePodaniFieldSpecified, not on the
        ''' value itself.
        ''' </summary>
        Private opravnePodaniField As PriznakType
        
        ''' <summary>
        ''' Follows XmlSerializer's Specified naming convention: the OpravnePodani element is
        ''' written only while this is True, and reading sets it True when the element is present
        ''' and leaves it False when it is absent. Assigning OpravnePodani does not change this
        ''' flag, so callers must set both or the value is dropped on output.
        ''' </summary>
        Private opravnePodaniFieldSpecified As Boolean
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumVystaveni() As Date
            Get
                Return Me.datumVystaveniField
            End Get
            Set
                Me.datumVystaveniField = value
                Me.RaisePropertyChanged("DatumVystaveni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property KodOssz() As String
            Get
                Return Me.kodOsszField
            End Get
            Set
                Me.kodOsszField = value
                Me.RaisePropertyChanged("KodOssz")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LekarVystavil() As LekarType
            Get
                Return Me.lekarVystavilField
            End Get
            Set
                Me.lekarVystavilField = value
                Me.RaisePropertyChanged("LekarVystavil")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property OpravnePodani() As PriznakType
            Get
                Return Me.opravnePodaniField
            End Get
            Set
                Me.opravnePodaniField = value
                Me.RaisePropertyChanged("OpravnePodani")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OpravnePodaniSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML as an element of its own; the
                ' serializer still consults it by its name to decide whether OpravnePodani is
                ' written.
                Return Me.opravnePodaniFieldSpecified
            End Get
            Set
                Me.opravnePodaniFieldSpecified = value
                Me.RaisePropertyChanged("OpravnePodaniSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Event shared by every class derived from PodaniAbstractNpType; Visual Basic exposes its
        ''' delegate as the hidden PropertyChangedEvent field, which RaisePropertyChanged reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in this hierarchy calls this with the property name as a literal string, so
        ''' renaming a property without changing that string makes listeners receive the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the test and the call cannot leave a Nothing reference to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the notification is skipped, so
            ' setters behave the same with or without listeners.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniHolNpType
        Inherits PodaniAbstractNpType
        
        ''' <summary>
        ''' Order 0 within this class, but in the output it follows all the inherited elements.
        ''' </summary>
        Private osetrovanaOsobaField As PojistenecNpType
        
        ''' <summary>
        ''' Typed as Object because the XML holds one of two alternative elements at this position;
        ''' the serializer picks the name from the runtime type, writing PredaniDoPece for a
        ''' PredaniDoPeceType and PrevzetiDoPece for a PrevzetiDoPeceType. An object of any other
        ''' type has no element to map to and makes serialization fail, and Nothing leaves the
        ''' choice out.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Orders 2 and 3 place ZmenaHospitalizace and then ZmenaDiagnozy after whichever choice
        ''' element Item produced.
        ''' </summary>
        Private zmenaHospitalizaceField As ZmenaHospitalizaceType
        
        Private zmenaDiagnozyField As ZmenaDiagnozyType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("PredaniDoPece", GetType(PredaniDoPeceType), Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute("PrevzetiDoPece", GetType(PrevzetiDoPeceType), Order:=1)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' The setter performs no type check, so an object of a type outside the two listed
                ' is accepted here and only fails once serialization is attempted.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ZmenaHospitalizace() As ZmenaHospitalizaceType
            Get
                Return Me.zmenaHospitalizaceField
            End Get
            Set
                Me.zmenaHospitalizaceField = value
                Me.RaisePropertyChanged("ZmenaHospitalizace")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ZmenaDiagnozy() As ZmenaDiagnozyType
            Get
                Return Me.zmenaDiagnozyField
            End Get
            Set
                Me.zmenaDiagnozyField = value
                Me.RaisePropertyChanged("ZmenaDiagnozy")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniPhdzdType
        Inherits PodaniAbstractNpType
        
        ''' <summary>
        ''' Dite is this class's first element, written after the inherited ones and before the
        ''' HospitalizaceDitete list.
        ''' </summary>
        Private diteField As PojistenecNpType
        
        ''' <summary>
        ''' Written as repeated HospitalizaceDitete sibling elements with no wrapping element, one
        ''' per array entry; an array that is Nothing or has zero length produces no such elements.
        ''' </summary>
        Private hospitalizaceDiteteField() As HospitalizaceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Dite() As PojistenecNpType
            Get
                Return Me.diteField
            End Get
            Set
                Me.diteField = value
                Me.RaisePropertyChanged("Dite")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("HospitalizaceDitete", Order:=1)>  _
        Public Property HospitalizaceDitete() As HospitalizaceType()
            Get
                Return Me.hospitalizaceDiteteField
            End Get
            Set
                ' The array reference is stored as given, so later changes to its entries made
                ' through that same array raise no PropertyChanged.
                Me.hospitalizaceDiteteField = value
                Me.RaisePropertyChanged("HospitalizaceDitete")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniPtNpType
        Inherits PodaniAbstractNpType
        
        ''' <summary>
        ''' This class declares its own OsetrovanaOsoba field rather than taking it from the base,
        ''' so it is independent of the same-named property on PodaniHolNpType, PodaniRpop1Type and
        ''' PodaniRpdp2Type.
        ''' </summary>
        Private osetrovanaOsobaField As PojistenecNpType
        
        ''' <summary>
        ''' DatumKeDni is always written as a date-only element, since a Date field cannot be left
        ''' unset.
        ''' </summary>
        Private datumKeDniField As Date
        
        ''' <summary>
        ''' Unlike DatumKeDni, KontrolaDatum is optional: it is written only when
        ''' KontrolaDatumSpecified is True, and after reading, that flag is the only way to tell an
        ''' absent element from the default Date.
        ''' </summary>
        Private kontrolaDatumField As Date
        
        ''' <summary>
        ''' Setting KontrolaDatum does not set this flag; both must be assigned for the date to
        ''' appear in the output.
        ''' </summary>
        Private kontrolaDatumFieldSpecified As Boolean
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumKeDni() As Date
            Get
                Return Me.datumKeDniField
            End Get
            Set
                Me.datumKeDniField = value
                Me.RaisePropertyChanged("DatumKeDni")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property KontrolaDatum() As Date
            Get
                Return Me.kontrolaDatumField
            End Get
            Set
                Me.kontrolaDatumField = value
                Me.RaisePropertyChanged("KontrolaDatum")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KontrolaDatumSpecified() As Boolean
            Get
                Return Me.kontrolaDatumFieldSpecified
            End Get
            Set
                Me.kontrolaDatumFieldSpecified = value
                Me.RaisePropertyChanged("KontrolaDatumSpecified")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PodaniRpop2Type))>  _
    Public Class PodaniRpop1Type
        Inherits PodaniAbstractNpType
        
        ''' <summary>
        ''' PodaniRpop1Type is the base of PodaniRpop2Type, and the XmlInclude on it lets a
        ''' reference of this type hold a PodaniRpop2Type and serialize it with xsi:type; this class
        ''' declares its own OsetrovanaOsoba, separate from the one on other payload classes.
        ''' </summary>
        Private osetrovanaOsobaField As PojistenecNpType
        
        ''' <summary>
        ''' Written as a nested element between OsetrovanaOsoba and DatumOd; Nothing leaves it out.
        ''' </summary>
        Private udajeOsetrovaniPeceField As UdajeOsetrovaniPeceType
        
        ''' <summary>
        ''' DatumOd is the last element this class contributes, so a PodaniRpop2Type writes its
        ''' DatumDo directly after it.
        ''' </summary>
        Private datumOdField As Date
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property UdajeOsetrovaniPece() As UdajeOsetrovaniPeceType
            Get
                Return Me.udajeOsetrovaniPeceField
            End Get
            Set
                Me.udajeOsetrovaniPeceField = value
                Me.RaisePropertyChanged("UdajeOsetrovaniPece")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumOd() As Date
            Get
                Return Me.datumOdField
            End Get
            Set
                Me.datumOdField = value
                Me.RaisePropertyChanged("DatumOd")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniRpop2Type
        Inherits PodaniRpop1Type
        
        ''' <summary>
        ''' Order 0 counts only within PodaniRpop2Type; the element still follows every inherited
        ''' element, so the output ends with DatumOd and then DatumDo.
        ''' </summary>
        Private datumDoField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniPdpType
        Inherits PodaniAbstractNpType
        
        ''' <summary>
        ''' Pojistenka is the first element this class adds after the inherited ones.
        ''' </summary>
        Private pojistenkaField As PojistenecNpType
        
        ''' <summary>
        ''' Both allowed element names map to Date, so the runtime type cannot tell them apart; the
        ''' serializer instead reads ItemElementName to choose between DatumOcekavanehoPorodu and
        ''' DatumPorodu when writing, and fills ItemElementName from the element it meets when
        ''' reading.
        ''' </summary>
        Private itemField As Date
        
        ''' <summary>
        ''' The caller must keep this consistent with Item; assigning only Item leaves the default
        ''' value of ItemChoiceType in place, which then decides the element name written.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pojistenka() As PojistenecNpType
            Get
                Return Me.pojistenkaField
            End Get
            Set
                Me.pojistenkaField = value
                Me.RaisePropertyChanged("Pojistenka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DatumOcekavanehoPorodu", GetType(Date), DataType:="date", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute("DatumPorodu", GetType(Date), DataType:="date", Order:=1),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As Date
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType
            Get
                ' XmlIgnore takes precedence over the XmlElement Order here, so this never becomes
                ' an element of its own; it serves only as the choice identifier named on Item.
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
                Me.RaisePropertyChanged("ItemElementName")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class PodaniRpdp2Type
        Inherits PodaniAbstractNpType
        
        ''' <summary>
        ''' After the inherited fields this class writes OsetrovanaOsoba, DatumDo and
        ''' KodKonecneDiagnozy in that order, each from its own field.
        ''' </summary>
        Private osetrovanaOsobaField As PojistenecNpType
        
        Private datumDoField As Date
        
        ''' <summary>
        ''' A Nothing string leaves the KodKonecneDiagnozy element out, whereas an empty string
        ''' writes an empty element.
        ''' </summary>
        Private kodKonecneDiagnozyField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=1)>  _
        Public Property DatumDo() As Date
            Get
                Return Me.datumDoField
            End Get
            Set
                Me.datumDoField = value
                Me.RaisePropertyChanged("DatumDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property KodKonecneDiagnozy() As String
            Get
                Return Me.kodKonecneDiagnozyField
            End Get
            Set
                Me.kodKonecneDiagnozyField = value
                Me.RaisePropertyChanged("KodKonecneDiagnozy")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkrMessageTypes:v1"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniHolNpDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPhdzdDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPtNpDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpop2DataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpop1DataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniPdpDataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpdp2DataType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IkreNpPripravPodaniRpdp1DataType))>  _
    Public MustInherit Class IkrPozadavekDataAbstractType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The XmlInclude list on this class tells the serializer which wrapper types may stand
        ''' behind a value declared as IkrPozadavekDataAbstractType. This event is independent of
        ''' PodaniAbstractNpType.PropertyChanged, so a listener on a wrapper hears only replacement
        ''' of the whole payload.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as PodaniAbstractNpType.RaisePropertyChanged: the local copy of
        ''' PropertyChangedEvent guards against the subscriber list being emptied between the test
        ''' and the call.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniPhdzdDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Same shape as IkreNpPripravPodaniHolNpDataType: one payload element, left out when
        ''' Nothing.
        ''' </summary>
        Private podaniPhdzdField As PodaniPhdzdType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniPhdzd() As PodaniPhdzdType
            Get
                Return Me.podaniPhdzdField
            End Get
            Set
                Me.podaniPhdzdField = value
                Me.RaisePropertyChanged("PodaniPhdzd")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniPtNpDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Holds the PodaniPtNpType payload; its optional KontrolaDatum still depends on
        ''' KontrolaDatumSpecified inside that object.
        ''' </summary>
        Private podaniPtNpField As PodaniPtNpType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniPtNp() As PodaniPtNpType
            Get
                Return Me.podaniPtNpField
            End Get
            Set
                Me.podaniPtNpField = value
                Me.RaisePropertyChanged("PodaniPtNp")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpop2DataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Declared directly as PodaniRpop2Type, so the payload is written without an xsi:type and
        ''' always includes DatumDo.
        ''' </summary>
        Private podaniRpop2Field As PodaniRpop2Type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniRpop2() As PodaniRpop2Type
            Get
                Return Me.podaniRpop2Field
            End Get
            Set
                Me.podaniRpop2Field = value
                Me.RaisePropertyChanged("PodaniRpop2")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpop1DataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Declared as PodaniRpop1Type, so a PodaniRpop2Type assigned here is written with an
        ''' xsi:type naming it, which the XmlInclude on PodaniRpop1Type makes possible.
        ''' </summary>
        Private podaniRpop1Field As PodaniRpop1Type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniRpop1() As PodaniRpop1Type
            Get
                Return Me.podaniRpop1Field
            End Get
            Set
                Me.podaniRpop1Field = value
                Me.RaisePropertyChanged("PodaniRpop1")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniPdpDataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Holds the PodaniPdpType payload, whose date element name comes from its ItemElementName.
        ''' </summary>
        Private podaniPdpField As PodaniPdpType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniPdp() As PodaniPdpType
            Get
                Return Me.podaniPdpField
            End Get
            Set
                Me.podaniPdpField = value
                Me.RaisePropertyChanged("PodaniPdp")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpPripravPodani:v1")>  _
    Public Class IkreNpPripravPodaniRpdp2DataType
        Inherits IkrPozadavekDataAbstractType
        
        ''' <summary>
        ''' Holds the PodaniRpdp2Type payload; replacing it raises PropertyChanged only on this
        ''' wrapper.
        ''' </summary>
        Private podaniRpdp2Field As PodaniRpdp2Type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PodaniRpdp2() As PodaniRpdp2Type
            Get
                Return Me.podaniRpdp2Field
            End Get
            Set
                Me.podaniRpdp2Field = value
                Me.RaisePropertyChanged("PodaniRpdp2")
            End Set
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:cz:isvs:cssz:schemas:IkreNpMessages:v1")>  _
    Public Class AdresaNpType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' AdresaNpType derives from neither abstract base, so it carries its own PropertyChanged
        ''' event and helper. All six parts are strings, and a part that is Nothing is left out of
        ''' the XML, while an empty string is written as an empty element.
        ''' </summary>
        Private uliceField As String
        
        ''' <summary>
        ''' CisloPopisne and CisloOrientacni are held as text, so leading zeros or letter suffixes
        ''' pass through unchanged.
        ''' </summary>
        Private cisloPopisneField As String
        
        Private cisloOrientacniField As String
        
        Private nazevObceField As String
        
        ''' <summary>
        ''' Kept as a string, so any spacing or formatting in the value is written exactly as
        ''' stored.
        ''' </summary>
        Private postovniSmerovaciCisloField As String
        
        Private kodStatuField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevObce() As String
            Get
                Return Me.nazevObceField
            End Get
            Set
                Me.nazevObceField = value
                Me.RaisePropertyChanged("NazevObce")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PostovniSmerovaciCislo() As String
            Get
                Return Me.postovniSmerovaciCisloField
            End Get
            Set
                Me.postovniSmerovaciCisloField = value
                Me.RaisePropertyChanged("PostovniSmerovaciCislo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property KodStatu() As String
            Get
                Return Me.kodStatuField
            End Get
            Set
                Me.kodStatuField = value
                Me.RaisePropertyChanged("KodStatu")
            End Set
        End Property
        
        ''' <summary>
        ''' Separate from the events of the two abstract bases; an AdresaNpType held by another
        ''' object notifies only its own subscribers when one of its parts changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Reads PropertyChangedEvent, the hidden field behind the event, into a local before
        ''' testing and invoking it, matching the helpers in the abstract bases.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
