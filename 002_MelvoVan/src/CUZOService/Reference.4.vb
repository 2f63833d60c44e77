' Defines the XML data classes that XmlSerializer reads and writes for a document service's query
' and reply messages. Each envelope class pairs a payload element with a message-header element
' taken from a second, shared namespace. Payload classes nest inside one another, for example a
' query holds a query document, which holds an identifier pair. Every class keeps its state in
' private backing fields, and each setter stores the value and then raises PropertyChanged with
' the property's own name, so bound listeners also see assignments the serializer makes while
' reading. The Order values on the element attributes fix the element sequence both when writing
' and when matching incoming XML.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CUZOService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Partial Public Class nacteni_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reply payload, written first (Order 0) in the class's own namespace. When it is Nothing
        ''' the serializer omits the element, and when the element is absent from incoming XML the
        ''' field stays Nothing.
        ''' </summary>
        Private dokladField As nacteni_ockovani_doklad_odpoved_type
        
        ''' <summary>
        ''' Reply header, written second. Its element is qualified with the shared namespace given
        ''' on the property attribute rather than the class namespace, so a same-named element in
        ''' the class namespace will not bind here.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_ockovani_doklad_odpoved_type
            Get
                Return Me.dokladField
            End Get
            Set
                ' The field is assigned before the event fires, so a handler that reads Doklad
                ' back from the sender sees the new value.
                Me.dokladField = value
                ' The event fires on every assignment, even when the same reference is assigned
                ' again, because nothing compares the old and new values.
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
                ' The name passed here must match the property name exactly, because listeners
                ' that filter by name compare against this string.
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and raiser because it inherits only from Object, so
        ''' this notification plumbing is repeated in every type below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed. The
            ' arguments carry only the name, so a handler must read the new value from the sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Partial Public Class identifikace_dokladu_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' First identifier of the pair, written at Order 0 before ID_Dokladu. Reading fails to
        ''' bind it if the two elements arrive in the opposite order.
        ''' </summary>
        Private iD_PodaniField As String
        
        ''' <summary>
        ''' Second identifier of the pair. No format is checked here: any string, including an empty
        ''' one, is stored as given.
        ''' </summary>
        Private iD_DokladuField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Podani() As String
            Get
                Return Me.iD_PodaniField
            End Get
            Set
                ' No trimming or validation happens. An empty string is written as an empty
                ' element, while Nothing drops the element entirely.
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
    Partial Public Class nacteni_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Identifies who is making the query. It is placed in the shared namespace at Order 0, so
        ''' it precedes the document identifier.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Points at the requested document through the ID_Podani and ID_Dokladu pair defined
        ''' above.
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
                ' The nested object is stored by reference, so changing ID_Dokladu on it later
                ' raises that object's own event, not this one's.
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
    Partial Public Class nacteni_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Query payload at Order 0. The element name comes from the property name because the
        ''' attribute gives none.
        ''' </summary>
        Private dokladField As nacteni_dokladu_doklad_dotaz_type
        
        ''' <summary>
        ''' Query header in the shared namespace, written after Doklad.
        ''' </summary>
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
                ' Replacing the header raises Zprava. Edits made inside the header object do not
                ' bubble up to this class.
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
    Partial Public Class zruseni_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Declared without a DataType, so it is written as a full date-time including the time of
        ''' day. Being a value type it is never Nothing and is always written; if it is never set it
        ''' holds Date.MinValue.
        ''' </summary>
        Private datumCasZruseniField As Date
        
        ''' <summary>
        ''' Free-text reason. Nothing omits the element, and an empty string writes an empty one.
        ''' </summary>
        Private duvodZruseniField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DatumCasZruseni() As Date
            Get
                Return Me.datumCasZruseniField
            End Get
            Set
                ' When this is deserialized from XML that lacks the element, the setter is never
                ' called, so the field keeps Date.MinValue and no event fires.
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
    Partial Public Class nacteni_zkraceny_vakcinace_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A single short record within a list reply. Its seventeen serialized elements appear in
        ''' the strict sequence given by Order 0 to 16.
        ''' </summary>
        Private iD_DokladuField As String
        
        Private kodField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' Stored as a Date but serialized with DataType date, so only the calendar day survives.
        ''' For example, 14:30 on a given day is written as that day alone and reads back as
        ''' midnight.
        ''' </summary>
        Private datumAplikaceField As Date
        
        Private nazevPZSField As String
        
        Private jmenoOckujicihoField As String
        
        Private jmenoPacientaField As String
        
        Private kodPacientaField As String
        
        ''' <summary>
        ''' Value of an element that is written only when ZtotozneniPacientaSpecified is True, under
        ''' the serializer's Specified-flag convention.
        ''' </summary>
        Private ztotozneniPacientaField As rob_ztotozneni
        
        ''' <summary>
        ''' Backing flag for the Specified pair. It starts False, so the element is omitted on write
        ''' until it is set, and the serializer sets it True when the element is present in incoming
        ''' XML.
        ''' </summary>
        Private ztotozneniPacientaFieldSpecified As Boolean
        
        Private kodOckujicihoField As String
        
        ''' <summary>
        ''' Array of dose entries, serialized as repeated sibling Davka elements with no wrapper.
        ''' Nothing writes no elements, and on read every Davka element at this position is
        ''' collected into a new array.
        ''' </summary>
        Private davkaField() As ockovani_davka_doklad_type
        
        Private uhradaField As uhrada_type
        
        ''' <summary>
        ''' Controls whether Uhrada is written, in the same way that ZtotozneniPacientaSpecified
        ''' governs its element.
        ''' </summary>
        Private uhradaFieldSpecified As Boolean
        
        Private poznField As String
        
        ''' <summary>
        ''' Nested type whose element sits at Order 13, between Pozn and Zmena.
        ''' </summary>
        Private puvodField As nacteni_zkraceny_vakcinace_doklad_odpoved_typePuvod
        
        ''' <summary>
        ''' Like Zalozeni below, this is a date-time without a Specified flag, so it is always
        ''' written, as Date.MinValue if it is never set.
        ''' </summary>
        Private zmenaField As Date
        
        Private zalozeniField As Date
        
        ''' <summary>
        ''' Cancellation details in the shared namespace. When it is Nothing the element is omitted,
        ''' which is how a record without cancellation data serializes.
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property KodPacienta() As String
            Get
                Return Me.kodPacientaField
            End Get
            Set
                Me.kodPacientaField = value
                Me.RaisePropertyChanged("KodPacienta")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property ZtotozneniPacienta() As rob_ztotozneni
            Get
                Return Me.ztotozneniPacientaField
            End Get
            Set
                Me.ztotozneniPacientaField = value
                Me.RaisePropertyChanged("ZtotozneniPacienta")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ZtotozneniPacientaSpecified() As Boolean
            Get
                Return Me.ztotozneniPacientaFieldSpecified
            End Get
            Set
                ' Setting the flag raises its own name, separate from ZtotozneniPacienta.
                ' Assigning a value does not set the flag: if the value is set while the flag is
                ' left False, the element is still omitted on write.
                Me.ztotozneniPacientaFieldSpecified = value
                Me.RaisePropertyChanged("ZtotozneniPacientaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property KodOckujiciho() As String
            Get
                Return Me.kodOckujicihoField
            End Get
            Set
                Me.kodOckujicihoField = value
                Me.RaisePropertyChanged("KodOckujiciho")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Davka", Order:=10)>  _
        Public Property Davka() As ockovani_davka_doklad_type()
            Get
                Return Me.davkaField
            End Get
            Set
                ' The array is kept by reference. Replacing an item inside it raises nothing; only
                ' assigning a whole new array raises Davka.
                Me.davkaField = value
                Me.RaisePropertyChanged("Davka")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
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
                Me.uhradaFieldSpecified = value
                ' The XmlIgnore on this flag keeps it from becoming an element of its own, while
                ' the serializer still consults it to decide whether to write Uhrada.
                Me.RaisePropertyChanged("UhradaSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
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
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=16)>  _
        Public Property Zruseni() As zruseni_type
            Get
                Return Me.zruseniField
            End Get
            Set
                Me.zruseniField = value
                ' This is the last element in the sequence, so any element that follows it in
                ' incoming XML does not bind to this class.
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
    Partial Public Class seznam_ockovani_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Records of the list reply, written as repeated ZaznamOckovani elements before Pocet. An
        ''' empty or Nothing array writes none, and on read the field stays Nothing if no record
        ''' element appears.
        ''' </summary>
        Private zaznamOckovaniField() As nacteni_zkraceny_vakcinace_doklad_odpoved_type
        
        ''' <summary>
        ''' Integer count that is always written, since it is a value type without a Specified flag.
        ''' Nothing here ties it to the array length: three records with Pocet 0 serialize exactly
        ''' as given.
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
                ' Changing Pocet does not touch ZaznamOckovani, and assigning the array does not
                ' update Pocet; each raises only its own name.
                Me.pocetField = value
                Me.RaisePropertyChanged("Pocet")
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
    Partial Public Class seznam_ockovani_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' List payload at Order 0, holding the records and their count.
        ''' </summary>
        Private dokladField As seznam_ockovani_doklad_odpoved_type
        
        ''' <summary>
        ''' Reply header in the shared namespace, written after the list payload, following the same
        ''' layout as the single-record reply envelope above.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As seznam_ockovani_doklad_odpoved_type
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
                Me.RaisePropertyChanged("ZpravaOdpoved")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The raiser is Protected, so derived types can raise events for further names, but
            ' the event arguments always carry just the single name passed in.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
