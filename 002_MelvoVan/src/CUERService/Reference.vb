' Defines the data classes that XmlSerializer turns into XML elements and reads back from them,
' all in one XML namespace, for a list request and the responses to it. The request object holds a
' Doklad and a Zprava, and its Doklad in turn holds a Pristupujici and a date-time Filtr. The
' response objects hold either repeated Doklad elements or a single detailed Doklad, plus a
' Zprava, and that detailed Doklad nests a Vydavajici and repeated VLP items. Every property
' setter stores the value first and then raises PropertyChanged with the property's own name, so
' listeners see the new value. The Order values fix the sequence of child elements, and the
' Specified flags decide whether optional value-type elements are written.
Option Strict On
Option Explicit On

Imports System

Namespace CUERService
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class seznam_dokladu_pracoviste_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Doklad; it stays Nothing until assigned, and XmlSerializer then writes
        ''' no Doklad element for it.
        ''' </summary>
        Private dokladField As seznam_dokladu_pracoviste_doklad_dotaz_type
        
        ''' <summary>
        ''' Backing field for Zprava, written after Doklad because of the Order values on the two
        ''' properties.
        ''' </summary>
        Private zpravaField As zprava_dotaz_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As seznam_dokladu_pracoviste_doklad_dotaz_type
            Get
                ' Returns the stored reference itself, so changes made through it alter this
                ' object's content without raising PropertyChanged here.
                Return Me.dokladField
            End Get
            Set
                ' The field is assigned before the event fires, so a handler that reads Doklad
                ' already sees the new value.
                Me.dokladField = value
                ' No equality check is made, so assigning the same object again still raises the
                ' event.
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_dotaz_type
            Get
                ' Returns whatever was last assigned, or Nothing if the property was never set or
                ' the element was absent when reading.
                Return Me.zpravaField
            End Get
            Set
                ' Stored before notifying, the same assign-then-raise order every setter in this
                ' file follows.
                Me.zpravaField = value
                ' The name passed here must match the property name exactly, or bound listeners
                ' will not refresh this property.
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden PropertyChangedEvent field, which RaisePropertyChanged
        ''' reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared helper that every setter of this class calls after storing its value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means a handler removed on another thread
            ' between the test and the call cannot turn the call into a null invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and setting a property then only stores
            ' the value.
            If (Not (propertyChanged) Is Nothing) Then
                ' Sender is Me, so one handler attached to several objects can tell which object
                ' changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class seznam_dokladu_pracoviste_doklad_dotaz_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Pristupujici, the first child element of this Doklad.
        ''' </summary>
        Private pristupujiciField As identifikace_pristupujiciho_type
        
        ''' <summary>
        ''' Backing field for Filtr; if left Nothing, no Filtr element is written.
        ''' </summary>
        Private filtrField As filtr_doklady_datumcas_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Pristupujici() As identifikace_pristupujiciho_type
            Get
                ' Returns the stored reference or Nothing.
                Return Me.pristupujiciField
            End Get
            Set
                ' Stored before the notification, as in every setter here.
                Me.pristupujiciField = value
                ' Raised on every assignment, including assignment of Nothing.
                Me.RaisePropertyChanged("Pristupujici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Filtr() As filtr_doklady_datumcas_type
            Get
                ' Returns the filter object itself; changing its members raises events on that
                ' object, not on this one.
                Return Me.filtrField
            End Get
            Set
                ' Replacing the whole filter is the only change on this class that reports
                ' "Filtr".
                Me.filtrField = value
                ' Listeners on the old filter object do not move to the new one; they must be
                ' attached again.
                Me.RaisePropertyChanged("Filtr")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Local copy of the delegate avoids a race between the null test and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Sends this object and the given property name to every attached handler.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class filtr_doklady_datumcas_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' No DataType is set on this Date, so XmlSerializer writes it as a full date-time, unlike
        ''' DatumVydeje further down.
        ''' </summary>
        Private datumCasOdField As Date
        
        ''' <summary>
        ''' Like DatumCasOd, this is a value type with no Specified flag, so it is always written,
        ''' even when never assigned.
        ''' </summary>
        Private datumCasDoField As Date
        
        ''' <summary>
        ''' Defaults to 0 and is always serialized; a filter whose Limit is never set still sends a
        ''' Limit element of 0.
        ''' </summary>
        Private limitField As Integer
        
        ''' <summary>
        ''' Holds the LP value; it is written to XML only when lpFieldSpecified is True.
        ''' </summary>
        Private lpField As Boolean
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with LP by the Specified name suffix: if it is False, no
        ''' LP element is written; after reading, it is True only when LP was present.
        ''' </summary>
        Private lpFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DatumCasOd() As Date
            Get
                ' An unset Date returns Date.MinValue, which is still serialized as a value.
                Return Me.datumCasOdField
            End Get
            Set
                ' Assigned before the notification, as in all setters.
                Me.datumCasOdField = value
                Me.RaisePropertyChanged("DatumCasOd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DatumCasDo() As Date
            Get
                ' Returns the stored upper end of the range; no check compares it with DatumCasOd.
                Return Me.datumCasDoField
            End Get
            Set
                ' No validation is done, so a DatumCasDo earlier than DatumCasOd is stored as
                ' given.
                Me.datumCasDoField = value
                Me.RaisePropertyChanged("DatumCasDo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Limit() As Integer
            Get
                ' Negative or zero values are accepted as they are.
                Return Me.limitField
            End Get
            Set
                ' Stored without range checking.
                Me.limitField = value
                Me.RaisePropertyChanged("Limit")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LP() As Boolean
            Get
                ' Returns the stored value even when LPSpecified is False, in which case
                ' XmlSerializer ignored it.
                Return Me.lpField
            End Get
            Set
                ' Setting LP does not set LPSpecified; with LP=True and LPSpecified=False the
                ' element is still left out, so set both.
                Me.lpField = value
                Me.RaisePropertyChanged("LP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LPSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML; it only controls whether LP is
                ' written.
                Return Me.lpFieldSpecified
            End Get
            Set
                ' Setting True with LP never assigned writes an LP element with the value False.
                Me.lpFieldSpecified = value
                Me.RaisePropertyChanged("LPSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same delegate-copy pattern as the other classes in this file.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class seznam_vydeju_erp_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Array field; each item is written as a separate Doklad element with no wrapper, so three
        ''' items produce three sibling Doklad elements.
        ''' </summary>
        Private dokladField() As nacteni_zkraceny_vydej_erp_doklad_odpoved_type
        
        ''' <summary>
        ''' Backing field for Zprava, written after all Doklad elements.
        ''' </summary>
        Private zpravaField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Doklad", Order:=0)>  _
        Public Property Doklad() As nacteni_zkraceny_vydej_erp_doklad_odpoved_type()
            Get
                ' Returns the array itself, not a copy.
                Return Me.dokladField
            End Get
            Set
                ' Only replacing the whole array raises the event; changing an element in place,
                ' such as Doklad(0) = x, does not.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_odpoved_type
            Get
                ' Returns the stored Zprava or Nothing.
                Return Me.zpravaField
            End Get
            Set
                ' Assigned before the notification.
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Local copy of the delegate guards against concurrent unsubscription.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class nacteni_vydeje_erp_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A single Doklad, unlike the repeated Doklad elements of seznam_vydeju_erp_odpoved_type.
        ''' </summary>
        Private dokladField As nacteni_vydeje_doklad_odpoved_type
        
        ''' <summary>
        ''' Backing field for Zprava, ordered after Doklad.
        ''' </summary>
        Private zpravaField As zprava_odpoved_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Doklad() As nacteni_vydeje_doklad_odpoved_type
            Get
                ' Returns the stored reference or Nothing.
                Return Me.dokladField
            End Get
            Set
                ' Stored before the event fires.
                Me.dokladField = value
                Me.RaisePropertyChanged("Doklad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Zprava() As zprava_odpoved_type
            Get
                ' Returns the stored Zprava.
                Return Me.zpravaField
            End Get
            Set
                ' Assigned before the notification.
                Me.zpravaField = value
                Me.RaisePropertyChanged("Zprava")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same delegate-copy pattern as the other classes.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class nacteni_vydeje_doklad_odpoved_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String elements left as Nothing are not written.
        ''' </summary>
        Private iD_DokladuField As String
        
        ''' <summary>
        ''' A second identifier kept separately from ID_Dokladu; neither one is checked against the
        ''' other.
        ''' </summary>
        Private iD_Dokladu_ERPField As String
        
        ''' <summary>
        ''' This Date is serialized with DataType "date", so only the day is written; a value with
        ''' time 14:30 reads back with its time at midnight.
        ''' </summary>
        Private datumVydejeField As Date
        
        ''' <summary>
        ''' Nested issuer details, written as the fourth child element.
        ''' </summary>
        Private vydavajiciField As nacteni_vydavajici_type
        
        ''' <summary>
        ''' Each item becomes its own VLP element, with no wrapper around them.
        ''' </summary>
        Private vLPField() As nacteni_vydany_lp_erp_type
        
        ''' <summary>
        ''' Optional text; when it is Nothing, no element is written.
        ''' </summary>
        Private poznField As String
        
        ''' <summary>
        ''' Written only when upozornitLekareFieldSpecified is True.
        ''' </summary>
        Private upozornitLekareField As upozornit_lekare
        
        ''' <summary>
        ''' Specified flag for UpozornitLekare, with the same rules as LPSpecified on the filter.
        ''' </summary>
        Private upozornitLekareFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized as a full date-time and always written, because it has no Specified flag.
        ''' </summary>
        Private zmenaField As Date
        
        ''' <summary>
        ''' Also always written; if never set, it carries Date.MinValue.
        ''' </summary>
        Private zalozeniField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID_Dokladu() As String
            Get
                ' Returns the stored identifier.
                Return Me.iD_DokladuField
            End Get
            Set
                ' No format check is made on the identifier.
                Me.iD_DokladuField = value
                Me.RaisePropertyChanged("ID_Dokladu")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ID_Dokladu_ERP() As String
            Get
                ' Returns the stored identifier.
                Return Me.iD_Dokladu_ERPField
            End Get
            Set
                ' Stored without validation.
                Me.iD_Dokladu_ERPField = value
                Me.RaisePropertyChanged("ID_Dokladu_ERP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=2)>  _
        Public Property DatumVydeje() As Date
            Get
                ' After reading, the time part is midnight because only the date was in the XML.
                Return Me.datumVydejeField
            End Get
            Set
                ' The time part is kept in memory but dropped when serialized.
                Me.datumVydejeField = value
                Me.RaisePropertyChanged("DatumVydeje")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Vydavajici() As nacteni_vydavajici_type
            Get
                ' Returns the stored issuer object.
                Return Me.vydavajiciField
            End Get
            Set
                ' Replacing the issuer raises "Vydavajici"; changes inside it raise events on that
                ' object instead.
                Me.vydavajiciField = value
                Me.RaisePropertyChanged("Vydavajici")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("VLP", Order:=4)>  _
        Public Property VLP() As nacteni_vydany_lp_erp_type()
            Get
                ' Returns the array itself, not a copy.
                Return Me.vLPField
            End Get
            Set
                ' Only assigning a whole array raises the event.
                Me.vLPField = value
                Me.RaisePropertyChanged("VLP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Pozn() As String
            Get
                ' Returns the stored note or Nothing.
                Return Me.poznField
            End Get
            Set
                ' Stored without a length check.
                Me.poznField = value
                Me.RaisePropertyChanged("Pozn")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property UpozornitLekare() As upozornit_lekare
            Get
                ' Returns the stored value even when it will not be written.
                Return Me.upozornitLekareField
            End Get
            Set
                ' UpozornitLekareSpecified is not set here; set it to True, or this value is
                ' dropped when serialized.
                Me.upozornitLekareField = value
                Me.RaisePropertyChanged("UpozornitLekare")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpozornitLekareSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself.
                Return Me.upozornitLekareFieldSpecified
            End Get
            Set
                ' After reading, this is True only if the element was present.
                Me.upozornitLekareFieldSpecified = value
                Me.RaisePropertyChanged("UpozornitLekareSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Zmena() As Date
            Get
                ' Returns the stored date-time.
                Return Me.zmenaField
            End Get
            Set
                ' Stored before the notification.
                Me.zmenaField = value
                Me.RaisePropertyChanged("Zmena")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Zalozeni() As Date
            Get
                ' Returns the stored date-time.
                Return Me.zalozeniField
            End Get
            Set
                ' Assigned before the event fires.
                Me.zalozeniField = value
                Me.RaisePropertyChanged("Zalozeni")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Local copy of the delegate so a concurrent unsubscribe cannot null it after the
            ' test.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/201704")>  _
    Partial Public Class nacteni_vydavajici_type
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' First child element of the issuer; left Nothing, it is not written.
        ''' </summary>
        Private lekarnikField As identifikovana_osoba_type
        
        ''' <summary>
        ''' String that is written only when it is not Nothing.
        ''' </summary>
        Private iCZField As String
        
        ''' <summary>
        ''' Free-form string; no format is enforced.
        ''' </summary>
        Private telefonField As String
        
        ''' <summary>
        ''' Last child element, at Order 3.
        ''' </summary>
        Private pZSField As identifikovany_poskytovatel_type
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Lekarnik() As identifikovana_osoba_type
            Get
                ' Returns the stored reference.
                Return Me.lekarnikField
            End Get
            Set
                ' Stored before the notification.
                Me.lekarnikField = value
                Me.RaisePropertyChanged("Lekarnik")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ICZ() As String
            Get
                ' Returns the stored string.
                Return Me.iCZField
            End Get
            Set
                ' No validation is done on assignment.
                Me.iCZField = value
                Me.RaisePropertyChanged("ICZ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Telefon() As String
            Get
                ' Returns the stored string.
                Return Me.telefonField
            End Get
            Set
                ' Stored as given.
                Me.telefonField = value
                Me.RaisePropertyChanged("Telefon")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PZS() As identifikovany_poskytovatel_type
            Get
                ' Returns the stored provider object.
                Return Me.pZSField
            End Get
            Set
                ' Assigned before the event fires.
                Me.pZSField = value
                Me.RaisePropertyChanged("PZS")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same delegate-copy pattern as in every class in this file.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Sends this object and the property name to each attached handler.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
