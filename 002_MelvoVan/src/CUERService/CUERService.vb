' Defines plain data classes that XmlSerializer maps to and from elements of one XML namespace,
' each keeping its values in private backing fields exposed through public properties. Every
' property setter stores the new value and then calls its class's RaisePropertyChanged, so
' listeners learn of each change through INotifyPropertyChanged. The classes nest:
' iplp_predpis_type holds an array of slozka_iplp_predpis_type, and
' nacteni_zkraceny_vydej_erp_doklad_odpoved_type holds an array of nacteni_zkraceny_vlp_type and a
' zruseni_type. The Order values on the XmlElementAttribute lines fix the sequence of child
' elements the serializer writes, and the Partial classes let members be added in another file.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CUERService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class diagnoza_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Nothing until assigned; XmlSerializer omits a string element whose value is Nothing, so
        ''' an unset Kod produces no Kod element at all rather than an empty one.
        ''' </summary>
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Order:=0 puts Kod before Nazev in the output. Once any serialized member of a class
        ''' carries an Order, XmlSerializer requires every serialized member of that class to carry
        ''' one, so a property added here needs its own Order value or serialization fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                ' The value is stored before the event fires so a handler that reads Kod sees the
                ' new value; there is no comparison with the old value, so assigning the same
                ' string again still raises PropertyChanged.
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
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
        ''' XmlSerializer fills objects through these public setters, so each value read from XML
        ''' also passes through RaisePropertyChanged, though usually before any handler has been
        ''' attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter passes its own property name as a string literal; renaming a property
        ''' without changing that literal makes listeners receive the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so this needs no null check.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class hvlp_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private kodField As String
        
        Private aTCField As String
        
        Private nazevField As String
        
        Private formaField As String
        
        Private silaField As String
        
        Private cestaPodaniField As String
        
        Private baleniField As String
        
        ''' <summary>
        ''' The seven elements are written in Order 0 to 6, from Kod to Baleni; the values are
        ''' consecutive, so inserting a new element between two existing ones means renumbering the
        ''' later properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Kod() As String
            Get
                Return Me.kodField
            End Get
            Set
                Me.kodField = value
                Me.RaisePropertyChanged("Kod")
            End Set
        End Property
        
        ''' <summary>
        ''' No element name is given in the attribute, so the element is named after the property,
        ''' ATC, and the string passed to RaisePropertyChanged matches it exactly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ATC() As String
            Get
                Return Me.aTCField
            End Get
            Set
                Me.aTCField = value
                Me.RaisePropertyChanged("ATC")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Forma() As String
            Get
                Return Me.formaField
            End Get
            Set
                Me.formaField = value
                Me.RaisePropertyChanged("Forma")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Sila() As String
            Get
                Return Me.silaField
            End Get
            Set
                Me.silaField = value
                Me.RaisePropertyChanged("Sila")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Baleni() As String
            Get
                Return Me.baleniField
            End Get
            Set
                Me.baleniField = value
                Me.RaisePropertyChanged("Baleni")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here are notified for all seven properties, each identified only by
        ''' the name string its setter passes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class iplp_predpis_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private postupPripravyField As String
        
        Private nazevField As String
        
        Private cestaPodaniField As String
        
        Private formaField As String
        
        ''' <summary>
        ''' Nothing until an array is assigned.
        ''' </summary>
        Private slozkaField() As slozka_iplp_predpis_type
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PostupPripravy() As String
            Get
                Return Me.postupPripravyField
            End Get
            Set
                Me.postupPripravyField = value
                Me.RaisePropertyChanged("PostupPripravy")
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
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Forma() As String
            Get
                Return Me.formaField
            End Get
            Set
                Me.formaField = value
                Me.RaisePropertyChanged("Forma")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element Slozka on an array property makes each item a repeated Slozka sibling
        ''' element with no wrapping parent element; a Nothing or empty array writes no Slozka
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Slozka", Order:=4)>  _
        Public Property Slozka() As slozka_iplp_predpis_type()
            Get
                Return Me.slozkaField
            End Get
            Set
                ' Only assigning a whole array raises PropertyChanged; replacing an item inside
                ' the existing array, or changing a property of one of the
                ' slozka_iplp_predpis_type items, raises nothing on this object.
                Me.slozkaField = value
                Me.RaisePropertyChanged("Slozka")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Only this object's own property assignments reach here; events raised by the items
            ' in Slozka go to their own handlers.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class slozka_iplp_predpis_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Decimal is a value type, so Mnozstvi starts at 0 and, having no Specified companion, is
        ''' always serialized: a fresh object that never had Mnozstvi set still writes an amount of
        ''' 0.
        ''' </summary>
        Private mnozstviField As Decimal
        
        Private jednotkaField As jednotka
        
        Private nazevField As String
        
        Private surovinaField As String
        
        Private hVLPRegField As String
        
        ''' <summary>
        ''' XmlSerializer writes and reads the Decimal with invariant culture, so two and a half
        ''' always appears as 2.5 regardless of the machine's regional settings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Mnozstvi() As Decimal
            Get
                Return Me.mnozstviField
            End Get
            Set
                Me.mnozstviField = value
                Me.RaisePropertyChanged("Mnozstvi")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Jednotka() As jednotka
            Get
                Return Me.jednotkaField
            End Get
            Set
                Me.jednotkaField = value
                Me.RaisePropertyChanged("Jednotka")
            End Set
        End Property
        
        ''' <summary>
        ''' Nazev, Surovina and HVLPReg follow Mnozstvi and Jednotka at Order 2 to 4; each of these
        ''' strings left Nothing is omitted from the output, while Mnozstvi is always present.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Surovina() As String
            Get
                Return Me.surovinaField
            End Get
            Set
                Me.surovinaField = value
                Me.RaisePropertyChanged("Surovina")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property HVLPReg() As String
            Get
                Return Me.hVLPRegField
            End Get
            Set
                ' As with every setter here, the string is taken as given with no trimming or
                ' length check before the event fires.
                Me.hVLPRegField = value
                Me.RaisePropertyChanged("HVLPReg")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class inn_predpis_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The fields resemble those of hvlp_type without Kod and ATC, but this is a separate class
        ''' with its own Order numbering from 0, so XmlSerializer treats the two as distinct types
        ''' and one cannot stand in for the other.
        ''' </summary>
        Private nazevField As String
        
        Private formaField As String
        
        Private silaField As String
        
        Private cestaPodaniField As String
        
        Private baleniField As String
        
        ''' <summary>
        ''' Nazev is the first element at Order 0 here, whereas in hvlp_type it comes third.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Nazev() As String
            Get
                Return Me.nazevField
            End Get
            Set
                Me.nazevField = value
                Me.RaisePropertyChanged("Nazev")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Forma() As String
            Get
                Return Me.formaField
            End Get
            Set
                Me.formaField = value
                Me.RaisePropertyChanged("Forma")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Sila() As String
            Get
                Return Me.silaField
            End Get
            Set
                Me.silaField = value
                Me.RaisePropertyChanged("Sila")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CestaPodani() As String
            Get
                Return Me.cestaPodaniField
            End Get
            Set
                Me.cestaPodaniField = value
                Me.RaisePropertyChanged("CestaPodani")
            End Set
        End Property
        
        ''' <summary>
        ''' Baleni closes the sequence at Order 4; a later addition would take Order 5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Baleni() As String
            Get
                Return Me.baleniField
            End Get
            Set
                Me.baleniField = value
                Me.RaisePropertyChanged("Baleni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called with the exact property names Nazev, Forma, Sila, CestaPodani and Baleni.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class nacteni_zkraceny_vydej_erp_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ID_Dokladu and ID_Dokladu_ERP are two separate identifiers, each written as its own
        ''' element at Order 0 and 1; neither setter checks or relates them to the other.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private iD_Dokladu_ERPField As String
        
        ''' <summary>
        ''' Date is a value type, so an unset DatumVydeje holds Date.MinValue and is still written,
        ''' as are Zmena and Zalozeni, since none of the three has a Specified companion.
        ''' </summary>
        Private datumVydejeField As Date
        
        Private nazevPZSField As String
        
        Private jmenoVydavajicihoField As String
        
        Private vLPField() As nacteni_zkraceny_vlp_type
        
        Private poznField As String
        
        Private upozornitLekareField As upozornit_lekare
        
        ''' <summary>
        ''' Pairs with UpozornitLekare: XmlSerializer writes that element only when this flag is
        ''' True, and sets the flag to True when it reads the element.
        ''' </summary>
        Private upozornitLekareFieldSpecified As Boolean
        
        Private zmenaField As Date
        
        Private zalozeniField As Date
        
        Private zruseniField As zruseni_type
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_Dokladu_ERP() As String
            Get
                Return Me.iD_Dokladu_ERPField
            End Get
            Set
                Me.iD_Dokladu_ERPField = value
                Me.RaisePropertyChanged("ID_Dokladu_ERP")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType:="date" makes XmlSerializer write only the calendar date of DatumVydeje, so a
        ''' value holding a time of day loses that time on a round trip through XML, unlike Zmena
        ''' and Zalozeni.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumVydeje() As Date
            Get
                Return Me.datumVydejeField
            End Get
            Set
                Me.datumVydejeField = value
                Me.RaisePropertyChanged("DatumVydeje")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NazevPZS() As String
            Get
                Return Me.nazevPZSField
            End Get
            Set
                Me.nazevPZSField = value
                Me.RaisePropertyChanged("NazevPZS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JmenoVydavajiciho() As String
            Get
                Return Me.jmenoVydavajicihoField
            End Get
            Set
                Me.jmenoVydavajicihoField = value
                Me.RaisePropertyChanged("JmenoVydavajiciho")
            End Set
        End Property
        
        ''' <summary>
        ''' As with Slozka, each array item becomes a repeated VLP element with no wrapper, and a
        ''' Nothing array writes none; the layout inside each item comes from
        ''' nacteni_zkraceny_vlp_type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("VLP", Order:=5)>  _
        Public Property VLP() As nacteni_zkraceny_vlp_type()
            Get
                Return Me.vLPField
            End Get
            Set
                Me.vLPField = value
                Me.RaisePropertyChanged("VLP")
            End Set
        End Property
        
        ''' <summary>
        ''' Pozn sits at Order 6 between the VLP elements and UpozornitLekare, and is omitted when
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Pozn() As String
            Get
                Return Me.poznField
            End Get
            Set
                Me.poznField = value
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting UpozornitLekare alone does not make it appear in the XML; the caller must also
        ''' set UpozornitLekareSpecified to True, because this setter leaves that flag untouched.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property UpozornitLekare() As upozornit_lekare
            Get
                Return Me.upozornitLekareField
            End Get
            Set
                Me.upozornitLekareField = value
                Me.RaisePropertyChanged("UpozornitLekare")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML itself; XmlSerializer links it to
        ''' UpozornitLekare purely by the name plus the Specified suffix, so renaming either
        ''' property breaks the pairing silently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpozornitLekareSpecified() As Boolean
            Get
                Return Me.upozornitLekareFieldSpecified
            End Get
            Set
                Me.upozornitLekareFieldSpecified = value
                Me.RaisePropertyChanged("UpozornitLekareSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Zmena and Zalozeni carry no DataType, so they are written as full date-time values with
        ''' the time of day and, depending on the Date's Kind, a time-zone marker: Utc adds Z, Local
        ''' adds the offset, Unspecified adds none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Zmena() As Date
            Get
                Return Me.zmenaField
            End Get
            Set
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Zalozeni() As Date
            Get
                Return Me.zalozeniField
            End Get
            Set
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        ''' <summary>
        ''' Zruseni is the last element, at Order 10; a Nothing value writes no Zruseni element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Zruseni() As zruseni_type
            Get
                Return Me.zruseniField
            End Get
            Set
                ' Only replacing the whole zruseni_type object raises PropertyChanged here;
                ' changes made inside that object are not reported by this class.
                Me.zruseniField = value
                Me.RaisePropertyChanged("Zruseni")
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners receive one notification per assignment, including UpozornitLekareSpecified,
        ''' even though that flag never appears in the XML.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event args carry only the property name; the new value must be read back from
            ' the property.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
