' Defines data classes that XmlSerializer converts to and from the elements of request and
' response messages. app_info_odpoved_type holds a verze_aplikace_type, which holds a repeated
' list of typ_dokladu_type entries. davka_dokladu_dotaz_type holds a
' davka_dokladu_doklad_dotaz_type, whose Filtr carries a single date. In every class, each value
' sits in a private field behind a property whose setter stores the value and then raises
' PropertyChanged, so listeners are notified both for code assignments and for values the
' serializer sets while reading XML. The Order arguments fix the sequence in which child elements
' are written, and members with DataType "date" keep only the calendar day.
Option Strict On
Option Explicit On


Namespace CUZOService
    
    ''' <summary>
    ''' One typ_dokladu_type instance is written for each repeated element inside
    ''' verze_aplikace_type.Doklad. Every property here carries an Order, so any property added
    ''' later needs an Order as well, because XmlSerializer rejects a type that mixes ordered and
    ''' unordered elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class typ_dokladu_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String fields stay Nothing until assigned, and the serializer leaves a Nothing string
        ''' out of the XML rather than writing an empty element.
        ''' </summary>
        Private verzeField As String
        
        Private prefixField As String
        
        Private popisField As String
        
        ''' <summary>
        ''' PlatOd has no Specified companion, so an unset value is still written, as the day of
        ''' Date.MinValue.
        ''' </summary>
        Private platOdField As Date
        
        ''' <summary>
        ''' PlatDo is written only when PlatDoSpecified is True. Assigning PlatDo does not set that
        ''' flag, so a caller must set both, or the date is silently left out of the XML.
        ''' </summary>
        Private platDoField As Date
        
        ''' <summary>
        ''' The flag starts False, so a newly created object omits PlatDo until PlatDoSpecified is
        ''' switched on.
        ''' </summary>
        Private platDoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Verze() As String
            Get
                Return Me.verzeField
            End Get
            Set
                ' The setter raises the event every time, even when the new value equals the old
                ' one, so listeners can receive repeated notifications for an unchanged value.
                Me.verzeField = value
                Me.RaisePropertyChanged("Verze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Prefix() As String
            Get
                Return Me.prefixField
            End Get
            Set
                Me.prefixField = value
                Me.RaisePropertyChanged("Prefix")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
        Public Property PlatOd() As Date
            Get
                Return Me.platOdField
            End Get
            Set
                ' With DataType "date" only the day is written, so a value carrying a time of
                ' 14:30 reads back as 00:00 on the same day.
                Me.platOdField = value
                Me.RaisePropertyChanged("PlatOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=4)>  _
        Public Property PlatDo() As Date
            Get
                Return Me.platDoField
            End Get
            Set
                ' Storing a date here leaves PlatDoSpecified untouched. A caller that wants the
                ' element emitted must set that flag separately.
                Me.platDoField = value
                Me.RaisePropertyChanged("PlatDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PlatDoSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. XmlSerializer recognises the Name plus
                ' Specified pattern: it reads the flag to decide whether to emit PlatDo, and it
                ' sets the flag to True when it finds a PlatDo element while reading.
                Return Me.platDoFieldSpecified
            End Get
            Set
                Me.platDoFieldSpecified = value
                Me.RaisePropertyChanged("PlatDoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring this event makes VB create a hidden delegate field named PropertyChangedEvent,
        ''' which RaisePropertyChanged reads directly instead of using RaiseEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every property setter in the class funnels through this method. Because it is Protected,
        ''' a derived class can report changes to its own members through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first, so a handler that another thread removes
            ' between the null test and the call cannot make the invocation throw a
            ' NullReferenceException.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' When no handler is attached, the field is Nothing and the notification is skipped
            ' without error.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class verze_aplikace_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' verze_aplikace_type pairs two plain strings with the list of document-type entries. A
        ''' Nothing string is omitted from the XML, not written as empty.
        ''' </summary>
        Private verzeField As String
        
        Private nazevField As String
        
        ''' <summary>
        ''' The element attribute on Doklad has no array wrapper, so each entry becomes a sibling
        ''' Doklad element directly under this type. For example, three entries produce three
        ''' consecutive Doklad elements with no enclosing container.
        ''' </summary>
        Private dokladField() As typ_dokladu_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Verze() As String
            Get
                Return Me.verzeField
            End Get
            Set
                Me.verzeField = value
                Me.RaisePropertyChanged("Verze")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Doklad", Order:=2)>  _
        Public Property Doklad() As typ_dokladu_type()
            Get
                ' The getter returns the stored array itself, so replacing one of its items goes
                ' around the setter and raises no PropertyChanged. Only assigning a whole new
                ' array notifies listeners.
                Return Me.dokladField
            End Get
            Set
                ' A Nothing array writes no Doklad elements at all.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class app_info_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' app_info_odpoved_type nests the whole verze_aplikace_type, including its Doklad entries,
        ''' so one response object carries the version data together with its document types.
        ''' </summary>
        Private aktualniVerzeField As verze_aplikace_type
        
        ''' <summary>
        ''' Unlike the date-only members, this one has no DataType, so it is written as a full
        ''' dateTime that includes the time of day. Being a value type, it defaults to Date.MinValue
        ''' when unset.
        ''' </summary>
        Private datumCasServeruField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property AktualniVerze() As verze_aplikace_type
            Get
                Return Me.aktualniVerzeField
            End Get
            Set
                Me.aktualniVerzeField = value
                Me.RaisePropertyChanged("AktualniVerze")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DatumCasServeru() As Date
            Get
                Return Me.datumCasServeruField
            End Get
            Set
                Me.datumCasServeruField = value
                Me.RaisePropertyChanged("DatumCasServeru")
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class app_info_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' app_info_dotaz_type has no data members, so it always serializes to an empty element.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class zprava_bez_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' zprava_bez_odpoved_type holds one zprava_odpoved_type. When ZpravaOdpoved is Nothing,
        ''' the child element is omitted and the wrapper element is written empty.
        ''' </summary>
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class filtr_doklady_datum_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Date is a value type and there is no Specified flag, so an unset filter is still sent,
        ''' carrying the day of Date.MinValue instead of being absent.
        ''' </summary>
        Private datumField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=0)>  _
        Public Property Datum() As Date
            Get
                Return Me.datumField
            End Get
            Set
                ' Only the day survives serialization, as with the other date-typed members, so
                ' any time of day stored here is lost on the wire.
                Me.datumField = value
                Me.RaisePropertyChanged("Datum")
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class davka_dokladu_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' davka_dokladu_doklad_dotaz_type pairs Pristupujici, written first because it has Order
        ''' 0, with Filtr, written second because it has Order 1.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' The filter is held by reference. When it is Nothing the Filtr element is omitted, and
        ''' when it is set, its single date is always written.
        ''' </summary>
        Private filtrField As filtr_doklady_datum_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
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
        Public Property Filtr() As filtr_doklady_datum_type
            Get
                Return Me.filtrField
            End Get
            Set
                Me.filtrField = value
                Me.RaisePropertyChanged("Filtr")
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class davka_dokladu_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' In davka_dokladu_dotaz_type, Doklad is a single nested object, not the repeated array of
        ''' the same element name used by verze_aplikace_type. The two classes bind that name to
        ''' different types.
        ''' </summary>
        Private dokladField As davka_dokladu_doklad_dotaz_type
        
        ''' <summary>
        ''' This member is written after Doklad because of its Order, and it is omitted when
        ''' Nothing.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As davka_dokladu_doklad_dotaz_type
            Get
                Return Me.dokladField
            End Get
            Set
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/common")>  _
    Public Class stazeni_souboru_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' stazeni_souboru_odpoved_type carries raw bytes. base64Binary makes the serializer write
        ''' the array as base64 text and decode it back into bytes on reading, so the payload grows
        ''' by about a third: 3,000 bytes become 4,000 characters.
        ''' </summary>
        Private dokladField() As Byte
        
        Private zpravaOdpovedField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=0)>  _
        Public Property Doklad() As Byte()
            Get
                ' The same array instance is returned, so changing individual bytes raises no
                ' PropertyChanged.
                Return Me.dokladField
            End Get
            Set
                ' A Nothing array leaves the Doklad element out. An empty array is written as an
                ' element with no content.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>  _
    Public Class lz_identifikovany_poskytovatel_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' lz_identifikovany_poskytovatel_type belongs to a different XML namespace from the other
        ''' classes here, so its Nazev element is qualified with that namespace.
        ''' </summary>
        Private nazevField As String
        
        ''' <summary>
        ''' The element attribute on Adresa switches the namespace back to the one the other classes
        ''' use, so Adresa is qualified differently from its sibling Nazev. Removing that override
        ''' would stop incoming Adresa elements from binding to this property.
        ''' </summary>
        Private adresaField As adresa_type
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.sukl.cz/erp/common", Order:=1)>  _
        Public Property Adresa() As adresa_type
            Get
                Return Me.adresaField
            End Get
            Set
                Me.adresaField = value
                Me.RaisePropertyChanged("Adresa")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is the same notification pattern as in the other classes: the delegate is copied
        ''' before it is tested and invoked, and the call is skipped when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
