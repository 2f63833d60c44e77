' Plain data classes that XmlSerializer turns into XML and back, one class per XML type, each
' property mapped to a child element in a fixed order. Four outer classes each hold a Doklad and a
' message object. The two dotaz outer types pair their doklad type with a Zprava of
' zprava_dotaz_type, and the two odpoved outer types pair theirs with a ZpravaOdpoved of
' zprava_odpoved_type. To build XML, fill the inner doklad object, assign it and the message
' object to the outer type, then serialize the outer type; deserializing fills the same graph in
' reverse. Every setter stores its value and raises that instance's own PropertyChanged event, so
' instances share no state.
Namespace CUEPService
''' <summary>
''' The XmlType namespace covers every element of this class that does not name its own namespace.
''' The other class attributes affect only debugging, designer handling and runtime serialization,
''' not the XML layout.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class zruseni_reklamace_epo_doklad_dotaz_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Pristupujici is written in the common namespace named on its attribute, not in this class's
    ''' namespace. A reader matching elements by qualified name looks for it there.
    ''' </summary>
    Private pristupujiciField As identifikace_pristupujiciho_type
    
    Private iD_Dokladu_VydejeField As String
    
    Private iD_DokladuField As String
    
    Private iD_PodaniField As String
    
    ''' <summary>
    ''' Date is a value type, so this element is written even if DatumZruseni was never assigned; it
    ''' then carries the default Date value.
    ''' </summary>
    Private datumZruseniField As Date
    
    Private duvodZruseniField As String
    
    ''' <summary>
    ''' Order fixes each element's position in the output sequence. Once any member has an Order,
    ''' XmlSerializer rejects the class unless every serialized public member has one, so a new
    ''' property needs the next free number.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=0)>  _
    Public Property Pristupujici() As identifikace_pristupujiciho_type
        Get
            Return Me.pristupujiciField
        End Get
        Set
            ' The setter keeps the caller's object itself. Later edits to that object change what
            ' gets serialized here but raise no event on this class.
            Me.pristupujiciField = value
            ' The event fires on every assignment, even when the new value equals the old one,
            ' because nothing compares them.
            Me.RaisePropertyChanged("Pristupujici")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ID_Dokladu_Vydeje() As String
        Get
            Return Me.iD_Dokladu_VydejeField
        End Get
        Set
            ' A Nothing string makes XmlSerializer leave this element out entirely, while an empty
            ' string produces an empty element. Code reading the XML sees these two cases
            ' differently.
            Me.iD_Dokladu_VydejeField = value
            Me.RaisePropertyChanged("ID_Dokladu_Vydeje")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ID_Dokladu() As String
        Get
            Return Me.iD_DokladuField
        End Get
        Set
            Me.iD_DokladuField = value
            Me.RaisePropertyChanged("ID_Dokladu")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ID_Podani() As String
        Get
            Return Me.iD_PodaniField
        End Get
        Set
            Me.iD_PodaniField = value
            Me.RaisePropertyChanged("ID_Podani")
        End Set
    End Property
    
    ''' <summary>
    ''' DataType date writes only the calendar part, as xs:date. Any time of day set here is dropped
    ''' on output, and reading the XML back gives midnight.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
    Public Property DatumZruseni() As Date
        Get
            Return Me.datumZruseniField
        End Get
        Set
            Me.datumZruseniField = value
            Me.RaisePropertyChanged("DatumZruseni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property DuvodZruseni() As String
        Get
            Return Me.duvodZruseniField
        End Get
        Set
            Me.duvodZruseniField = value
            Me.RaisePropertyChanged("DuvodZruseni")
        End Set
    End Property
    
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so the setters behave the same with or
    ''' without listeners.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Listeners match on the string passed here, which is the property name written as a literal
    ''' in each setter. Renaming a property without changing its literal leaves listeners watching a
    ''' name that never fires.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This outer type wraps a zruseni_reklamace_epo_doklad_dotaz_type with a zprava_dotaz_type. If
''' either property is Nothing, that child element is simply omitted from the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class zruseni_reklamace_epo_dotaz_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The same doklad object can be assigned to two wrappers at once; edits to it then show in
    ''' both serialized outputs.
    ''' </summary>
    Private dokladField As zruseni_reklamace_epo_doklad_dotaz_type
    
    Private zpravaField As zprava_dotaz_type
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Doklad() As zruseni_reklamace_epo_doklad_dotaz_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
            Me.RaisePropertyChanged("Doklad")
        End Set
    End Property
    
    ''' <summary>
    ''' Zprava goes into the common namespace, while Doklad above stays in this class's namespace.
    ''' </summary>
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
    
    ''' <summary>
    ''' This event fires only when Doklad or Zprava is replaced. Changes inside the held objects
    ''' raise those objects' own events, not this one.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Unlike the dotaz doklad types, this class has no Pristupujici and starts with ID_Dokladu at
''' Order 0. It is the Doklad slot of nacteni_reklamace_epo_odpoved_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class nacteni_reklamace_epo_doklad_odpoved_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private iD_DokladuField As String
    
    Private iD_Dokladu_VydejeField As String
    
    Private iD_ZPField As String
    
    Private zamenaZPField As zamena_zp_reklamace_type
    
    Private duvodField As String
    
    Private upresneniField As String
    
    Private zpusobVyporadaniField As zpusob_vyporadani_reklamace_zp
    
    Private zalozeniField As Date
    
    ''' <summary>
    ''' ID_Dokladu comes before ID_Dokladu_Vydeje here, the reverse of the zruseni doklad type
    ''' above. Code that fills both classes cannot rely on a shared element order.
    ''' </summary>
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
    Public Property ID_Dokladu_Vydeje() As String
        Get
            Return Me.iD_Dokladu_VydejeField
        End Get
        Set
            Me.iD_Dokladu_VydejeField = value
            Me.RaisePropertyChanged("ID_Dokladu_Vydeje")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ID_ZP() As String
        Get
            Return Me.iD_ZPField
        End Get
        Set
            Me.iD_ZPField = value
            Me.RaisePropertyChanged("ID_ZP")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ZamenaZP() As zamena_zp_reklamace_type
        Get
            Return Me.zamenaZPField
        End Get
        Set
            Me.zamenaZPField = value
            Me.RaisePropertyChanged("ZamenaZP")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Duvod() As String
        Get
            Return Me.duvodField
        End Get
        Set
            Me.duvodField = value
            Me.RaisePropertyChanged("Duvod")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Upresneni() As String
        Get
            Return Me.upresneniField
        End Get
        Set
            Me.upresneniField = value
            Me.RaisePropertyChanged("Upresneni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property ZpusobVyporadani() As zpusob_vyporadani_reklamace_zp
        Get
            Return Me.zpusobVyporadaniField
        End Get
        Set
            Me.zpusobVyporadaniField = value
            Me.RaisePropertyChanged("ZpusobVyporadani")
        End Set
    End Property
    
    ''' <summary>
    ''' No DataType is given here, unlike DatumZruseni, so this Date is written as xs:dateTime with
    ''' its time of day kept.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Zalozeni() As Date
        Get
            Return Me.zalozeniField
        End Get
        Set
            Me.zalozeniField = value
            Me.RaisePropertyChanged("Zalozeni")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This two-slot wrapper differs from the dotaz ones in its second slot: deserializing fills
''' ZpravaOdpoved, of zprava_odpoved_type, from the matching child element in the common namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class nacteni_reklamace_epo_odpoved_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private dokladField As nacteni_reklamace_epo_doklad_odpoved_type
    
    Private zpravaOdpovedField As zprava_odpoved_type
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Doklad() As nacteni_reklamace_epo_doklad_odpoved_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
            Me.RaisePropertyChanged("Doklad")
        End Set
    End Property
    
    ''' <summary>
    ''' The element name comes from the property name. Renaming ZpravaOdpoved changes the expected
    ''' XML element, and documents using the old name would no longer map onto this property.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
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

''' <summary>
''' This doklad type has a single ID_Dokladu element. With ID_Dokladu left as Nothing, the Doklad
''' element is written with no children.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class ulozeni_reklamace_epo_odpoved_doklad_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private iD_DokladuField As String
    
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This wrapper is shaped like nacteni_reklamace_epo_odpoved_type, but its Doklad holds only an
''' ID_Dokladu. The two classes are not interchangeable, even though both carry a ZpravaOdpoved.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class ulozeni_reklamace_epo_odpoved_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This field holds whatever object the caller assigns, or Nothing, in which case the Doklad
    ''' element is omitted.
    ''' </summary>
    Private dokladField As ulozeni_reklamace_epo_odpoved_doklad_type
    
    Private zpravaOdpovedField As zprava_odpoved_type
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Doklad() As ulozeni_reklamace_epo_odpoved_doklad_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
            Me.RaisePropertyChanged("Doklad")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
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

''' <summary>
''' This class shares ID_Dokladu_Vydeje, ID_ZP, ZamenaZP, Duvod, Upresneni and ZpusobVyporadani with
''' nacteni_reklamace_epo_doklad_odpoved_type, but the two are separate classes. Moving data between
''' them means copying property by property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class zalozeni_reklamace_epo_doklad_dotaz_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' As in the zruseni doklad type, Pristupujici is Order 0 and sits in the common namespace,
    ''' ahead of every element in this class's own namespace.
    ''' </summary>
    Private pristupujiciField As identifikace_pristupujiciho_type
    
    Private iD_Dokladu_VydejeField As String
    
    Private iD_ZPField As String
    
    Private zamenaZPField As zamena_zp_reklamace_type
    
    Private duvodField As String
    
    Private upresneniField As String
    
    Private zpusobVyporadaniField As zpusob_vyporadani_reklamace_zp
    
    ''' <summary>
    ''' This ID_Podani_Vydeje string is separate from ID_Podani on the zruseni doklad type. Each
    ''' becomes an element under its own name, so values do not carry over between the classes.
    ''' </summary>
    Private iD_Podani_VydejeField As String
    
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ID_Dokladu_Vydeje() As String
        Get
            Return Me.iD_Dokladu_VydejeField
        End Get
        Set
            Me.iD_Dokladu_VydejeField = value
            Me.RaisePropertyChanged("ID_Dokladu_Vydeje")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ID_ZP() As String
        Get
            Return Me.iD_ZPField
        End Get
        Set
            Me.iD_ZPField = value
            Me.RaisePropertyChanged("ID_ZP")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ZamenaZP() As zamena_zp_reklamace_type
        Get
            Return Me.zamenaZPField
        End Get
        Set
            Me.zamenaZPField = value
            Me.RaisePropertyChanged("ZamenaZP")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Duvod() As String
        Get
            Return Me.duvodField
        End Get
        Set
            Me.duvodField = value
            Me.RaisePropertyChanged("Duvod")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Upresneni() As String
        Get
            Return Me.upresneniField
        End Get
        Set
            Me.upresneniField = value
            Me.RaisePropertyChanged("Upresneni")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property ZpusobVyporadani() As zpusob_vyporadani_reklamace_zp
        Get
            Return Me.zpusobVyporadaniField
        End Get
        Set
            Me.zpusobVyporadaniField = value
            Me.RaisePropertyChanged("ZpusobVyporadani")
        End Set
    End Property
    
    ''' <summary>
    ''' This is the last element at Order 7; a property added after it would take Order 8.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property ID_Podani_Vydeje() As String
        Get
            Return Me.iD_Podani_VydejeField
        End Get
        Set
            Me.iD_Podani_VydejeField = value
            Me.RaisePropertyChanged("ID_Podani_Vydeje")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This wrapper pairs a zalozeni_reklamace_epo_doklad_dotaz_type with a zprava_dotaz_type.
''' Serializing an instance writes Doklad first, then Zprava.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuep")>  _
Public Class zalozeni_reklamace_epo_dotaz_type
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private dokladField As zalozeni_reklamace_epo_doklad_dotaz_type
    
    Private zpravaField As zprava_dotaz_type
    
    ''' <summary>
    ''' Doklad names no namespace of its own, so it is written in this class's namespace, while
    ''' Zprava beside it goes into the common one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Doklad() As zalozeni_reklamace_epo_doklad_dotaz_type
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
            Me.RaisePropertyChanged("Doklad")
        End Set
    End Property
    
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
    
    ''' <summary>
    ''' Each class declares its own copy of this raiser rather than inheriting it, so changing how
    ''' notifications are raised means editing all eight classes.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
